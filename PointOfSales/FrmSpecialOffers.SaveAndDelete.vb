' Adds, edits and deletes special-offer records: a header row goes through the Insert_AllInvoices
' stored procedure and one detail row per grid line goes through Insert_AllInvoicesDetails. The
' Save button runs Validations and checks that the grid has rows before it calls SaveRecord.
' SaveRecord takes the new-record path or the update path according to the form-level flag X. On
' the update path it first removes the stored rows with Delete_AllInvioces and then reinserts
' everything, all inside one transaction. BTNEDITRECORD sets X to True and keeps the date and row
' count that the edit log in SaveRecord reports later, so it runs before an edit is saved.
' Deleting asks for confirmation, and for a PIN when the user lacks the permission, then refills
' the record list and moves to the last record.
Imports System.Data.SqlClient
Partial Public Class FrmSpecialOffers
    Inherits System.Windows.Forms.Form

    '========================== clear all data text box ==================================
    Private Sub CLEARDATA()
        For Each CTRL As Control In Controls ' فور لكل من الكونترول
            If TypeOf CTRL Is TextBox Or TypeOf CTRL Is ComboBox Then ' نوع الكنترول اذا تكست بوكس او كمبوبوكس
                CTRL.Text = "" ' لا شيء
            End If
        Next
    End Sub
    '====================================  save and update =======================================
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()
    End Sub

    ''' <summary>
    ''' Nothing is written unless Validations returns True; an empty grid shows a message and stops
    ''' before any connection is opened.
    ''' </summary>
    Private Sub BTNSAVEANDUPDATERECORD()
        If Validations() = True Then
            If DGVINVOICE.Rows.Count > 0 Then
                SaveRecord()
            Else
                MessageBox.Show(Clsmain.GetMsg("ENTREITEMN"), Clsmain.GetMsg("HeaderRepN"))
                Exit Sub
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the user's cash discount when the payment type index is 0 and the credit discount
    ''' when it is 1; for any other index, including -1 with nothing selected, ValueBack is never
    ''' assigned and Nothing is returned.
    ''' </summary>
    Function GETPERCENTINVOICEUSER()
        Dim ValueBack
        If CmbTypeInvoice.SelectedIndex = 0 Then
            ValueBack = Clsmain.DiscountUser(ModPointOfSales.UserLoginID, "DiscountCash", 0)
        ElseIf CmbTypeInvoice.SelectedIndex = 1 Then
            ValueBack = Clsmain.DiscountUser(ModPointOfSales.UserLoginID, "DiscountCredit", 1)
        End If
        Return ValueBack
    End Function

    '=========================================MESSAGE DELETE RECORD ====================================================================================
    Private Sub DELETERECORDmESSGE()
        ' An empty TxtID means no stored record is loaded, so there is nothing to delete.
        If TxtID.Text <> "" Then
            Dim msg As String
            ' The default button is No (Button2), so pressing Enter does not delete; RightAlign
            ' suits the right-to-left message text.
            msg = MessageBox.Show(Clsmain.GetMsg("DeleteDocN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
            If msg = vbYes Then
                ' A user without permission 581 must pass the PIN dialog; if P is 0 after the
                ' dialog closes, the delete is cancelled and nothing is touched.
                If ClsPer.HasPermission(ModPointOfSales.PermissionString, 581) = False Then
                    Dim frm As New Classes.FrmConfimPasswordPIN()  ' كود ترحيل النموذج لاظهار شاشة تاكيد الباسور 
                    frm.ShowDialog()
                    If frm.P = 0 Then
                        Exit Sub
                    End If
                End If
                DeleteRecord()
            Else
                Exit Sub
            End If
        Else
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteDocN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If
    End Sub

    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        DELETERECORDmESSGE()
    End Sub

    ''' <summary>
    ''' Deletes through its own connection and Delete_AllInvioces, keyed by the InvoiceCode held in
    ''' TxtID; unlike SaveRecord, it uses no transaction.
    ''' </summary>
    Private Sub DeleteRecord()
        Dim ConDeleteSub As New SqlClient.SqlConnection
        ConDeleteSub.ConnectionString = SqlConstring
        ConDeleteSub.Open()
        Dim CmdDeleteSub As New SqlClient.SqlCommand
        CmdDeleteSub.Connection = ConDeleteSub
        CmdDeleteSub.CommandType = CommandType.StoredProcedure

        Try
            CmdDeleteSub.Parameters.Clear()
            CmdDeleteSub.CommandText = "Delete_AllInvioces"

            CmdDeleteSub.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
            ' A non-numeric TxtID makes CInt throw inside the Try, so the error is shown and
            ' nothing is deleted.
            CmdDeleteSub.Parameters(0).Value = CInt(TxtID.Text)
            CmdDeleteSub.ExecuteNonQuery()
            ' The log entry is written before the list is refilled and the form moves to the last
            ' record, so it still carries the deleted record's number, date and grid row count.
            Clsmain.SaveAllTransferDoc("حذف عرض خاص", 88, 2, TxtInvoiceNo.Text, BranchID, 0, 0, DGVINVOICE.Rows.Count, 0, DTInvoice.Text, "")
            ' Refills LisNo with this branch's records filtered on FrmValue 21, the same value
            ' SaveRecord writes, so the deleted record drops out of the list.
            Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", "21", LisNo, "", PermissionString)
            BTNLASTRECORD()
            Beep()
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
        ' These run after the Try on both success and a caught failure, so the command and
        ' connection are released either way.
        CmdDeleteSub.Dispose()
        ConDeleteSub.Close()
    End Sub
    '============================ save purchase Records =====================================================================
    Public Sub SaveRecord()
        With Me
            Dim ConSave As New SqlClient.SqlConnection
            ConSave.ConnectionString = SqlConstring
            If ConSave.State = ConnectionState.Closed Then ConSave.Open()
            Dim CmdSave As New SqlClient.SqlCommand
            CmdSave.Connection = ConSave
            ' One transaction covers the header delete on an update, the header insert and every
            ' detail insert, so a failure at any step rolls all of them back and an edited record
            ' keeps its old rows.
            Dim tran As SqlTransaction = ConSave.BeginTransaction
            CmdSave.Transaction = tran
            CmdSave.CommandType = CommandType.StoredProcedure
            Dim RowsEffect As Integer
            Try
                ' Update path: the existing header and detail rows under this InvoiceCode are
                ' removed so they can be reinserted under the same code, and TxtID and
                ' TxtInvoiceNo keep their values.
                If X = True Then '==== Update 
                    CmdSave.CommandText = "Delete_AllInvioces"
                    CmdSave.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
                    CmdSave.Parameters(0).Value = CInt(TxtID.Text)
                    RowsEffect = CmdSave.ExecuteNonQuery

                ElseIf X = False Then
' New-record path and retry point: a fresh code comes from MaxRecord2, and a fresh number comes
' from MaxRecord8 scoped by FrmValue 21, branch and FinancialID. The number is generated only
' while TxtInvoiceNo is ReadOnly; otherwise the number the user typed is kept.
NewInvoiceNo:
                    TxtID.Text = Clsmain.MaxRecord2("AllInvoices", "InvoiceCode") ' تخزين الحقل الرئيسي
                    If TxtInvoiceNo.ReadOnly = True Then
                        TxtInvoiceNo.Text = Clsmain.MaxRecord8("AllInvoices", "InvoiceID", "FrmValue", 21, "BranchID", BranchID, "FinancialID", ModPointOfSales.FinancialID)
                    End If
                End If

                ' Clearing is required because the update path already added an @InvoiceCode
                ' parameter; left in place, it would shift every positional index below by one.
                CmdSave.Parameters.Clear()
                CmdSave.CommandText = "Insert_AllInvoices"

                ' Parameters are set by position, so each Add must stay just before the index it
                ' fills; adding a parameter in the middle means renumbering every later index.
                ' Text values such as TxtID "15" are converted by SqlClient to the declared Int
                ' type.
                CmdSave.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
                CmdSave.Parameters(0).Value = TxtID.Text
                CmdSave.Parameters.Add("@InvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
                CmdSave.Parameters(1).Value = TxtInvoiceNo.Text
                CmdSave.Parameters.Add("@CashierID", SqlDbType.Int).Direction = ParameterDirection.Input
                CmdSave.Parameters(2).Value = 0
                CmdSave.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
                CmdSave.Parameters(3).Value = BranchID
                CmdSave.Parameters.Add("@PrCuID", SqlDbType.Int).Direction = ParameterDirection.Input
                CmdSave.Parameters(4).Value = 0

                ' A new record stores the logged-in user. An edit stores UserOldNo when
                ' ChangeUserNo is the string "True", and the logged-in user otherwise.
                CmdSave.Parameters.Add("@UserID", SqlDbType.Int).Direction = ParameterDirection.Input
                If X = False Then
                    CmdSave.Parameters(5).Value = UserLoginID
                Else
                    If ChangeUserNo = "True" Then
                        CmdSave.Parameters(5).Value = UserOldNo
                    Else
                        CmdSave.Parameters(5).Value = UserLoginID
                    End If
                End If
                CmdSave.Parameters.Add("@FinancialID", SqlDbType.Int).Direction = ParameterDirection.Input
                CmdSave.Parameters(6).Value = FinancialID

                CmdSave.Parameters.Add("@DueDate", SqlDbType.NVarChar, 20).Direction = ParameterDirection.Input
                CmdSave.Parameters(7).Value = ""

                CmdSave.Parameters.Add("@ProvInvNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                CmdSave.Parameters(8).Value = ""

                CmdSave.Parameters.Add("@ProvInvDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                CmdSave.Parameters(9).Value = ""

                CmdSave.Parameters.Add("@DateGr", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                CmdSave.Parameters(10).Value = DTInvoice.Text

                CmdSave.Parameters.Add("@DateHi", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                ' DateGr always takes the raw DTInvoice text; DateHi takes ConvertDateCalendarH of
                ' it when CalnderID is 0 and ConvertDateCalendarG otherwise. A date CDate cannot
                ' parse throws, and the Catch rolls the save back.
                If CalnderID = 0 Then
                    CmdSave.Parameters(11).Value = Clsmain.ConvertDateCalendarH(CDate(DTInvoice.Text))
                Else
                    CmdSave.Parameters(11).Value = Clsmain.ConvertDateCalendarG(CDate(DTInvoice.Text))
                End If

                ' The header totals are written as zero; the priced amounts are stored per line in
                ' the detail rows.
                CmdSave.Parameters.Add("@TotalInv", SqlDbType.Money).Direction = ParameterDirection.Input
                CmdSave.Parameters(12).Value = 0
                CmdSave.Parameters.Add("@DiscountInv", SqlDbType.Money).Direction = ParameterDirection.Input
                CmdSave.Parameters(13).Value = 0
                CmdSave.Parameters.Add("@NetInv", SqlDbType.Money).Direction = ParameterDirection.Input
                CmdSave.Parameters(14).Value = 0

                ' The text of TxtNameSp is stored in the Note column.
                CmdSave.Parameters.Add("@Note", SqlDbType.NText).Direction = ParameterDirection.Input
                CmdSave.Parameters(15).Value = TxtNameSp.Text

                CmdSave.Parameters.Add("@Done", SqlDbType.Bit).Direction = ParameterDirection.Input
                CmdSave.Parameters(16).Value = False

                ' Both combo indexes are stored as integers, so a combo with nothing selected
                ' stores -1.
                CmdSave.Parameters.Add("@UpdatePrice", SqlDbType.Int).Direction = ParameterDirection.Input
                CmdSave.Parameters(17).Value = CmbPrice.SelectedIndex
                CmdSave.Parameters.Add("@PayType", SqlDbType.Int).Direction = ParameterDirection.Input
                CmdSave.Parameters(18).Value = CmbTypeInvoice.SelectedIndex

                CmdSave.Parameters.Add("@OrderPurchase", SqlDbType.Int).Direction = ParameterDirection.Input
                CmdSave.Parameters(19).Value = 0

                ' 21 is the same value used when numbering with MaxRecord8 and when filtering the
                ' list in FILLCOMBOBOXUSER8, so all three must stay in step.
                CmdSave.Parameters.Add("@FrmValue", SqlDbType.Int).Direction = ParameterDirection.Input
                CmdSave.Parameters(20).Value = 21

                CmdSave.Parameters.Add("@CustomerName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
                CmdSave.Parameters(21).Value = ""

                CmdSave.Parameters.Add("@PriceID", SqlDbType.Int).Direction = ParameterDirection.Input
                CmdSave.Parameters(22).Value = 0

                CmdSave.Parameters.Add("@QutationID", SqlDbType.Int).Direction = ParameterDirection.Input
                CmdSave.Parameters(23).Value = 0

                CmdSave.Parameters.Add("@ReturnInvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
                CmdSave.Parameters(24).Value = 0

                CmdSave.Parameters.Add("@DateEnd", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                CmdSave.Parameters(25).Value = DTTo.Text

                CmdSave.Parameters.Add("@SalesManCode", SqlDbType.Int).Direction = ParameterDirection.Input
                CmdSave.Parameters(26).Value = 0

                CmdSave.Parameters.Add("@Bookmark", SqlDbType.Int).Direction = ParameterDirection.Input
                CmdSave.Parameters(27).Value = 1

                CmdSave.Parameters.Add("@PofitInvoice", SqlDbType.Money).Direction = ParameterDirection.Input
                ' Val reads leading digits and ignores the rest: "12abc" gives 12 and "abc" gives
                ' 0, so bad text is stored as a number rather than rejected.
                CmdSave.Parameters(28).Value = Val(TxtPriceIn.Text)

                CmdSave.Parameters.Add("@BonusPercent", SqlDbType.Money).Direction = ParameterDirection.Input
                CmdSave.Parameters(29).Value = Val(TxtQtyIn.Text)

                CmdSave.Parameters.Add("@CopyNo", SqlDbType.Int).Direction = ParameterDirection.Input
                CmdSave.Parameters(30).Value = 0

                CmdSave.Parameters.Add("@TimeIN", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                ' The save time is stored in 24-hour form, for example "14:05".
                CmdSave.Parameters(31).Value = Format(Now, "HH:mm")

                CmdSave.Parameters.Add("@CostCenterID", SqlDbType.Int).Direction = ParameterDirection.Input
                CmdSave.Parameters(32).Value = 0
                CmdSave.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                ' AccID and EmployeeID are declared as NVarChar, so the integer 0 is sent as the
                ' text "0".
                CmdSave.Parameters(33).Value = 0
                CmdSave.Parameters.Add("@CarID", SqlDbType.Int).Direction = ParameterDirection.Input
                CmdSave.Parameters(34).Value = 0
                CmdSave.Parameters.Add("@EmployeeID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                CmdSave.Parameters(35).Value = 0

                CmdSave.Parameters.Add("@PostionID", SqlDbType.Int).Direction = ParameterDirection.Input
                CmdSave.Parameters(36).Value = 0

                CmdSave.Parameters.Add("@DeliveryID ", SqlDbType.Int).Direction = ParameterDirection.Input
                CmdSave.Parameters(37).Value = 0

                CmdSave.Parameters.Add("@PointActive", SqlDbType.Int).Direction = ParameterDirection.Input
                CmdSave.Parameters(38).Value = 0

                CmdSave.Parameters.Add("@OrderPosNo", SqlDbType.Int).Direction = ParameterDirection.Input
                CmdSave.Parameters(39).Value = 0

                CmdSave.Parameters.Add("@TablePosNo", SqlDbType.Int).Direction = ParameterDirection.Input
                CmdSave.Parameters(40).Value = 0

                CmdSave.Parameters.Add("@TypeOrderPos", SqlDbType.Int).Direction = ParameterDirection.Input
                CmdSave.Parameters(41).Value = 0

                CmdSave.Parameters.Add("@TypeReturn", SqlDbType.Int).Direction = ParameterDirection.Input
                CmdSave.Parameters(42).Value = 0

                CmdSave.Parameters.Add("@DateDelivery", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                CmdSave.Parameters(43).Value = ""

                CmdSave.Parameters.Add("@TimeDelivery", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                CmdSave.Parameters(44).Value = ""

                CmdSave.Parameters.Add("@BookingID", SqlDbType.Int).Direction = ParameterDirection.Input
                CmdSave.Parameters(45).Value = 0

                CmdSave.Parameters.Add("@TaxAmount", SqlDbType.Money).Direction = ParameterDirection.Input
                CmdSave.Parameters(46).Value = 0

                CmdSave.Parameters.Add("@PerTaxAmount", SqlDbType.Float).Direction = ParameterDirection.Input
                CmdSave.Parameters(47).Value = 0

                CmdSave.Parameters.Add("@PCTaxNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                CmdSave.Parameters(48).Value = ""

                CmdSave.Parameters.Add("@CustPoint", SqlDbType.Money).Direction = ParameterDirection.Input
                CmdSave.Parameters(49).Value = 0

                CmdSave.Parameters.Add("@PreparationID", SqlDbType.Int).Direction = ParameterDirection.Input
                CmdSave.Parameters(50).Value = 0

                CmdSave.Parameters.Add("@WaybillNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                CmdSave.Parameters(51).Value = ""

                CmdSave.Parameters.Add("@QrCode", SqlDbType.Image).Direction = ParameterDirection.Input
                CmdSave.Parameters(52).Value = DBNull.Value

                ' RowsEffect holds the header insert's count. A procedure that suppresses row
                ' counts makes ExecuteNonQuery return -1, which the check below treats like zero.
                RowsEffect = CmdSave.ExecuteNonQuery
                ' When a new header inserts no row and the numbers were generated, control jumps
                ' back to NewInvoiceNo for fresh numbers and retries inside the same transaction.
                ' With a user-typed number, it rolls back and leaves without a message. On an
                ' update a zero count does not stop the save.
                If RowsEffect <= 0 Then
                    If X = False Then
                        If TxtInvoiceNo.ReadOnly = True Then
                            GoTo NewInvoiceNo
                        End If
                        tran.Rollback()
                        ' This early exit skips the cleanup at the end of the method, so the
                        ' command and connection are released here.
                        CmdSave.Dispose()
                        ConSave.Close()
                        Exit Sub
                    End If

                End If

                ' The detail parameters are built once and reused; each grid row only overwrites
                ' their values before executing.
                CmdSave.Parameters.Clear()
                CmdSave.CommandText = "Insert_AllInvoicesDetails"

                CmdSave.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
                CmdSave.Parameters.Add("@ItemID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                CmdSave.Parameters.Add("@UnitID", SqlDbType.Int).Direction = ParameterDirection.Input
                CmdSave.Parameters.Add("@WarehouseID", SqlDbType.Int).Direction = ParameterDirection.Input
                CmdSave.Parameters.Add("@Quantity", SqlDbType.Float).Direction = ParameterDirection.Input
                CmdSave.Parameters.Add("@QuantityBouns", SqlDbType.Float).Direction = ParameterDirection.Input
                CmdSave.Parameters.Add("@QuantityFull", SqlDbType.Float).Direction = ParameterDirection.Input
                CmdSave.Parameters.Add("@Price", SqlDbType.Money).Direction = ParameterDirection.Input
                CmdSave.Parameters.Add("@TotalDetails", SqlDbType.Money).Direction = ParameterDirection.Input
                CmdSave.Parameters.Add("@DiscountDetails", SqlDbType.Money).Direction = ParameterDirection.Input
                CmdSave.Parameters.Add("@NetDetails", SqlDbType.Money).Direction = ParameterDirection.Input
                CmdSave.Parameters.Add("@CostPrice", SqlDbType.Money).Direction = ParameterDirection.Input
                CmdSave.Parameters.Add("@OtherPrice", SqlDbType.Money).Direction = ParameterDirection.Input
                CmdSave.Parameters.Add("@OfferItem", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                CmdSave.Parameters.Add("@ProductItem", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                CmdSave.Parameters.Add("@SerialNo", SqlDbType.NText).Direction = ParameterDirection.Input
                CmdSave.Parameters.Add("@NotesItem", SqlDbType.NText).Direction = ParameterDirection.Input
                CmdSave.Parameters.Add("@TaxDetails", SqlDbType.Money).Direction = ParameterDirection.Input
                CmdSave.Parameters.Add("@TaxPerItem", SqlDbType.Float).Direction = ParameterDirection.Input
                CmdSave.Parameters.Add("@ItemSpID ", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                CmdSave.Parameters.Add("@UnitSpID", SqlDbType.Int).Direction = ParameterDirection.Input
                CmdSave.Parameters.Add("@QuantitySpFull", SqlDbType.Float).Direction = ParameterDirection.Input

                CmdSave.Parameters.Add("@EmployeeID ", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                CmdSave.Parameters.Add("@ComisEmp", SqlDbType.Float).Direction = ParameterDirection.Input
                CmdSave.Parameters.Add("@BatchNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                CmdSave.Parameters.Add("@SpecialNo", SqlDbType.Int).Direction = ParameterDirection.Input
                CmdSave.Parameters.Add("@SpeciaQty", SqlDbType.Float).Direction = ParameterDirection.Input
                CmdSave.Parameters.Add("@SpeciaPrice", SqlDbType.Money).Direction = ParameterDirection.Input
                CmdSave.Parameters.Add("@SpeciaState", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                ' The grid's blank placeholder row is skipped. A cell read through .Value.ToString
                ' that holds Nothing throws, and the whole save is rolled back.
                For Each DGVRow As DataGridViewRow In DGVINVOICE.Rows
                    If Not DGVRow.IsNewRow Then
                        ' Every detail row takes the same InvoiceCode as the header just inserted,
                        ' which links the lines to their header.
                        CmdSave.Parameters(0).Value = TxtID.Text

                        CmdSave.Parameters(1).Value = DGVRow.Cells("ItemID").Value.ToString
                        CmdSave.Parameters(2).Value = DGVRow.Cells("UnitID").Value.ToString
                        CmdSave.Parameters(3).Value = DGVRow.Cells("WarehouseID").Value.ToString
                        CmdSave.Parameters(4).Value = Val(DGVRow.Cells("Quantity").Value)
                        CmdSave.Parameters(5).Value = Val(DGVRow.Cells("QuantityBouns").Value)
                        CmdSave.Parameters(6).Value = Val(DGVRow.Cells("QuantityFull").Value)
                        CmdSave.Parameters(7).Value = Val(DGVRow.Cells("Price").Value.ToString)
                        CmdSave.Parameters(8).Value = Val(DGVRow.Cells("TotalDetails").Value.ToString)
                        CmdSave.Parameters(9).Value = Val(DGVRow.Cells("DiscountDetails").Value.ToString)
                        CmdSave.Parameters(10).Value = Val(DGVRow.Cells("NetDetails").Value.ToString)
                        CmdSave.Parameters(11).Value = Val(DGVRow.Cells("CostPrice").Value.ToString)
                        CmdSave.Parameters(12).Value = Val(DGVRow.Cells("OtherPrice").Value.ToString)
                        CmdSave.Parameters(13).Value = DGVRow.Cells("OfferItem").Value.ToString
                        CmdSave.Parameters(14).Value = DGVRow.Cells("ProductItem").Value.ToString
                        CmdSave.Parameters(15).Value = DGVRow.Cells("SerialNo").Value.ToString
                        CmdSave.Parameters(16).Value = DGVRow.Cells("NotesItem").Value.ToString
                        CmdSave.Parameters(17).Value = 0
                        CmdSave.Parameters(18).Value = 0
                        CmdSave.Parameters(19).Value = DGVRow.Cells("ItemSpID").Value.ToString
                        CmdSave.Parameters(20).Value = DGVRow.Cells("UnitSpID").Value.ToString
                        CmdSave.Parameters(21).Value = Val(DGVRow.Cells("QuantitySpFull").Value.ToString)
                        CmdSave.Parameters(22).Value = 0
                        CmdSave.Parameters(23).Value = 0
                        CmdSave.Parameters(24).Value = DGVRow.Cells("BatchNo").Value.ToString
                        CmdSave.Parameters(25).Value = 0
                        CmdSave.Parameters(26).Value = 0
                        CmdSave.Parameters(27).Value = 0
                        CmdSave.Parameters(28).Value = ""
                        RowsEffect = CmdSave.ExecuteNonQuery
                    End If
                Next
                ' After the commit, RowsEffect holds the last detail insert's count, or the
                ' header's count if no detail row ran. For example, with three lines and the last
                ' reporting 1, the screen updates below run.
                tran.Commit()
                If RowsEffect > 0 Then
                    ' Locks the saved number so it cannot be edited and turns the toolbar buttons
                    ' back on.
                    TxtInvoiceNo.ReadOnly = True
                    BTNENABLEDTRUE()

                    ' A new record is logged as an addition, the list is refilled with the new
                    ' number selected, and the form moves to the last record. An edit is logged
                    ' with the row count and date kept by BTNEDITRECORD next to the current ones,
                    ' then the same record is reloaded through LisNo.
                    If X = False Then
                        Clsmain.SaveAllTransfer("إضافة عرض خاص", 88, 0, TxtInvoiceNo.Text, BranchID)
                        Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", "21", LisNo, TxtInvoiceNo.Text, PermissionString)
                        BTNLASTRECORD()
                        Beep()
                    Else
                        Clsmain.SaveAllTransferDoc("تعديل عرض خاص", 88, 1, TxtInvoiceNo.Text, BranchID, 0, 0, RecordBefer, DGVINVOICE.Rows.Count, DateBefer, DTInvoice.Text)
                        LisNo.Text = TxtInvoiceNo.Text
                        ListNoShow()
                    End If
                    BtnNew.Focus()
                    ' Clears the shared Undo value once the save has succeeded.
                    ModPointOfSales.Undo = ""
                End If

            Catch ex As Exception
                ' Connection becomes Nothing once a transaction is committed or rolled back. This
                ' check avoids a second rollback, for example when an error comes from the refresh
                ' steps after the commit.
                If tran.Connection IsNot Nothing Then tran.Rollback()
                MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
            End Try

            ' Reached after success or a caught error. The early-exit path above has already
            ' released these.
            CmdSave.Dispose()
            ConSave.Close()

        End With
    End Sub

    ''' <summary>
    ''' Reloads the shown record before recounting, so the count reflects what was just loaded.
    ''' </summary>
    Public Sub ListNoShow()
        LoadDispayInvoices()
        RecordCount()
    End Sub

    ''' <summary>
    ''' Sets up editing: a record number must be present, and the same permission-or-PIN check as
    ''' delete applies. The four item pickers are cleared so new line entry starts blank. X set to
    ''' True sends the next SaveRecord down the delete-and-reinsert path.
    ''' </summary>
    Private Sub BTNEDITRECORD()
        If TxtInvoiceNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditDocN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        Else

            If ClsPer.HasPermission(PermissionString, 581) = False Then
                Dim frm As New Classes.FrmConfimPasswordPIN()  ' كود ترحيل النموذج لاظهار شاشة تاكيد الباسور 
                frm.ShowDialog()
                If frm.P = 0 Then
                    Exit Sub
                End If
            End If
            CmbItemNo.Text = ""
            CmbItemName.Text = ""
            CmbItemSpNo.Text = ""
            CmbItemSpName.Text = ""
            X = True
            BtnEnableFalse()
            GetTypeOffer()
            ' Taken before the user changes anything, so the edit log in SaveRecord can compare
            ' the old date and row count with the saved ones.
            ModPointOfSales.DateBefer = DTInvoice.Text
            ModPointOfSales.RecordBefer = DGVINVOICE.Rows.Count
        End If
    End Sub
End Class
