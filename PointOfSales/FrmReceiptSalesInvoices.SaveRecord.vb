' SaveRecord writes one sales invoice as a header row, one row per grid line and one payment row,
' using three stored procedures inside a single SQL transaction. When X is True, which
' BTNEDITRECORD sets, the stored invoice under TxtID is deleted first and all three parts are
' inserted again under the same code. Otherwise a new code and number are fetched first, and the
' Er label lets the header insert retry with fresh values. After the commit, the form refreshes
' and logs the action: a new invoice goes to SaveAllTransfer, and an edit goes to
' SaveAllTransferDoc with the before-values that BTNEDITRECORD saved. ListNoShow reloads the
' displayed invoices and the record count.
Imports Accounting.Clsdatabase
Imports Classes
Imports BasicData.ClsSettings
Imports System.Data.SqlClient
Imports System.Data
Partial Public Class FrmReceiptSalesInvoices
    Inherits System.Windows.Forms.Form

    '---------------------SaveRecord------------------
    Sub SaveRecord()
        ' A fresh connection is made on each save, so its State is always Closed at the check
        ' below and Open always runs.
        Dim Sqlcon As New SqlConnection
        Sqlcon.ConnectionString = SqlConstring

        Dim i As Integer
        If Sqlcon.State = ConnectionState.Closed Then Sqlcon.Open()
        Dim com As New SqlCommand
        com.Connection = Sqlcon
        Dim mytransaction As SqlTransaction
        ' Every command must run inside this transaction, so the delete, header, details and
        ' payment all commit or roll back together. SqlClient rejects a command on a connection
        ' with a pending transaction unless the command's Transaction is set, so the next line is
        ' required.
        mytransaction = Sqlcon.BeginTransaction
        com.Transaction = mytransaction
        com.CommandType = CommandType.StoredProcedure
        Try
            ' For a stored invoice, the delete uses the existing code and the inserts below reuse
            ' it. That keeps InvoiceCode stable across edits rather than allocating a new one.
            If X = True Then
                com.CommandText = "Delete_AllInvioces"
                com.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
                ' CInt throws on non-numeric text such as an empty TxtID. The Catch then rolls
                ' back, and nothing is deleted.
                com.Parameters(0).Value = CInt(TxtID.Text)
                i = com.ExecuteNonQuery()
            ElseIf X = False Then
Er:
                ' Both new-record keys are filled in before the insert. A GoTo Er from the
                ' failed-insert branch re-enters here, so each retry asks Clsmain.MaxRecord2 for
                ' the code again.
                TxtID.Text = Clsmain.MaxRecord2("AllInvoices", "InvoiceCode")
                If TxtInvoiceNo.ReadOnly = True Then
                    ' A new number is taken only while the number box is read-only. If the user
                    ' can type it, their value is kept. The 20 passed for FrmValue filters by the
                    ' same value that the header stores at parameter 20, so the two must stay
                    ' equal.
                    TxtInvoiceNo.Text = Clsmain.MaxRecord8("AllInvoices", "InvoiceID", "FrmValue", CStr(20), "BranchID", BranchID, "FinancialID", FinancialID)
                End If
            End If

            '------------AllInvoices------------
            com.Parameters.Clear()
            com.CommandText = "Insert_AllInvoices"
            com.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
            ' Parameters are filled by position, so each index must match the order of the Add
            ' calls. The text is converted to Int when the command executes, and text that is not
            ' a number throws into the Catch.
            com.Parameters(0).Value = TxtID.Text

            com.Parameters.Add("@InvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
            com.Parameters(1).Value = TxtInvoiceNo.Text

            com.Parameters.Add("@CashierID", SqlDbType.Int).Direction = ParameterDirection.Input
            com.Parameters(2).Value = 0

            com.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            com.Parameters(3).Value = BranchID

            com.Parameters.Add("@PrCuID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' With no customer chosen, 0 is stored as the customer id, but the typed text still
            ' goes to @CustomerName at index 21.
            If CmbNameCustomers.Text = "" Or CmbNameCustomers.SelectedValue Is Nothing Then
                com.Parameters(4).Value = 0
            Else
                com.Parameters(4).Value = CmbNameCustomers.SelectedValue
            End If

            com.Parameters.Add("@UserID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' A new invoice records the logged-in user. On an edit, the string flag ChangeUserNo
            ' equal to "True" keeps UserOldNo instead, so the original user survives the delete
            ' and re-insert.
            If X = False Then
                com.Parameters(5).Value = UserLoginID
            Else
                If ChangeUserNo = "True" Then
                    com.Parameters(5).Value = UserOldNo
                Else
                    com.Parameters(5).Value = UserLoginID
                End If
            End If

            com.Parameters.Add("@FinancialID", SqlDbType.Int).Direction = ParameterDirection.Input
            com.Parameters(6).Value = FinancialID

            com.Parameters.Add("@DueDate", SqlDbType.NVarChar, 20).Direction = ParameterDirection.Input
            com.Parameters(7).Value = ""
            com.Parameters.Add("@ProvInvNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            com.Parameters(8).Value = ""
            com.Parameters.Add("@ProvInvDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            com.Parameters(9).Value = ""

            com.Parameters.Add("@DateGr", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            com.Parameters(10).Value = DTInvoice.Text
            com.Parameters.Add("@DateHi", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            ' @DateHi is derived from the same DTInvoice text as @DateGr. With CalnderID 0 the
            ' value comes from ConvertDateCalendarH, and with any other value from
            ' ConvertDateCalendarG.
            If CalnderID = 0 Then
                com.Parameters(11).Value = Clsmain.ConvertDateCalendarH(DTInvoice.Text)
            Else
                com.Parameters(11).Value = Clsmain.ConvertDateCalendarG(DTInvoice.Text)
            End If

            com.Parameters.Add("@TotalInv", SqlDbType.Money).Direction = ParameterDirection.Input
            com.Parameters(12).Value = Clsmain.GetDisNo(TxtTotals.Text)
            com.Parameters.Add("@DiscountInv", SqlDbType.Money).Direction = ParameterDirection.Input
            com.Parameters(13).Value = Clsmain.GetDisNo(TxtDiscountAmount.Text)
            com.Parameters.Add("@NetInv", SqlDbType.Money).Direction = ParameterDirection.Input
            com.Parameters(14).Value = Clsmain.GetDisNo(TxtNet.Text)
            com.Parameters.Add("@Note", SqlDbType.NText).Direction = ParameterDirection.Input
            com.Parameters(15).Value = TxtNote.Text

            com.Parameters.Add("@Done", SqlDbType.Bit).Direction = ParameterDirection.Input
            com.Parameters(16).Value = False
            com.Parameters.Add("@UpdatePrice", SqlDbType.Int).Direction = ParameterDirection.Input
            com.Parameters(17).Value = 0
            com.Parameters.Add("@PayType", SqlDbType.Int).Direction = ParameterDirection.Input
            ' The stored pay type is the list position, not a value from the item. Reordering the
            ' CmbTypeInvoice items changes what is saved, and -1 is saved when nothing is
            ' selected. @PriceID at index 22 works the same way.
            com.Parameters(18).Value = CmbTypeInvoice.SelectedIndex

            com.Parameters.Add("@OrderPurchase", SqlDbType.Int).Direction = ParameterDirection.Input
            com.Parameters(19).Value = 0

            com.Parameters.Add("@FrmValue", SqlDbType.Int).Direction = ParameterDirection.Input
            ' This value must stay equal to the FrmValue filters used by MaxRecord8 above and
            ' FILLCOMBOBOXUSER8 after the commit. Otherwise the new invoice would not appear in
            ' its own number sequence or list.
            com.Parameters(20).Value = 20

            com.Parameters.Add("@CustomerName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            com.Parameters(21).Value = CmbNameCustomers.Text

            com.Parameters.Add("@PriceID", SqlDbType.Int).Direction = ParameterDirection.Input
            com.Parameters(22).Value = CmbPrice.SelectedIndex

            com.Parameters.Add("@QutationID", SqlDbType.Int).Direction = ParameterDirection.Input
            com.Parameters(23).Value = 0

            com.Parameters.Add("@ReturnInvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' Val reads the leading digits and ignores the rest. For example, "12abc" gives 12,
            ' and an empty box gives 0.
            com.Parameters(24).Value = Val(TxtInvoiceSalesNo.Text)

            com.Parameters.Add("@DateEnd", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            com.Parameters(25).Value = ""
            com.Parameters.Add("@SalesManCode", SqlDbType.Int).Direction = ParameterDirection.Input
            com.Parameters(26).Value = CmbNameSalesman.SelectedValue

            com.Parameters.Add("@Bookmark", SqlDbType.Int).Direction = ParameterDirection.Input
            com.Parameters(27).Value = False
            com.Parameters.Add("@PofitInvoice", SqlDbType.Money).Direction = ParameterDirection.Input
            com.Parameters(28).Value = 0
            com.Parameters.Add("@BonusPercent", SqlDbType.Money).Direction = ParameterDirection.Input
            com.Parameters(29).Value = 0
            com.Parameters.Add("@CopyNo", SqlDbType.Int).Direction = ParameterDirection.Input
            com.Parameters(30).Value = 0
            com.Parameters.Add("@TimeIN", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            com.Parameters(31).Value = TxtTime.Text
            com.Parameters.Add("@CostCenterID", SqlDbType.Int).Direction = ParameterDirection.Input
            com.Parameters(32).Value = 0
            com.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            com.Parameters(33).Value = 0
            com.Parameters.Add("@CarID", SqlDbType.Int).Direction = ParameterDirection.Input
            com.Parameters(34).Value = CmbCarName.SelectedValue
            com.Parameters.Add("@EmployeeID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            com.Parameters(35).Value = 0
            com.Parameters.Add("@PostionID", SqlDbType.Int).Direction = ParameterDirection.Input
            com.Parameters(36).Value = 0
            com.Parameters.Add("@DeliveryID ", SqlDbType.Int).Direction = ParameterDirection.Input
            com.Parameters(37).Value = 0
            com.Parameters.Add("@PointActive", SqlDbType.Int).Direction = ParameterDirection.Input
            com.Parameters(38).Value = 0
            com.Parameters.Add("@OrderPosNo", SqlDbType.Int).Direction = ParameterDirection.Input
            com.Parameters(39).Value = 0
            com.Parameters.Add("@TablePosNo", SqlDbType.Int).Direction = ParameterDirection.Input
            com.Parameters(40).Value = 0
            com.Parameters.Add("@TypeOrderPos", SqlDbType.Int).Direction = ParameterDirection.Input
            com.Parameters(41).Value = 0
            com.Parameters.Add("@TypeReturn", SqlDbType.Int).Direction = ParameterDirection.Input
            com.Parameters(42).Value = 0
            com.Parameters.Add("@DateDelivery", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            com.Parameters(43).Value = ""
            com.Parameters.Add("@TimeDelivery", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            com.Parameters(44).Value = ""
            com.Parameters.Add("@BookingID", SqlDbType.Int).Direction = ParameterDirection.Input
            com.Parameters(45).Value = 0

            com.Parameters.Add("@TaxAmount", SqlDbType.Money).Direction = ParameterDirection.Input
            com.Parameters(46).Value = Clsmain.GetDisNo(TxtTaxTotal.Text)
            com.Parameters.Add("@PerTaxAmount", SqlDbType.Float).Direction = ParameterDirection.Input
            com.Parameters(47).Value = 0
            com.Parameters.Add("@PCTaxNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            com.Parameters(48).Value = ""
            com.Parameters.Add("@CustPoint", SqlDbType.Money).Direction = ParameterDirection.Input
            com.Parameters(49).Value = 0
            com.Parameters.Add("@PreparationID", SqlDbType.Int).Direction = ParameterDirection.Input
            com.Parameters(50).Value = 0
            com.Parameters.Add("@WaybillNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            com.Parameters(51).Value = ""
            com.Parameters.Add("@QrCode", SqlDbType.Image).Direction = ParameterDirection.Input
            com.Parameters(52).Value = DBNull.Value
            ' ExecuteNonQuery returns the rows affected, or -1 when the procedure suppresses row
            ' counts. So i <= 0 below covers both "nothing inserted" and "count not reported".
            i = com.ExecuteNonQuery()
            If i <= 0 Then
                If X = False Then
                    ' This branch applies only to a new record with a read-only invoice number. It
                    ' jumps back to Er, takes a fresh code and number, and runs the header insert
                    ' again. The retry also passes through Parameters.Clear, so the header
                    ' parameters are rebuilt rather than added twice. If the number can be edited,
                    ' the save is rolled back and the method leaves without inserting details or
                    ' payment.
                    If TxtInvoiceNo.ReadOnly = True Then GoTo Er
                    ' This rollback also undoes nothing else yet, because for a new record no
                    ' delete ran and no details or payment have been written.
                    mytransaction.Rollback()
                    com.Dispose()
                    Sqlcon.Close()
                    Exit Sub
                End If

            End If

            ' The detail parameters are added once, and only their values change per row, so the
            ' 29 indexes 0 to 28 in the loop must follow this Add order.
            com.Parameters.Clear()
            com.CommandText = "Insert_AllInvoicesDetails"
            com.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
            com.Parameters.Add("@ItemID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            com.Parameters.Add("@UnitID", SqlDbType.Int).Direction = ParameterDirection.Input
            com.Parameters.Add("@WarehouseID", SqlDbType.Int).Direction = ParameterDirection.Input
            com.Parameters.Add("@Quantity", SqlDbType.Float).Direction = ParameterDirection.Input
            com.Parameters.Add("@QuantityBouns", SqlDbType.Float).Direction = ParameterDirection.Input
            com.Parameters.Add("@QuantityFull", SqlDbType.Float).Direction = ParameterDirection.Input
            com.Parameters.Add("@Price", SqlDbType.Money).Direction = ParameterDirection.Input
            com.Parameters.Add("@TotalDetails", SqlDbType.Money).Direction = ParameterDirection.Input
            com.Parameters.Add("@DiscountDetails", SqlDbType.Money).Direction = ParameterDirection.Input
            com.Parameters.Add("@NetDetails", SqlDbType.Money).Direction = ParameterDirection.Input
            com.Parameters.Add("@CostPrice", SqlDbType.Money).Direction = ParameterDirection.Input
            com.Parameters.Add("@OtherPrice", SqlDbType.Money).Direction = ParameterDirection.Input
            com.Parameters.Add("@OfferItem", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            com.Parameters.Add("@ProductItem", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            com.Parameters.Add("@SerialNo", SqlDbType.NText).Direction = ParameterDirection.Input
            com.Parameters.Add("@NotesItem", SqlDbType.NText).Direction = ParameterDirection.Input
            com.Parameters.Add("@TaxDetails", SqlDbType.Money).Direction = ParameterDirection.Input
            com.Parameters.Add("@TaxPerItem", SqlDbType.Float).Direction = ParameterDirection.Input
            com.Parameters.Add("@ItemSpID ", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            com.Parameters.Add("@UnitSpID", SqlDbType.Int).Direction = ParameterDirection.Input
            com.Parameters.Add("@QuantitySpFull", SqlDbType.Float).Direction = ParameterDirection.Input
            com.Parameters.Add("@EmployeeID ", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            com.Parameters.Add("@ComisEmp", SqlDbType.Float).Direction = ParameterDirection.Input
            com.Parameters.Add("@BatchNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            com.Parameters.Add("@SpecialNo", SqlDbType.Int).Direction = ParameterDirection.Input
            com.Parameters.Add("@SpeciaQty", SqlDbType.Float).Direction = ParameterDirection.Input
            com.Parameters.Add("@SpeciaPrice", SqlDbType.Money).Direction = ParameterDirection.Input
            com.Parameters.Add("@SpeciaState", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            ' Each grid row becomes one detail insert. The grid's placeholder new row is skipped,
            ' so a grid holding only that row writes a header with no details. The value of i
            ' after the loop is overwritten by the payment insert and not checked.
            For Each rw As DataGridViewRow In DGVINVOICE.Rows

                If Not rw.IsNewRow Then

                    com.Parameters(0).Value = TxtID.Text
                    ' ToString on a cell whose Value is Nothing throws. That happens in the Catch,
                    ' which rolls back the header and any detail rows already written.
                    com.Parameters(1).Value = rw.Cells("ItemID").Value.ToString
                    com.Parameters(2).Value = rw.Cells("UnitID").Value.ToString
                    com.Parameters(3).Value = rw.Cells("WarehouseID").Value.ToString
                    com.Parameters(4).Value = Val(rw.Cells("Quantity").Value)
                    com.Parameters(5).Value = Val(rw.Cells("QuantityBouns").Value)
                    com.Parameters(6).Value = Val(rw.Cells("QuantityFull").Value)
                    com.Parameters(7).Value = Val(rw.Cells("Price").Value.ToString)
                    com.Parameters(8).Value = Val(rw.Cells("TotalDetails").Value.ToString)
                    com.Parameters(9).Value = Val(rw.Cells("DiscountDetails").Value.ToString)
                    com.Parameters(10).Value = Val(rw.Cells("NetDetails").Value.ToString)
                    com.Parameters(11).Value = Val(rw.Cells("CostPrice").Value.ToString)
                    com.Parameters(12).Value = Val(rw.Cells("OtherPrice").Value.ToString)
                    com.Parameters(13).Value = rw.Cells("OfferItem").Value.ToString
                    com.Parameters(14).Value = rw.Cells("ProductItem").Value.ToString
                    com.Parameters(15).Value = rw.Cells("SerialNo").Value.ToString
                    com.Parameters(16).Value = rw.Cells("NotesItem").Value.ToString
                    com.Parameters(17).Value = Val(rw.Cells("TaxDetails").Value.ToString)
                    com.Parameters(18).Value = Val(rw.Cells("TaxPerItem").Value.ToString)
                    com.Parameters(19).Value = ""
                    com.Parameters(20).Value = 0
                    com.Parameters(21).Value = 0
                    com.Parameters(22).Value = rw.Cells("EmployeeID").Value.ToString
                    com.Parameters(23).Value = 0
                    com.Parameters(24).Value = rw.Cells("BatchNo").Value.ToString
                    com.Parameters(25).Value = 0
                    com.Parameters(26).Value = 0
                    com.Parameters(27).Value = 0
                    com.Parameters(28).Value = ""

                    ' All rows run on the same command and transaction, so a failure on, say, the
                    ' third row also undoes the first two.
                    i = com.ExecuteNonQuery()

                End If
            Next
            '------------حركات خزينة ومقبوضات------------
            com.Parameters.Clear()
            ' One payment row is written per invoice. Only branch, financial year, code, number
            ' and TxtNameSale carry form data; every amount is sent as 0.
            com.CommandText = "Insert_AllInvoicesPayment"
            com.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            com.Parameters.Add("@FinancialID", SqlDbType.Int).Direction = ParameterDirection.Input
            com.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
            com.Parameters.Add("@InvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
            com.Parameters.Add("@NameSales", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            com.Parameters.Add("@MobileSales", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            com.Parameters.Add("@MobileCustomer", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            com.Parameters.Add("@AccCashID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            com.Parameters.Add("@AccCheckID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            com.Parameters.Add("@PaymentInv", SqlDbType.Money).Direction = ParameterDirection.Input
            com.Parameters.Add("@RemainInv", SqlDbType.Money).Direction = ParameterDirection.Input
            '-----------
            com.Parameters.Add("@AmountCash", SqlDbType.Money).Direction = ParameterDirection.Input
            com.Parameters.Add("@AmountVBank", SqlDbType.Money).Direction = ParameterDirection.Input
            com.Parameters.Add("@FrmValue", SqlDbType.Int).Direction = ParameterDirection.Input
            com.Parameters.Add("@CheckNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            com.Parameters.Add("@CheckDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            com.Parameters.Add("@AddressSales", SqlDbType.NVarChar, 200).Direction = ParameterDirection.Input
            com.Parameters.Add("@AddressCustomer", SqlDbType.NVarChar, 200).Direction = ParameterDirection.Input
            com.Parameters.Add("@CardNoCustomer", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            com.Parameters.Add("@PaymentAmount", SqlDbType.Money).Direction = ParameterDirection.Input
            com.Parameters.Add("@RemainAmount", SqlDbType.Money).Direction = ParameterDirection.Input
            com.Parameters.Add("@ChangeAmount", SqlDbType.Money).Direction = ParameterDirection.Input
            com.Parameters.Add("@AccChangeID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            com.Parameters.Add("@PointAmount", SqlDbType.Money).Direction = ParameterDirection.Input
            com.Parameters.Add("@ComissCard", SqlDbType.Float).Direction = ParameterDirection.Input

            com.Parameters.Add("@AmountCashNote", SqlDbType.NVarChar, 255).Direction = ParameterDirection.Input
            com.Parameters.Add("@AmountVBankNote", SqlDbType.NVarChar, 255).Direction = ParameterDirection.Input
            com.Parameters.Add("@ChangeAmountNote", SqlDbType.NVarChar, 255).Direction = ParameterDirection.Input
            com.Parameters.Add("@AmountPointNote", SqlDbType.NVarChar, 255).Direction = ParameterDirection.Input
            com.Parameters.Add("@RetunChangeID", SqlDbType.Int).Direction = ParameterDirection.Input
            com.Parameters.Add("@RoundAmount", SqlDbType.Float).Direction = ParameterDirection.Input
            com.Parameters.Add("@BankCardTypeID", SqlDbType.Int).Direction = ParameterDirection.Input
            com.Parameters.Add("@BookingAmount", SqlDbType.Money).Direction = ParameterDirection.Input
            com.Parameters.Add("@BookNoID", SqlDbType.Int).Direction = ParameterDirection.Input
            com.Parameters.Add("@NetInvFc", SqlDbType.Float).Direction = ParameterDirection.Input
            com.Parameters.Add("@Transfer", SqlDbType.Float).Direction = ParameterDirection.Input
            com.Parameters.Add("@CurrencyID", SqlDbType.Int).Direction = ParameterDirection.Input

            ' These 37 values are set by position in the Add order above (0 to 36), so adding or
            ' moving a parameter means renumbering every later index.
            com.Parameters(0).Value = BranchID
            com.Parameters(1).Value = FinancialID
            com.Parameters(2).Value = TxtID.Text
            com.Parameters(3).Value = TxtInvoiceNo.Text
            com.Parameters(4).Value = TxtNameSale.Text
            com.Parameters(5).Value = ""
            com.Parameters(6).Value = ""
            com.Parameters(7).Value = 0
            com.Parameters(8).Value = 0
            com.Parameters(9).Value = 0
            com.Parameters(10).Value = 0
            com.Parameters(11).Value = 0
            com.Parameters(12).Value = 0

            ' Index 13 is @FrmValue, so the payment row carries 3, while the header row carries
            ' 20.
            com.Parameters(13).Value = 3
            com.Parameters(14).Value = ""
            com.Parameters(15).Value = ""
            com.Parameters(16).Value = ""
            com.Parameters(17).Value = ""
            com.Parameters(18).Value = ""
            com.Parameters(19).Value = 0
            com.Parameters(20).Value = 0
            com.Parameters(21).Value = 0
            com.Parameters(22).Value = 0
            com.Parameters(23).Value = 0
            com.Parameters(24).Value = 0
            com.Parameters(25).Value = ""
            com.Parameters(26).Value = ""
            com.Parameters(27).Value = ""
            com.Parameters(28).Value = ""
            com.Parameters(29).Value = 0
            com.Parameters(30).Value = 0
            com.Parameters(31).Value = 0
            com.Parameters(32).Value = 0
            com.Parameters(33).Value = 0
            com.Parameters(34).Value = 0
            com.Parameters(35).Value = 0
            ' Index 36 is @CurrencyID, sent as database NULL rather than 0.
            com.Parameters(36).Value = DBNull.Value
            i = com.ExecuteNonQuery()
            ' The commit happens whatever the payment insert returned. The i check below only
            ' decides whether the form refreshes and logs.
            mytransaction.Commit()
            If i > 0 Then
                BtnNew.Focus()
                TxtInvoiceNo.ReadOnly = True
                BTNENABLEDTRUE()
                ' A new invoice is logged as an addition with code 60 and 0. The list is refilled
                ' with the same "20" filter, and the form moves to the last record.
                If X = False Then
                    Clsmain.SaveAllTransfer("إضافة أمر فسح فاتوره مبيعات", 60, 0, TxtInvoiceNo.Text, BranchID)
                    Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", "20", LisNo, TxtInvoiceNo.Text, PermissionString)
                    BTNLASTRECORD()
                    Beep()
                Else
                    ' An edit is logged with before and after values: AmountBefer, RecordBefer and
                    ' DateBefer as BTNEDITRECORD captured them, against the current net, row count
                    ' and date. For example, a net of 500 with 4 grid rows, edited to 450 with 5
                    ' rows, logs both pairs.
                    Clsmain.SaveAllTransferDoc("تعديل أمر فسح فاتورة مبيعات", 60, 1, TxtInvoiceNo.Text, BranchID, Clsmain.GetDisNo(AmountBefer), Clsmain.GetDisNo(TxtNet.Text), RecordBefer, DGVINVOICE.Rows.Count, DateBefer, DTInvoice.Text)
                    ' Pointing LisNo at the edited number before ListNoShow keeps the reloaded
                    ' display on the same invoice.
                    LisNo.Text = TxtInvoiceNo.Text
                    ListNoShow()
                End If
                BtnNew.Focus()
            End If

        Catch ex As Exception
            ' Any exception in the three inserts undoes all of them, and the error text is shown
            ' to the user.
            If mytransaction.Connection IsNot Nothing Then mytransaction.Rollback()
            ' An exception raised after Commit, for example by the refresh or logging calls, still
            ' reaches this Catch. The transaction's Connection is then Nothing, so the guard above
            ' skips the rollback, the saved data stays, and only the message is shown.
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
        ' The command and connection are released both after success and after a caught error. The
        ' early Exit Sub on a failed insert does its own cleanup before leaving.
        com.Dispose()

        Sqlcon.Close()
    End Sub

    '------------------------------------------------
    Public Sub ListNoShow()
        ' The displayed invoices are reloaded before the count is recomputed, so RecordCount sees
        ' the refreshed data.
        LoadDispayInvoices()
        RecordCount()
    End Sub
    ''' <summary>
    ''' BTNEDITRECORD prepares the form so that the next SaveRecord deletes and re-inserts the
    ''' current invoice. It has to run before that save, because SaveRecord's edit log reads the
    ''' values saved here.
    ''' </summary>
    Private Sub BTNEDITRECORD()
        ' An empty invoice number means no invoice is loaded, so there is nothing to edit.
        If TxtInvoiceNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditDocN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If
        ' Users without permission 581 can still edit by passing the PIN dialog. A result of P = 0
        ' from the dialog cancels, and X and the saved values are left unchanged.
        If ClsPer.HasPermission(PermissionString, 581) = False Then
            Dim FrmPassword As New Classes.FrmConfimPasswordPIN
            FrmPassword.ShowDialog()
            If FrmPassword.P = 0 Then Exit Sub
        End If

        CmbItemNo.Text = ""
        CmbItemName.Text = ""
        ' With X True, SaveRecord takes the delete branch and keeps the existing code and number
        ' instead of fetching new ones.
        X = True
        BtnEnableFalse()
        ' These three values are snapshots from before any change, and SaveRecord passes them to
        ' the edit log. RecordBefer counts grid rows the same way the log's after count does,
        ' including the placeholder new row, if the grid shows one.
        DateBefer = DTInvoice.Text
        AmountBefer = TxtNet.Text
        RecordBefer = DGVINVOICE.Rows.Count
    End Sub
End Class
