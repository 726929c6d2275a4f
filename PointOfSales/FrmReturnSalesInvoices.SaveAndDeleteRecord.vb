' Deletes and saves sales-return invoices through SQL Server stored procedures, each on its own
' connection with a single SqlTransaction around the database writes. DeleteRecord removes the
' invoice by its code and then either the whole linked movement entry or only this document's
' lines in it, commits, and then runs bookkeeping, audit and list-refresh calls. SaveRecord either
' deletes the existing rows (X True) or allocates new codes (X False), inserts the header with a
' generated QR image, then inserts one detail row per grid row, commits, and then runs posting,
' audit, navigation and notification calls. Both methods read the form's controls and the shared
' values SqlConstring, BranchID and FinancialID, and every call made after Commit runs outside the
' transaction.
Imports System.Data.SqlClient
Imports BasicData
Imports PointOfSales.ClsMaster
Imports SpanApiWrapper

Partial Public Class FrmReturnSalesInvoices
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Deletes the displayed invoice and its accounting movement as one transaction, then refreshes
    ''' the invoice list and moves to the last record.
    ''' </summary>
    Private Sub DeleteRecord()

        Dim Com As SqlCommand
        Dim Con As New SqlConnection
        ' A new connection is made on every call, and it is closed at the end of the method
        ' whether or not the Try body failed.
        Con.ConnectionString = SqlConstring
        Dim RowsCounter As Integer
        '-----------Open Connection 
        If Con.State = ConnectionState.Closed Then Con.Open()
        Com = New SqlCommand
        Com.Connection = Con
        Dim Trans As SqlTransaction
        ' The invoice delete and the movement delete both run on this transaction, so they commit
        ' or roll back together.
        Trans = Con.BeginTransaction
        Com.Transaction = Trans
        Com.CommandType = CommandType.StoredProcedure
        Dim IDMOVE As String
        'CALL SP
        Try
            ' Com is reused for several procedures, so its parameters are cleared before each new
            ' CommandText or the old parameters would be sent along with the new ones.
            Com.Parameters.Clear()
            Com.CommandText = "Delete_AllInvioces"
            Com.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
            ' A non-numeric TxtID.Text makes CInt throw, which lands in the Catch and rolls back
            ' before anything is deleted.
            Com.Parameters(0).Value = CInt(TxtID.Text)
            RowsCounter = Com.ExecuteNonQuery
            ' The movement is looked up by invoice number, branch, financial year and type 10, and
            ' the result is turned into a string; an empty string skips both movement deletes
            ' below.
            IDMOVE = Clsmain.GetEnter10("ViewMovementsEntry", "MoveID", "DocNo", TxtInvoiceNo.Text, "BranchID", BranchID, "FinancialID", FinancialID, "GaneralType", 10).ToString
            If IDMOVE <> "" Then
                ' The string "0" from GetCountGaid picks the branch: the whole movement is deleted
                ' by MoveID, and any other value deletes only the detail lines matching this
                ' MoveID, invoice number and type 10.
                If Clsmain.GetCountGaid(IDMOVE, BranchID, FinancialID, TxtInvoiceNo.Text, 10) = "0" Then
                    Com.Parameters.Clear()
                    Com.CommandText = "Delete_MoveGaid"
                    Com.Parameters.Add("@MoveID", SqlDbType.Int).Direction = ParameterDirection.Input
                    Com.Parameters(0).Value = CInt(IDMOVE)
                    RowsCounter = Com.ExecuteNonQuery
                Else

                    Com.Parameters.Clear()
                    Com.CommandText = "Delete_MoveGaidDetail"
                    Com.Parameters.Add("@MoveID", SqlDbType.Int).Direction = ParameterDirection.Input
                    Com.Parameters.Add("@DocNo ", SqlDbType.Int).Direction = ParameterDirection.Input
                    Com.Parameters.Add("@GT ", SqlDbType.Int).Direction = ParameterDirection.Input
                    Com.Parameters(0).Value = CInt(IDMOVE)
                    Com.Parameters(1).Value = TxtInvoiceNo.Text
                    Com.Parameters(2).Value = 10
                    RowsCounter = Com.ExecuteNonQuery
                End If
            End If
            ' After Commit, Trans.Connection becomes Nothing, so if a later call in this Try
            ' throws, the Catch skips Rollback and only shows the message, and the deletes stay
            ' committed.
            Trans.Commit()
            ' This runs with whatever IDMOVE holds, including an empty string when no movement was
            ' found.
            Clsmain.UPDATERECORDGAIDDEBITORCREDIT(IDMOVE)

            ' Writes the delete to the audit trail with an Arabic description, codes 17 and 2, the
            ' invoice number, the net amount, the grid row count and the invoice date.
            Clsmain.SaveAllTransferDoc("حذف فاتوره مردود المبيعات", 17, 2, TxtInvoiceNo.Text, BranchID, Clsmain.GetDisNo(TxtNet.Text), 0, DGVINVOICE.Rows.Count, 0, DTInvoice.Text, "")
            ' The invoice list is refilled for this branch and FrmValue "10" with an empty
            ' selection, because the deleted number no longer exists.
            Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", "10", LisNo, "", PermissionString)
            BTNLASTRECORD()
            Beep()
        Catch Ex As Exception
            ' The error is shown, and the form keeps displaying the record.
            If Trans.Connection IsNot Nothing Then Trans.Rollback()
            MessageBox.Show(Ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try


        ' Reached after success and after a handled error alike, so the command and connection are
        ' released on both paths.
        Com.Dispose()
        Con.Close()

    End Sub
    ''' <summary>
    ''' Writes the form's invoice as one header row plus one detail row per grid line; when X is
    ''' True the old rows under the same code are deleted first in the same transaction, so the edit
    ''' replaces the record atomically.
    ''' </summary>
    Sub SaveRecord()

        Dim Com As SqlCommand
        Dim Con As New SqlConnection
        Con.ConnectionString = SqlConstring
        '-----------Open Connection 
        If Con.State = ConnectionState.Closed Then Con.Open()
        Com = New SqlCommand
        Com.Connection = Con
        Dim Trans As SqlTransaction
        Trans = Con.BeginTransaction
        Com.Transaction = Trans
        Com.CommandType = CommandType.StoredProcedure
        Dim RowsCounter As Integer

        'CALL SP
        Try
            ' The delete uses the existing TxtID code, and the insert below reuses that code, so
            ' the edited invoice keeps its key.
            If X = True Then

                Com.CommandText = "Delete_AllInvioces"
                Com.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
                Com.Parameters(0).Value = CInt(TxtID.Text)
                RowsCounter = Com.ExecuteNonQuery

            ElseIf X = False Then
1:
                ' Label 1 is also the retry target from the failed-insert check further down, so a
                ' retry fetches a fresh code and, when auto-numbered, a fresh invoice number.
                TxtID.Text = Clsmain.MaxRecord2("AllInvoices", "InvoiceCode")

                ' The invoice number is generated only when the box is read-only, from the highest
                ' number for FrmValue 10 in this branch and financial year; a number typed into an
                ' editable box is kept as entered.
                If TxtInvoiceNo.ReadOnly = True Then TxtInvoiceNo.Text = Clsmain.MaxRecord8("AllInvoices", "InvoiceID", "FrmValue", 10, "BranchID", BranchID, "FinancialID", FinancialID)

            End If


            ' Clearing is needed because the X True path has already added @InvoiceCode for the
            ' delete.
            Com.Parameters.Clear()
            Com.CommandText = "Insert_AllInvoices"
            ' Every value below is set by position, so the Add order must match the indexes;
            ' inserting a parameter in the middle would shift every later index, including those
            ' read back for the QR code.
            Com.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
            Com.Parameters(0).Value = TxtID.Text
            Com.Parameters.Add("@InvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
            Com.Parameters(1).Value = TxtInvoiceNo.Text
            Com.Parameters.Add("@CashierID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' A fund is sent as the cashier only when the first payment type is chosen; every
            ' other type stores 0.
            If CmbTypeInvoice.SelectedIndex = 0 Then
                Com.Parameters(2).Value = CmbFund.SelectedValue
            Else
                Com.Parameters(2).Value = 0
            End If


            Com.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            Com.Parameters(3).Value = BranchID
            Com.Parameters.Add("@PrCuID", SqlDbType.Int).Direction = ParameterDirection.Input

            ' An empty customer text or no selected value stores customer 0, while @CustomerName
            ' below still sends the typed text, so a free-typed name is kept.
            If CmbNameCustomers.Text = "" Or CmbNameCustomers.SelectedValue Is Nothing Then
                Com.Parameters(4).Value = 0
            Else
                Com.Parameters(4).Value = CmbNameCustomers.SelectedValue
            End If


            ' A new invoice always records the logged-in user; an edit keeps UserOldNo only when
            ' ChangeUserNo is the string "True".
            Com.Parameters.Add("@UserID", SqlDbType.Int).Direction = ParameterDirection.Input
            'UserID
            If X = False Then
                Com.Parameters(5).Value = UserLoginID
            Else
                If ChangeUserNo = "True" Then
                    Com.Parameters(5).Value = UserOldNo
                Else
                    Com.Parameters(5).Value = UserLoginID
                End If

            End If

            Com.Parameters.Add("@FinancialID", SqlDbType.Int).Direction = ParameterDirection.Input
            Com.Parameters(6).Value = FinancialID

            Com.Parameters.Add("@DueDate", SqlDbType.NVarChar, 20).Direction = ParameterDirection.Input
            Com.Parameters(7).Value = ""
            Com.Parameters.Add("@ProvInvNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Com.Parameters(8).Value = TxtSalesmanNo.Text
            Com.Parameters.Add("@ProvInvDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            ' The salesman date is sent only when a salesman with a non-zero value is selected;
            ' otherwise an empty string is stored.
            If CmbNameSalesman.SelectedValue = 0 Then
                Com.Parameters(9).Value = ""
            Else
                Com.Parameters(9).Value = DTSalesman.Text
            End If

            Com.Parameters.Add("@DateGr", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Com.Parameters(10).Value = DTInvoice.Text
            Com.Parameters.Add("@DateHi", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            ' CalnderID 0 fills @DateHi with ConvertDateCalendarH of the invoice date, and any
            ' other value uses ConvertDateCalendarG.
            If CalnderID = 0 Then
                Com.Parameters(11).Value = Clsmain.ConvertDateCalendarH(DTInvoice.Text)
            Else
                Com.Parameters(11).Value = Clsmain.ConvertDateCalendarG(DTInvoice.Text)
            End If

            Com.Parameters.Add("@TotalInv", SqlDbType.Money).Direction = ParameterDirection.Input
            ' The amount text boxes go through GetDisNo before being sent as Money, and the same
            ' call is used on TxtNet for posting and audit after the save.
            Com.Parameters(12).Value = Clsmain.GetDisNo(TxtTotals.Text)
            Com.Parameters.Add("@DiscountInv", SqlDbType.Money).Direction = ParameterDirection.Input
            Com.Parameters(13).Value = Clsmain.GetDisNo(TxtDiscountAmount.Text)
            Com.Parameters.Add("@NetInv", SqlDbType.Money).Direction = ParameterDirection.Input
            Com.Parameters(14).Value = Clsmain.GetDisNo(TxtNet.Text)
            Com.Parameters.Add("@Note", SqlDbType.NText).Direction = ParameterDirection.Input
            Com.Parameters(15).Value = TxtNote.Text
            Com.Parameters.Add("@Done", SqlDbType.Bit).Direction = ParameterDirection.Input
            Com.Parameters(16).Value = False
            Com.Parameters.Add("@UpdatePrice", SqlDbType.Int).Direction = ParameterDirection.Input
            ' Combo indexes are stored as codes, so reordering the items in CmbTypeReturn,
            ' CmbTypeInvoice, CmbPrice or CmbTypePay changes the values saved from then on.
            Com.Parameters(17).Value = CmbTypeReturn.SelectedIndex
            Com.Parameters.Add("@PayType", SqlDbType.Int).Direction = ParameterDirection.Input
            Com.Parameters(18).Value = CmbTypeInvoice.SelectedIndex
            Com.Parameters.Add("@OrderPurchase", SqlDbType.Int).Direction = ParameterDirection.Input
            Com.Parameters(19).Value = 0
            Com.Parameters.Add("@FrmValue", SqlDbType.Int).Direction = ParameterDirection.Input
            Com.Parameters(20).Value = 10

            Com.Parameters.Add("@CustomerName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            Com.Parameters(21).Value = CmbNameCustomers.Text
            Com.Parameters.Add("@PriceID", SqlDbType.Int).Direction = ParameterDirection.Input
            Com.Parameters(22).Value = CmbPrice.SelectedIndex
            Com.Parameters.Add("@QutationID", SqlDbType.Int).Direction = ParameterDirection.Input
            Com.Parameters(23).Value = CmbBranchCustomer.SelectedValue

            Com.Parameters.Add("@ReturnInvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' Val yields 0 for an empty or non-numeric source sales number rather than throwing.
            Com.Parameters(24).Value = Val(TxtInvoiceSalesNo.Text)

            Com.Parameters.Add("@DateEnd", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Com.Parameters(25).Value = ""

            Com.Parameters.Add("@SalesManCode", SqlDbType.Int).Direction = ParameterDirection.Input
            Com.Parameters(26).Value = CmbNameSalesman.SelectedValue
            Com.Parameters.Add("@Bookmark", SqlDbType.Int).Direction = ParameterDirection.Input
            Com.Parameters(27).Value = False
            Com.Parameters.Add("@PofitInvoice", SqlDbType.Money).Direction = ParameterDirection.Input
            Com.Parameters(28).Value = 0
            Com.Parameters.Add("@BonusPercent", SqlDbType.Money).Direction = ParameterDirection.Input
            Com.Parameters(29).Value = 0
            Com.Parameters.Add("@CopyNo", SqlDbType.Int).Direction = ParameterDirection.Input
            Com.Parameters(30).Value = 0


            Com.Parameters.Add("@TimeIN", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Com.Parameters(31).Value = TxtTime.Text
            Com.Parameters.Add("@CostCenterID", SqlDbType.Int).Direction = ParameterDirection.Input
            Com.Parameters(32).Value = CmbCostCenter.SelectedValue
            Com.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Com.Parameters(33).Value = 0
            Com.Parameters.Add("@CarID", SqlDbType.Int).Direction = ParameterDirection.Input
            Com.Parameters(34).Value = CmbCarName.SelectedValue
            Com.Parameters.Add("@EmployeeID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Com.Parameters(35).Value = 0
            Com.Parameters.Add("@PostionID", SqlDbType.Int).Direction = ParameterDirection.Input
            Com.Parameters(36).Value = 0
            Com.Parameters.Add("@DeliveryID ", SqlDbType.Int).Direction = ParameterDirection.Input
            Com.Parameters(37).Value = 0

            Com.Parameters.Add("@PointActive", SqlDbType.Int).Direction = ParameterDirection.Input
            Com.Parameters(38).Value = 0
            Com.Parameters.Add("@OrderPosNo", SqlDbType.Int).Direction = ParameterDirection.Input
            Com.Parameters(39).Value = 0
            Com.Parameters.Add("@TablePosNo", SqlDbType.Int).Direction = ParameterDirection.Input
            Com.Parameters(40).Value = 0
            Com.Parameters.Add("@TypeOrderPos", SqlDbType.Int).Direction = ParameterDirection.Input
            Com.Parameters(41).Value = 0

            Com.Parameters.Add("@TypeReturn", SqlDbType.Int).Direction = ParameterDirection.Input
            Com.Parameters(42).Value = CmbTypePay.SelectedIndex

            Com.Parameters.Add("@DateDelivery", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Com.Parameters(43).Value = ""
            Com.Parameters.Add("@TimeDelivery", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Com.Parameters(44).Value = ""
            Com.Parameters.Add("@BookingID", SqlDbType.Int).Direction = ParameterDirection.Input
            Com.Parameters(45).Value = 0

            Com.Parameters.Add("@TaxAmount", SqlDbType.Money).Direction = ParameterDirection.Input
            Com.Parameters(46).Value = Clsmain.GetDisNo(TxtTaxTotal.Text)
            Com.Parameters.Add("@PerTaxAmount", SqlDbType.Float).Direction = ParameterDirection.Input
            Com.Parameters(47).Value = 0
            Com.Parameters.Add("@PCTaxNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Com.Parameters(48).Value = TxtTaxNo.Text
            Com.Parameters.Add("@CustPoint", SqlDbType.Money).Direction = ParameterDirection.Input
            ' The customer point value comes from GetPointCustomer at save time.
            Com.Parameters(49).Value = GetPointCustomer()

            Com.Parameters.Add("@PreparationID", SqlDbType.Int).Direction = ParameterDirection.Input
            Com.Parameters(50).Value = 0
            Com.Parameters.Add("@WaybillNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Com.Parameters(51).Value = ""

            Com.Parameters.Add("@QrCode", SqlDbType.Image).Direction = ParameterDirection.Input
            ' The QR image is built from ObInformation(2) and (3), a timestamp joined from the
            ' invoice date parameter as yyyy-MM-dd and the time parameter as HH:mm:ss, the net
            ' amount and the tax total; text that Convert.ToDateTime cannot parse throws and rolls
            ' back the save.
            Com.Parameters(52).Value = ClsTlv.toQrCode(ObInformation(2), ObInformation(3),
                                                         Format(Convert.ToDateTime(Com.Parameters(10).Value), "yyyy-MM-dd") & " " & Format(Convert.ToDateTime(Com.Parameters(31).Value), "HH:mm:ss"),
                                                         Com.Parameters(14).Value, Com.Parameters(46).Value)

            '---(ExecuteNonQuery) one for insert
            RowsCounter = Com.ExecuteNonQuery
            ' On a new invoice that inserted no header row, an auto-numbered invoice jumps back to
            ' label 1 for fresh numbers; a typed number rolls back and returns without a message.
            ' An edit goes on to the details either way.
            If RowsCounter <= 0 Then
                If X = False Then
                    If TxtInvoiceNo.ReadOnly = True Then GoTo 1
                    Trans.Rollback()
                    Com.Dispose()
                    Con.Close()
                    Exit Sub
                End If
            End If

            ' The detail parameters are added once and only their values are changed for each row,
            ' so the positions used inside the loop must follow this Add order.
            Com.Parameters.Clear()
            Com.CommandText = "Insert_AllInvoicesDetails"
            Com.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
            Com.Parameters.Add("@ItemID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Com.Parameters.Add("@UnitID", SqlDbType.Int).Direction = ParameterDirection.Input
            Com.Parameters.Add("@WarehouseID", SqlDbType.Int).Direction = ParameterDirection.Input
            Com.Parameters.Add("@Quantity", SqlDbType.Float).Direction = ParameterDirection.Input
            Com.Parameters.Add("@QuantityBouns", SqlDbType.Float).Direction = ParameterDirection.Input
            Com.Parameters.Add("@QuantityFull", SqlDbType.Float).Direction = ParameterDirection.Input
            Com.Parameters.Add("@Price", SqlDbType.Money).Direction = ParameterDirection.Input
            Com.Parameters.Add("@TotalDetails", SqlDbType.Money).Direction = ParameterDirection.Input
            Com.Parameters.Add("@DiscountDetails", SqlDbType.Money).Direction = ParameterDirection.Input
            Com.Parameters.Add("@NetDetails", SqlDbType.Money).Direction = ParameterDirection.Input
            Com.Parameters.Add("@CostPrice", SqlDbType.Money).Direction = ParameterDirection.Input
            Com.Parameters.Add("@OtherPrice", SqlDbType.Money).Direction = ParameterDirection.Input
            Com.Parameters.Add("@OfferItem", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Com.Parameters.Add("@ProductItem", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Com.Parameters.Add("@SerialNo", SqlDbType.NText).Direction = ParameterDirection.Input
            Com.Parameters.Add("@NotesItem", SqlDbType.NText).Direction = ParameterDirection.Input
            Com.Parameters.Add("@TaxDetails", SqlDbType.Money).Direction = ParameterDirection.Input
            Com.Parameters.Add("@TaxPerItem", SqlDbType.Float).Direction = ParameterDirection.Input
            Com.Parameters.Add("@ItemSpID ", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Com.Parameters.Add("@UnitSpID", SqlDbType.Int).Direction = ParameterDirection.Input
            Com.Parameters.Add("@QuantitySpFull", SqlDbType.Float).Direction = ParameterDirection.Input
            Com.Parameters.Add("@EmployeeID ", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Com.Parameters.Add("@ComisEmp", SqlDbType.Float).Direction = ParameterDirection.Input
            Com.Parameters.Add("@BatchNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input


            Com.Parameters.Add("@SpecialNo", SqlDbType.Int).Direction = ParameterDirection.Input
            Com.Parameters.Add("@SpeciaQty", SqlDbType.Float).Direction = ParameterDirection.Input
            Com.Parameters.Add("@SpeciaPrice", SqlDbType.Money).Direction = ParameterDirection.Input
            Com.Parameters.Add("@SpeciaState", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            For Each ROW As DataGridViewRow In DGVINVOICE.Rows
                ' The grid's blank new-entry row is skipped, and every other row is inserted under
                ' the header's TxtID code.
                If ROW.IsNewRow = False Then
                    Com.Parameters(0).Value = TxtID.Text
                    ' A cell whose Value is Nothing makes ToString throw, which sends control to
                    ' the Catch and rolls back the header and every detail row already inserted.
                    Com.Parameters(1).Value = ROW.Cells("ItemID").Value.ToString
                    Com.Parameters(2).Value = ROW.Cells("UnitID").Value.ToString
                    Com.Parameters(3).Value = ROW.Cells("WarehouseID").Value.ToString
                    ' Numeric cells pass through Val, so an empty or non-numeric cell is saved as
                    ' 0 instead of failing.
                    Com.Parameters(4).Value = Val(ROW.Cells("Quantity").Value)
                    Com.Parameters(5).Value = Val(ROW.Cells("QuantityBouns").Value)
                    Com.Parameters(6).Value = Val(ROW.Cells("QuantityFull").Value)
                    Com.Parameters(7).Value = Val(ROW.Cells("Price").Value.ToString)
                    Com.Parameters(8).Value = Val(ROW.Cells("TotalDetails").Value.ToString)
                    Com.Parameters(9).Value = Val(ROW.Cells("DiscountDetails").Value.ToString)
                    Com.Parameters(10).Value = Val(ROW.Cells("NetDetails").Value.ToString)
                    Com.Parameters(11).Value = Val(ROW.Cells("CostPrice").Value.ToString)
                    Com.Parameters(12).Value = Val(ROW.Cells("OtherPrice").Value.ToString)
                    Com.Parameters(13).Value = ROW.Cells("OfferItem").Value.ToString
                    Com.Parameters(14).Value = ROW.Cells("ProductItem").Value.ToString
                    Com.Parameters(15).Value = ROW.Cells("SerialNo").Value.ToString
                    Com.Parameters(16).Value = ROW.Cells("NotesItem").Value.ToString
                    Com.Parameters(17).Value = Val(ROW.Cells("TaxDetails").Value.ToString) 'Tax
                    Com.Parameters(18).Value = Val(ROW.Cells("TaxPerItem").Value.ToString) 'Tax
                    Com.Parameters(19).Value = ROW.Cells("ItemSpID").Value.ToString
                    ' The special-unit quantity, special unit and employee commission are always
                    ' saved as 0 here.
                    Com.Parameters(20).Value = 0
                    Com.Parameters(21).Value = 0
                    Com.Parameters(22).Value = ROW.Cells("EmployeeID").Value.ToString
                    Com.Parameters(23).Value = 0
                    Com.Parameters(24).Value = ROW.Cells("BatchNo").Value.ToString

                    ' The special number, quantity and price columns map to the @SpecialNo,
                    ' @SpeciaQty and @SpeciaPrice parameters, and the St column goes to
                    ' @SpeciaState.
                    Com.Parameters(25).Value = Val(ROW.Cells("SNo").Value.ToString)
                    Com.Parameters(26).Value = Val(ROW.Cells("QuantityS").Value.ToString)
                    Com.Parameters(27).Value = Val(ROW.Cells("PriceS").Value.ToString)
                    Com.Parameters(28).Value = ROW.Cells("St").Value.ToString

                    '---(ExecuteNonQuery) one for insert
                    RowsCounter = Com.ExecuteNonQuery
                End If


            Next

            ' RowsCounter now holds the count from the last detail insert, or from the header
            ' insert when the grid had no data rows, and only that value decides whether the
            ' follow-up steps below run.
            Trans.Commit()
            If RowsCounter > 0 Then

                ' Posting runs when GetPostDoc("10") is true; otherwise it runs only if a movement
                ' entry already exists for this invoice number, branch and year.
                If Clsmain.GetPostDoc("10") Then

                    Clsmain.ValdationPostDoc(10, TxtID.Text, Clsmain.GetDisNo(TxtNet.Text))

                Else

                    If Clsmain.GetEnter10("ViewMovementsEntry", "MoveID", "DocNo", TxtInvoiceNo.Text, "BranchID", BranchID, "FinancialID", FinancialID, "GaneralType", 10).ToString <> "" Then

                        Clsmain.ValdationPostDoc(10, TxtID.Text, Clsmain.GetDisNo(TxtNet.Text))

                    End If
                End If

                BtnNew.Focus()

                ' Making the number read-only means the next new invoice gets an automatic number
                ' from MaxRecord8 instead of a typed one.
                TxtInvoiceNo.ReadOnly = True

                BTNENABLEDTRUE()

                ' A new invoice is logged with action code 0 and selected in the refreshed list;
                ' an edit is logged with code 1 together with the amount, row count and date held
                ' from before the change.
                If X = False Then

                    Clsmain.SaveAllTransfer("إضافة فاتوره مردود المبيعات", 17, 0, TxtInvoiceNo.Text, BranchID)
                    Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", "10", LisNo, TxtInvoiceNo.Text, PermissionString)
                    BTNLASTRECORD()
                    Beep()
                Else

                    Clsmain.SaveAllTransferDoc("تعديل فاتوره مردود المبيعات", 17, 1, TxtInvoiceNo.Text, BranchID, Clsmain.GetDisNo(AmountBefer), Clsmain.GetDisNo(TxtNet.Text), RecordBefer, DGVINVOICE.Rows.Count, DateBefer, DTInvoice.Text)

                    ' After an edit the list is pointed at the saved number and ListNoShow
                    ' redisplays it, instead of moving to the last record.
                    LisNo.Text = TxtInvoiceNo.Text
                    ListNoShow()
                End If


                ' Text and email notifications are both sent with the code "19" and only after a
                ' successful save.
                SendMobile("19")
                SendEmails("19")

                BtnNew.Focus()
            End If

        Catch Ex As Exception
            ' The error is shown, and the form keeps its unsaved values.
            If Trans.Connection IsNot Nothing Then Trans.Rollback()
            MessageBox.Show(Ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try


        ' Reached after success, after a handled error, and after a retry through label 1, but not
        ' on the early Exit Sub, which releases the command and connection itself.
        Com.Dispose()
        Con.Close()

    End Sub

End Class
