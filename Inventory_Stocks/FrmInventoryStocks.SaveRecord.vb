' Saves a stock-count document for this form and manages its edit mode. SaveRecord writes a header
' through Insert_AllInvoices and one detail row per grid line through Insert_AllInvoicesDetails,
' all inside one SQL transaction, first deleting the stored document when X is True. After the
' commit it posts the accounting entry, can rewrite item unit prices from the grid through
' UPDATARECORDBALANCECARDACCOUNT, logs the action and resets the buttons. BTNEDITRECORD sets X to
' True and captures the date, total and row count that SaveRecord later logs as the values before
' the edit. Validations checks the number, the posting accounts, the date range and duplicate
' numbers, and the two label clicks open related screens when the user has permission.
Imports System.Data.SqlClient
Imports Accounting.ClsMain
Imports BasicData.ClsMainMsg
Imports BasicData.ClsMain
Imports Customers
Imports PointOfSales.ClsPOS
Imports Purchases
Imports Inventory_Stocks.ModInventory
Imports Presentation.ClsItems
Imports Microsoft.Office.Interop
Imports CrystalDecisions.CrystalReports.Engine


Partial Public Class FrmInventoryStocks
    Inherits System.Windows.Forms.Form


    Sub SaveRecord()
        Dim Command As SqlCommand
        Dim Connection As SqlConnection
        Dim Rowsaffected As Integer
        Dim MYTOTALNET As Double = SUMTotalSave()
        Connection = New SqlConnection
        Connection.ConnectionString = SqlConstring
        If Connection.State = ConnectionState.Closed Then Connection.Open()
        Command = New SqlCommand
        Command.Connection = Connection
        Dim transaction As SqlTransaction
        ' One transaction covers the delete, the header insert and every detail insert, so the
        ' Commit after the detail loop makes them visible together and the Catch can undo all of
        ' them.
        transaction = Connection.BeginTransaction()
        Command.Transaction = transaction
        Command.CommandType = CommandType.StoredProcedure

        Try
            ' When X is True, the document with the code in TxtID is removed through
            ' Delete_AllInvioces and then inserted again below under the same code, so the saved
            ' details are exactly the rows now in the grid.
            If X = True Then
                Command.CommandText = "Delete_AllInvioces"
                Command.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
                Command.Parameters(0).Value = CInt(TxtID.Text)
                Rowsaffected = Command.ExecuteNonQuery()
            ElseIf X = False Then
                ' When X is False, the new code is written into TxtID so that the header insert
                ' and every detail row below read the same value from it.
                TxtID.Text = Clsmain.MaxRecord2("AllInvoices", "InvoiceCode")
            End If
            ' Clearing is required because the delete's @InvoiceCode is still in the collection.
            ' Without this, each value set by index below would land on the wrong parameter.
            Command.Parameters.Clear()
            Command.CommandText = "Insert_AllInvoices"
            ' Each value is set by position right after its Add, so the Add order must match
            ' indexes 0 to 52. A parameter inserted in the middle means renumbering every later
            ' index.
            Command.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(0).Value = TxtID.Text

            Command.Parameters.Add("@InvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(1).Value = TxtInvoiceNo.Text

            Command.Parameters.Add("@CashierID", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(2).Value = 0

            Command.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(3).Value = BranchID

            Command.Parameters.Add("@PrCuID", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(4).Value = 0


            Command.Parameters.Add("@UserID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' A new document records the logged-in user. On an edit, UserOldNo is kept only when
            ' ChangeUserNo is the string "True". Otherwise the editing user replaces it.
            If X = False Then
                Command.Parameters(5).Value = UserLoginID
            Else
                If ChangeUserNo = "True" Then
                    Command.Parameters(5).Value = UserOldNo
                Else
                    Command.Parameters(5).Value = UserLoginID


                End If

            End If
            Command.Parameters.Add("@FinancialID", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(6).Value = FinancialID

            Command.Parameters.Add("@DueDate", SqlDbType.NVarChar, 20).Direction = ParameterDirection.Input
            Command.Parameters(7).Value = ""

            Command.Parameters.Add("@ProvInvNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters(8).Value = 0

            Command.Parameters.Add("@ProvInvDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters(9).Value = ""

            Command.Parameters.Add("@DateGr", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters(10).Value = DTInvoice.Text

            Command.Parameters.Add("@DateHi", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            ' @DateGr receives DTInvoice.Text unchanged, while @DateHi uses ConvertDateCalendarH
            ' when CalnderID is 0 and ConvertDateCalendarG for any other value.
            If CalnderID = 0 Then
                Command.Parameters(11).Value = Clsmain.ConvertDateCalendarH(DTInvoice.Text)
            Else
                Command.Parameters(11).Value = Clsmain.ConvertDateCalendarG(DTInvoice.Text)
            End If
            ' No discount is applied here, so a grid total of 1500 is stored as TotalInv 1500,
            ' DiscountInv 0 and NetInv 1500.
            Command.Parameters.Add("@TotalInv", SqlDbType.Money).Direction = ParameterDirection.Input
            Command.Parameters(12).Value = MYTOTALNET
            Command.Parameters.Add("@DiscountInv", SqlDbType.Money).Direction = ParameterDirection.Input
            Command.Parameters(13).Value = 0


            Command.Parameters.Add("@NetInv", SqlDbType.Money).Direction = ParameterDirection.Input
            Command.Parameters(14).Value = MYTOTALNET

            Command.Parameters.Add("@Note", SqlDbType.NText).Direction = ParameterDirection.Input
            Command.Parameters(15).Value = TxtNote.Text

            Command.Parameters.Add("@Done", SqlDbType.Bit).Direction = ParameterDirection.Input
            Command.Parameters(16).Value = False

            Command.Parameters.Add("@UpdatePrice", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(17).Value = 0

            Command.Parameters.Add("@PayType", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(18).Value = 0

            Command.Parameters.Add("@OrderPurchase", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(19).Value = 0

            Command.Parameters.Add("@FrmValue", SqlDbType.Int).Direction = ParameterDirection.Input
            ' The constant 7 given to @FrmValue is the same value later passed to
            ' ValdationPostDoc, GetEnter10, FILLCOMBOBOXUSER8 and GetCount9, so these lookups only
            ' find this form's documents while the numbers stay equal.
            Command.Parameters(20).Value = 7
            Command.Parameters.Add("@CustomerName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            Command.Parameters(21).Value = ""

            Command.Parameters.Add("@PriceID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' The selected price index is stored with the document. UPDATARECORDBALANCECARDACCOUNT
            ' maps the same index to a price column.
            Command.Parameters(22).Value = CmbPrice.SelectedIndex

            Command.Parameters.Add("@QutationID", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(23).Value = 0

            Command.Parameters.Add("@ReturnInvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(24).Value = 0

            Command.Parameters.Add("@DateEnd", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters(25).Value = ""

            Command.Parameters.Add("@SalesManCode", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(26).Value = 0

            Command.Parameters.Add("@Bookmark", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(27).Value = False

            Command.Parameters.Add("@PofitInvoice", SqlDbType.Money).Direction = ParameterDirection.Input
            Command.Parameters(28).Value = 0
            Command.Parameters.Add("@BonusPercent", SqlDbType.Money).Direction = ParameterDirection.Input
            Command.Parameters(29).Value = 0
            Command.Parameters.Add("@CopyNo", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(30).Value = 0
            Command.Parameters.Add("@TimeIN", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters(31).Value = TxtTime.Text

            Command.Parameters.Add("@CostCenterID", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(32).Value = 0


            Command.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters(33).Value = 0

            Command.Parameters.Add("@CarID", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(34).Value = 0
            Command.Parameters.Add("@EmployeeID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters(35).Value = 0

            Command.Parameters.Add("@PostionID", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(36).Value = 0

            Command.Parameters.Add("@DeliveryID ", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(37).Value = 0

            Command.Parameters.Add("@PointActive", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(38).Value = 0

            Command.Parameters.Add("@OrderPosNo", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(39).Value = 0

            Command.Parameters.Add("@TablePosNo", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(40).Value = 0

            Command.Parameters.Add("@TypeOrderPos", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(41).Value = 0

            Command.Parameters.Add("@TypeReturn", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(42).Value = 0

            Command.Parameters.Add("@DateDelivery", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters(43).Value = ""
            Command.Parameters.Add("@TimeDelivery", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters(44).Value = ""
            Command.Parameters.Add("@BookingID", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(45).Value = 0
            Command.Parameters.Add("@TaxAmount", SqlDbType.Money).Direction = ParameterDirection.Input
            Command.Parameters(46).Value = 0
            Command.Parameters.Add("@PerTaxAmount", SqlDbType.Float).Direction = ParameterDirection.Input
            Command.Parameters(47).Value = 0
            Command.Parameters.Add("@PCTaxNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters(48).Value = ""
            Command.Parameters.Add("@CustPoint", SqlDbType.Money).Direction = ParameterDirection.Input
            Command.Parameters(49).Value = 0
            Command.Parameters.Add("@PreparationID", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(50).Value = 0
            Command.Parameters.Add("@WaybillNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters(51).Value = ""

            Command.Parameters.Add("@QrCode", SqlDbType.Image).Direction = ParameterDirection.Input
            Command.Parameters(52).Value = DBNull.Value

            Rowsaffected = Command.ExecuteNonQuery()
            ' Clearing again lets the detail parameters start at index 0 with @InvoiceCode.
            Command.Parameters.Clear()

            ' Add Details 
            Command.CommandText = "Insert_AllInvoicesDetails"
            ' The 29 detail parameters are added once, before the loop. Each row then only
            ' overwrites values at indexes 0 to 28, so this Add order must match the index
            ' assignments inside the loop.
            Command.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters.Add("@ItemID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters.Add("@UnitID", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters.Add("@WarehouseID", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters.Add("@Quantity", SqlDbType.Float).Direction = ParameterDirection.Input
            Command.Parameters.Add("@QuantityBouns", SqlDbType.Float).Direction = ParameterDirection.Input
            Command.Parameters.Add("@QuantityFull", SqlDbType.Float).Direction = ParameterDirection.Input
            Command.Parameters.Add("@Price", SqlDbType.Money).Direction = ParameterDirection.Input
            Command.Parameters.Add("@TotalDetails", SqlDbType.Money).Direction = ParameterDirection.Input
            Command.Parameters.Add("@DiscountDetails", SqlDbType.Money).Direction = ParameterDirection.Input
            Command.Parameters.Add("@NetDetails", SqlDbType.Money).Direction = ParameterDirection.Input
            Command.Parameters.Add("@CostPrice", SqlDbType.Money).Direction = ParameterDirection.Input
            Command.Parameters.Add("@OtherPrice", SqlDbType.Money).Direction = ParameterDirection.Input
            Command.Parameters.Add("@OfferItem", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters.Add("@ProductItem", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters.Add("@SerialNo", SqlDbType.NText).Direction = ParameterDirection.Input
            Command.Parameters.Add("@NotesItem", SqlDbType.NText).Direction = ParameterDirection.Input
            Command.Parameters.Add("@TaxDetails", SqlDbType.Money).Direction = ParameterDirection.Input
            Command.Parameters.Add("@TaxPerItem", SqlDbType.Float).Direction = ParameterDirection.Input
            Command.Parameters.Add("@ItemSpID ", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters.Add("@UnitSpID", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters.Add("@QuantitySpFull", SqlDbType.Float).Direction = ParameterDirection.Input
            Command.Parameters.Add("@EmployeeID ", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters.Add("@ComisEmp", SqlDbType.Float).Direction = ParameterDirection.Input
            Command.Parameters.Add("@BatchNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters.Add("@SpecialNo", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters.Add("@SpeciaQty", SqlDbType.Float).Direction = ParameterDirection.Input
            Command.Parameters.Add("@SpeciaPrice", SqlDbType.Money).Direction = ParameterDirection.Input
            Command.Parameters.Add("@SpeciaState", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Dim dgvnewcell As DataGridViewRow
            For Each dgvnewcell In DGVINVOICE.Rows
                ' The grid's empty placeholder row for new entries is skipped.
                If dgvnewcell.IsNewRow = False Then
                    ' A row that throws, for example on an empty cell whose Value is Nothing, is
                    ' passed on to the Catch below, which rolls back the header and every row.
                    Try


                        ' Every detail row takes its code from TxtID, which was set above in both
                        ' the new and the edit path.
                        Command.Parameters(0).Value = TxtID.Text
                        Command.Parameters(1).Value = dgvnewcell.Cells("ItemID").Value.ToString
                        Command.Parameters(2).Value = dgvnewcell.Cells("UnitID").Value.ToString
                        Command.Parameters(3).Value = dgvnewcell.Cells("WarehouseID").Value.ToString
                        ' Val reads the leading numeric part of its text and gives 0 when there is
                        ' none, so a cell showing "12.5kg" is stored as 12.5.
                        Command.Parameters(4).Value = Val(dgvnewcell.Cells("Quantity").Value)
                        Command.Parameters(5).Value = Val(dgvnewcell.Cells("QuantityBouns").Value)
                        Command.Parameters(6).Value = Val(dgvnewcell.Cells("QuantityFull").Value)
                        Command.Parameters(7).Value = Val(dgvnewcell.Cells("Price").Value.ToString)
                        Command.Parameters(8).Value = Val(dgvnewcell.Cells("TotalDetails").Value.ToString)
                        Command.Parameters(9).Value = Val(dgvnewcell.Cells("DiscountDetails").Value.ToString)
                        Command.Parameters(10).Value = Val(dgvnewcell.Cells("NetDetails").Value.ToString)
                        Command.Parameters(11).Value = Val(dgvnewcell.Cells("CostPrice").Value.ToString)
                        ' Apart from item, unit, warehouse, quantities, prices, totals and
                        ' BatchNo, every detail field is sent as a fixed zero or empty string.
                        Command.Parameters(12).Value = 0
                        Command.Parameters(13).Value = 0
                        Command.Parameters(14).Value = 0
                        Command.Parameters(15).Value = ""
                        Command.Parameters(16).Value = ""
                        Command.Parameters(17).Value = 0
                        Command.Parameters(18).Value = 0
                        Command.Parameters(19).Value = ""
                        Command.Parameters(20).Value = 0
                        Command.Parameters(21).Value = 0
                        Command.Parameters(22).Value = 0
                        Command.Parameters(23).Value = 0
                        Command.Parameters(24).Value = dgvnewcell.Cells("BatchNo").Value.ToString
                        Command.Parameters(25).Value = 0
                        Command.Parameters(26).Value = 0
                        Command.Parameters(27).Value = 0
                        Command.Parameters(28).Value = ""
                        Rowsaffected = Command.ExecuteNonQuery()
                    Catch ex As Exception
                        ' The exception is rethrown unchanged, so the outer Catch rolls back the
                        ' whole document.
                        Throw
                    End Try
                End If

            Next
            ' The commit happens before posting, logging and price updates, so a failure in those
            ' later steps leaves the saved document in place.
            transaction.Commit()
            ' Rowsaffected holds the count from the last ExecuteNonQuery, which is the last detail
            ' row. It is the header insert when the grid has no data rows.
            If Rowsaffected > 0 Then

                ' With PostType on, the document is always posted. Otherwise it is posted only
                ' when GetEnter10 finds an existing movement entry for this number, branch,
                ' financial year and type 7.
                If Clsmain.GetEnter2("SettingSystem", "PostType") = True Then
                    Clsmain.ValdationPostDoc(7, TxtID.Text, MYTOTALNET)
                Else
                    If Clsmain.GetEnter10("ViewMovementsEntry", "MoveID", "DocNo", TxtInvoiceNo.Text, "BranchID", BranchID, "FinancialID", FinancialID, "GaneralType", 7).ToString <> "" Then
                        Clsmain.ValdationPostDoc(7, TxtID.Text, MYTOTALNET)
                    End If
                End If


                BtnNew.Focus()
                TxtInvoiceNo.ReadOnly = True
                BTNENABLEDTRUE()
                DGVINVOICE.Dock = DockStyle.Fill

                ' The user is asked whether item prices should be rewritten from the counted
                ' prices. Only a Yes answer runs the update.
                Dim YESNO As String = MessageBox.Show(Clsmain.GetMsg("UpdatePriceItemsStock"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If YESNO = vbYes Then
                    UPDATARECORDBALANCECARDACCOUNT()
                End If
                ' A new document is logged as a save, the number list is refilled and the form
                ' moves to the last record. An edit is logged with the amount, row count and date
                ' captured in BTNEDITRECORD next to the current ones.
                If X = False Then
                    Clsmain.SaveAllTransfer("إضافة جرد مخزني", 15, EnumDoc.Save, TxtInvoiceNo.Text, BranchID)
                    Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", 7, LisNo, TxtInvoiceNo.Text, PermissionString)
                    BTNLASTRECORD()
                    Beep()

                Else
                    Clsmain.SaveAllTransferDoc("تعديل جرد مخزني", 15, EnumDoc.Edit, TxtInvoiceNo.Text, BranchID, Clsmain.GetDisNo(AmountBefer), Clsmain.GetDisNo(TxtTotalInventory.Text), RecordBefer, DGVINVOICE.Rows.Count, DateBefer, DTInvoice.Text)

                End If
                ' PostGaid runs after either path, with the logged-in user's ID.
                PostGaid(UserLoginID)
            End If
        Catch ex As Exception
            ' After Commit the transaction's Connection is Nothing, so a failure in the
            ' post-commit steps only shows the message and skips the rollback.
            If transaction.Connection IsNot Nothing Then transaction.Rollback()
            MessageBox.Show(ex.ToString)
        End Try

        ' These run after both a successful save and a handled failure, because the Catch above
        ' takes every exception.
        Command.Dispose()
        Connection.Close()


    End Sub


    ''' <summary>
    ''' For a non-zero entry number, a user with permission 44 gets the movement entry screen opened
    ''' on that number, sharing this form's MDI parent.
    ''' </summary>
    Private Sub LblGaidNo_Click(sender As System.Object, e As System.EventArgs) Handles LblGaidNo.Click
        If LblGaidNo.Text <> "0" Then
            If ClsPer.HasPermission(PermissionString, 44) = True Then
                Dim FillCommand As New Accounting.FrmMovementsEntry
                FillCommand.GetTypeAddj(0, LblGaidNo.Text)
                FillCommand.MdiParent = Me.MdiParent
                FillCommand.Show()
            End If

        End If
    End Sub

    ''' <summary>
    ''' For a non-zero label, a user with permission 477 gets the user transactions report opened,
    ''' filtered to form type 15 and this document number.
    ''' </summary>
    Private Sub LblUserNo_Click(sender As System.Object, e As System.EventArgs) Handles LblUserNo.Click
        If LblUserNo.Text <> "0" Then
            If ClsPer.HasPermission(PermissionString, 477) = True Then
                Dim FillCommand As New BasicData.FrmReportOfAllTransUser
                FillCommand.FrmTypeID = 15
                FillCommand.FrmInINo = TxtInvoiceNo.Text
                FillCommand.MdiParent = Me.MdiParent
                FillCommand.Show()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Maps CmbPrice indexes 0 to 5 to one UnitsItems price column. For each grid item in the
    ''' current branch, that column is set to Round(Qty * grid price, 3). This runs on its own
    ''' connection, without a transaction, after the save has committed. A row that fails is skipped
    ''' and the loop continues.
    ''' </summary>
    Private Sub UPDATARECORDBALANCECARDACCOUNT()
        Dim CheckPrice As String = ""
        If CmbPrice.SelectedIndex() = 0 Then
            CheckPrice = "UnitSalesPrice"
        ElseIf CmbPrice.SelectedIndex() = 1 Then
            CheckPrice = "UnitPriceCost"

        ElseIf CmbPrice.SelectedIndex() = 2 Then
            CheckPrice = "UnitPriceAverage"

        ElseIf CmbPrice.SelectedIndex() = 3 Then
            CheckPrice = "UnitMinSalesPrice"
        ElseIf CmbPrice.SelectedIndex() = 4 Then
            CheckPrice = "UnitWholePrice"
        ElseIf CmbPrice.SelectedIndex() = 5 Then
            CheckPrice = "UnitPriceCostOpen"

        End If

        Dim Connection As SqlConnection
        Connection = New SqlConnection
        Connection.ConnectionString = SqlConstring
        If Connection.State = ConnectionState.Closed Then Connection.Open()
        Dim Command As SqlCommand
        Command = New SqlCommand
        Command.Connection = Connection
        Command.CommandType = CommandType.Text
        Dim dgvnewcell As DataGridViewRow
        For Each dgvnewcell In DGVINVOICE.Rows
            If dgvnewcell.IsNewRow = False Then
                Try
                    Command.Parameters.Clear()
                    ' The grid price is multiplied by each unit's Qty, so a price of 2.5 on a unit
                    ' with Qty 12 stores 30 in that unit's column.
                    Command.CommandText = "Update  UnitsItems Set " & CheckPrice & "=Round(Qty*" & Val(dgvnewcell.Cells("Price").Value.ToString) & ",3)  where ItemID= @ItemID and BranchID=@BranchID"
                    Command.Parameters.AddWithValue("@ItemID", dgvnewcell.Cells("ItemID").Value.ToString)
                    Command.Parameters.AddWithValue("@BranchID", BranchID)
                    Command.ExecuteNonQuery()
                    ' Each updated item is logged with type 14 and its item ID as the document
                    ' number.
                    Clsmain.SaveAllTransfer("تعديل أسعار الاصناف", 14, EnumDoc.Edit, dgvnewcell.Cells("ItemID").Value.ToString, BranchID)
                Catch ex As Exception


                End Try

            End If
        Next

        Command.Dispose()
        Connection.Close()
    End Sub


    ''' <summary>
    ''' Editing requires a document number. Without permission 581, a PIN dialog is shown, and the
    ''' method stops when its P value is 0.
    ''' </summary>
    Private Sub BTNEDITRECORD()
        If TxtInvoiceNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditDocN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If
        If ClsPer.HasPermission(PermissionString, 581) = False Then
            Dim Mycase As New Classes.FrmConfimPasswordPIN
            Mycase.ShowDialog()
            If Mycase.P = 0 Then
                Exit Sub

            End If
        End If
        ' Setting X to True makes SaveRecord delete and reinsert this document and makes
        ' Validations skip the duplicate-number check.
        X = True
        Call BtnEnableFalse()
        DGVINVOICE.Dock = DockStyle.Bottom
        ' These snapshots must be taken before the user changes anything, because SaveRecord logs
        ' them as the values before the edit.
        DateBefer = DTInvoice.Text
        AmountBefer = TxtTotalInventory.Text
        RecordBefer = DGVINVOICE.Rows.Count
    End Sub
    ''' <summary>
    ''' The result starts True. A non-numeric number shows a message but does not exit, so later
    ''' checks still run. Each other failing check exits at once.
    ''' </summary>
    Function Validations() As Boolean
        Validations = True

        If IsNumeric(TxtInvoiceNo.Text) = False Then
            MessageBox.Show("StockNo", Clsmain.GetMsg("HeaderRepN"))
            TxtInvoiceNo.Focus()
            Validations = False
        Else
        End If
        ' Saving needs both posting accounts 11 and 15 to be set. A "0" from either one stops the
        ' save.
        If Clsmain.GetAccountPost(11) = "0" Or Clsmain.GetAccountPost(15) = "0" Then
            Validations = False
            MessageBox.Show(Clsmain.GetMsg("InveStockAccN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Function
        End If
        If Not IsDate(DTInvoice.Text) Then
            DTInvoice.Focus()
            Validations = False
            Exit Function
        End If
        ' The date must fall within the current financial year, between its BeginingFYGr and
        ' EndingFYGr values.
        If (DTInvoice.Text > Clsmain.GetEnter4("FinancialYear", "EndingFYGr", "FinancialID", FinancialID) Or DTInvoice.Text < Clsmain.GetEnter4("FinancialYear", "BeginingFYGr", "FinancialID", FinancialID)) Then

            MessageBox.Show(Clsmain.GetMsg("DateNotInYearN"), Clsmain.GetMsg("HeaderRepN"))
            DTInvoice.Focus()
            Validations = False
            Exit Function

        End If

        ' Only a new document is checked. Any count other than "0" for the same type, branch,
        ' financial year and number rejects it, so edits keep their existing number.
        If X = False Then
            If (Clsmain.GetCount9("AllInvoices", "FrmValue", 7, "BranchID", BranchID, "FinancialID", FinancialID, "InvoiceID", TxtInvoiceNo.Text) = "0") Then
            Else
                MessageBox.Show(Clsmain.GetMsg("NoFoundDocN"), Clsmain.GetMsg("HeaderRepN"))
                TxtInvoiceNo.Focus()
                Validations = False
                Exit Function
            End If
        End If


    End Function
    ''' <summary>
    ''' The Edit button only delegates to BTNEDITRECORD, which holds the permission check and the
    ''' snapshot.
    ''' </summary>
    Private Sub BtnEdit_Click(sender As System.Object, e As System.EventArgs) Handles BtnEdit.Click
        Call BTNEDITRECORD()
    End Sub
End Class
