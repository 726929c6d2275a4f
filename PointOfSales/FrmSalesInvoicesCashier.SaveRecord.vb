' Saves a cashier sales invoice as one database transaction with three inserts: a header row
' through Insert_AllInvoices, one Insert_AllInvoicesDetails call per filled row of DGVINVOICE, and
' one Insert_AllInvoicesPayment row. For a cash invoice with ShowPa "True", the payment dialog
' runs first, and abandoning it stops the save before anything is written. Invoice numbers are
' fetched before the connection opens, and if the header insert reports no rows the transaction is
' undone and the numbers are fetched again. Each command assigns parameter values by position, so
' the order of the Parameters.Add calls must match the value indexes. After the commit the form
' logs the save, posts the document when enabled, can print, and resets for a new entry.
Imports System.Data.SqlClient
Imports Accounting

Partial Public Class FrmSalesInvoicesCashier
    Inherits System.Windows.Forms.Form

#Region "Save Invoices"
    ''' <summary>
    ''' Takes no arguments and returns nothing; it reads the form's controls and shared fields.
    ''' Success shows only through the post-commit steps, and failure through the message box in the
    ''' Catch.
    ''' </summary>
    Sub SaveRecord()
        ' Only index 0 (cash, per the inline comments below) with ShowPa equal to the text "True"
        ' opens the payment dialog. Other invoice types and the "False" setting go straight to
        ' numbering.
        If CmbTypeInvoice.SelectedIndex = 0 Then
            If ShowPa = "True" Then
                BookNo = ""
                ' The dialog receives the net total, the selected fund, an empty invoice number
                ' and book id "0". ShowDialog blocks until the cashier closes it.
                Dim frm As New FrmPaymentInvoice
                frm.NetInvP = Clsmain.GetDisNo(TxtNet.Text)
                frm.AccFIDP = CmbFund.SelectedValue
                frm.InvoiceNoP = ""
                frm.BookIDP = "0"
                frm.ShowDialog()
                ' Undo = "1" after the dialog means the payment step was abandoned. It is cleared
                ' so the next save is not cancelled too, and nothing has been written because the
                ' transaction starts later.
                If Undo = "1" Then
                    Undo = ""
                    Exit Sub
                End If
            End If
        End If
' Retry target. After a rollback the header insert jumps back here, so both numbers are fetched
' again and a new connection, command and transaction are built.
SaveNew:
        ' Both numbers are read outside the transaction, before the connection opens. They are
        ' kept in the text boxes so the inserts and the post-save steps all use the same values.
        TxtID.Text = Clsmain.MaxRecord2("AllInvoices", "InvoiceCode")
        ' The visible invoice number is scoped by FrmValue 9, BranchID and FinancialID. This
        ' matches the FrmValue 9 sent with the header, so each branch and financial period has its
        ' own sequence for this form.
        TxtInvoiceNo.Text = Clsmain.MaxRecord8("AllInvoices", "InvoiceID", "FrmValue", 9, "BranchID", BranchID, "FinancialID", FinancialID)

        ' Holds the affected-row count of the latest ExecuteNonQuery. Only the header's and the
        ' payment's counts are acted on.
        Dim Bulk As Integer
        Dim ser As SqlConnection
        ser = New SqlConnection
        ser.ConnectionString = SqlConstring
        ' A freshly created connection is always closed, so this always opens it. The transaction
        ' below needs an open connection.
        If ser.State = ConnectionState.Closed Then ser.Open()
        Dim Com As New SqlCommand
        Com.Connection = ser
        Dim ST As SqlTransaction
        ST = ser.BeginTransaction
        ' All three inserts run on Com, so they share ST and are committed or rolled back
        ' together.
        Com.Transaction = ST
        Com.CommandType = CommandType.StoredProcedure
        Dim NewRow As DataGridViewRow
        Try
            ''==============================================
            Com.Parameters.Clear()
            ' Each value is set by index right after its Add, so index n is the n-th parameter
            ' added. The QR line reads parameters 10, 14, 31 and 46 back by these indexes.
            Com.CommandText = "Insert_AllInvoices"

            Com.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
            ' TxtID text is assigned to an Int parameter. Text that is not a whole number fails at
            ' execute time, and the Catch then rolls back.
            Com.Parameters(0).Value = TxtID.Text

            Com.Parameters.Add("@InvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
            Com.Parameters(1).Value = TxtInvoiceNo.Text

            Com.Parameters.Add("@CashierID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' CashierID carries the fund only for cash invoices; every other type sends 0.
            If CmbTypeInvoice.SelectedIndex = 0 Then ' Sales Cash
                Com.Parameters(2).Value = CmbFund.SelectedValue
            Else
                Com.Parameters(2).Value = 0
            End If

            Com.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            Com.Parameters(3).Value = BranchID

            Com.Parameters.Add("@PrCuID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' A customer value of "0" is sent as numeric 0; any other value is passed as selected.
            If CmbNameCustomers.SelectedValue = "0" Then
                Com.Parameters(4).Value = 0
            Else
                Com.Parameters(4).Value = CmbNameCustomers.SelectedValue
            End If

            Com.Parameters.Add("@UserID", SqlDbType.Int).Direction = ParameterDirection.Input
            Com.Parameters(5).Value = UserLoginID

            Com.Parameters.Add("@FinancialID", SqlDbType.Int).Direction = ParameterDirection.Input
            Com.Parameters(6).Value = FinancialID

            Com.Parameters.Add("@DueDate", SqlDbType.NVarChar, 20).Direction = ParameterDirection.Input
            ' Cash invoices send an empty due date; other types reuse the invoice date text.
            If CmbTypeInvoice.SelectedIndex = 0 Then ' Sales Cash
                Com.Parameters(7).Value = ""
            Else
                Com.Parameters(7).Value = DTInvoice.Text
            End If

            Com.Parameters.Add("@ProvInvNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Com.Parameters(8).Value = 0

            Com.Parameters.Add("@ProvInvDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Com.Parameters(9).Value = ""

            Com.Parameters.Add("@DateGr", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Com.Parameters(10).Value = DTInvoice.Text

            Com.Parameters.Add("@DateHi", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            ' DateHi holds the invoice date passed through one of two converters: CalnderID 0
            ' selects ConvertDateCalendarH, and any other value selects ConvertDateCalendarG.
            ' DateGr above keeps the text as shown.
            If CalnderID = 0 Then
                Com.Parameters(11).Value = Clsmain.ConvertDateCalendarH(DTInvoice.Text)
            Else
                Com.Parameters(11).Value = Clsmain.ConvertDateCalendarG(DTInvoice.Text)
            End If

            Com.Parameters.Add("@TotalInv", SqlDbType.Money).Direction = ParameterDirection.Input
            ' Money fields go through GetDisNo, the same helper that produced the net passed to
            ' the payment dialog, so the header and the dialog work from the same net value.
            Com.Parameters(12).Value = Clsmain.GetDisNo(TxtTotals.Text)

            Com.Parameters.Add("@DiscountInv", SqlDbType.Money).Direction = ParameterDirection.Input
            Com.Parameters(13).Value = Clsmain.GetDisNo(TxtDiscountAmount.Text)

            Com.Parameters.Add("@NetInv", SqlDbType.Money).Direction = ParameterDirection.Input
            Com.Parameters(14).Value = Clsmain.GetDisNo(TxtNet.Text)

            Com.Parameters.Add("@Note", SqlDbType.NText).Direction = ParameterDirection.Input
            Com.Parameters(15).Value = TxtCardNo.Text

            Com.Parameters.Add("@Done", SqlDbType.Bit).Direction = ParameterDirection.Input
            Com.Parameters(16).Value = False

            Com.Parameters.Add("@UpdatePrice", SqlDbType.Int).Direction = ParameterDirection.Input
            ' UpdatePrice is 3 only for a cash invoice that went through the payment dialog; every
            ' other case sends 0.
            If CmbTypeInvoice.SelectedIndex = 0 Then ' Sales Cash
                If ShowPa = "True" Then
                    Com.Parameters(17).Value = 3
                Else
                    Com.Parameters(17).Value = 0
                End If
            Else
                Com.Parameters(17).Value = 0
            End If

            Com.Parameters.Add("@PayType", SqlDbType.Int).Direction = ParameterDirection.Input
            ' PayType stores the raw combo index, so reordering the items of CmbTypeInvoice
            ' changes what is stored.
            Com.Parameters(18).Value = CmbTypeInvoice.SelectedIndex

            Com.Parameters.Add("@OrderPurchase", SqlDbType.Int).Direction = ParameterDirection.Input
            Com.Parameters(19).Value = 0

            Com.Parameters.Add("@FrmValue", SqlDbType.Int).Direction = ParameterDirection.Input
            ' This is the same FrmValue 9 used to number TxtInvoiceNo. The two must stay equal for
            ' the numbering to follow the saved rows.
            Com.Parameters(20).Value = 9

            Com.Parameters.Add("@CustomerName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            Com.Parameters(21).Value = TxtCustomerName.Text

            Com.Parameters.Add("@PriceID", SqlDbType.Int).Direction = ParameterDirection.Input
            Com.Parameters(22).Value = CmbPrice.SelectedIndex

            Com.Parameters.Add("@QutationID", SqlDbType.Int).Direction = ParameterDirection.Input
            Com.Parameters(23).Value = 0

            Com.Parameters.Add("@ReturnInvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
            Com.Parameters(24).Value = 0


            Com.Parameters.Add("@DateEnd", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Com.Parameters(25).Value = ""

            Com.Parameters.Add("@SalesManCode", SqlDbType.Int).Direction = ParameterDirection.Input
            Com.Parameters(26).Value = CmbNameSalesman.SelectedValue

            Com.Parameters.Add("@Bookmark", SqlDbType.Bit).Direction = ParameterDirection.Input
            Com.Parameters(27).Value = "False"

            Com.Parameters.Add("@PofitInvoice", SqlDbType.Money).Direction = ParameterDirection.Input
            Com.Parameters(28).Value = 0

            Com.Parameters.Add("@BonusPercent", SqlDbType.Money).Direction = ParameterDirection.Input
            Com.Parameters(29).Value = 0

            Com.Parameters.Add("@CopyNo", SqlDbType.Int).Direction = ParameterDirection.Input
            Com.Parameters(30).Value = 0

            Com.Parameters.Add("@TimeIN", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Com.Parameters(31).Value = TxtTime.Text

            Com.Parameters.Add("@CostCenterID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' Val turns an empty or non-numeric CostCenterPosID into 0 instead of throwing.
            Com.Parameters(32).Value = Val(CostCenterPosID)

            Com.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Com.Parameters(33).Value = 0

            Com.Parameters.Add("@CarID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' An empty DeriveNo is sent as 0; otherwise its value is passed through.
            If DeriveNo.ToString = "" Then
                Com.Parameters(34).Value = 0
            Else
                Com.Parameters(34).Value = DeriveNo
            End If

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
            Com.Parameters(42).Value = 0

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
            Com.Parameters(48).Value = TaxNoCu

            Com.Parameters.Add("@CustPoint", SqlDbType.Money).Direction = ParameterDirection.Input
            Com.Parameters(49).Value = GetPointCustomer("Di")

            Com.Parameters.Add("@PreparationID", SqlDbType.Int).Direction = ParameterDirection.Input
            Com.Parameters(50).Value = 0

            Com.Parameters.Add("@WaybillNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Com.Parameters(51).Value = WaybillNo

            Com.Parameters.Add("@QrCode", SqlDbType.Image).Direction = ParameterDirection.Input
            ' The QR payload is built from ObInformation(2) and (3), the date of parameter 10
            ' formatted yyyy-MM-dd, the time of parameter 31 formatted HH:mm:ss, the net (14) and
            ' the tax (46). Date or time text that Convert.ToDateTime cannot parse throws here,
            ' before any row is written, and the Catch rolls back.
            Com.Parameters(52).Value = ClsTlv.toQrCode(ObInformation(2), ObInformation(3), Format(Convert.ToDateTime(Com.Parameters(10).Value), "yyyy-MM-dd") & " " & Format(Convert.ToDateTime(Com.Parameters(31).Value), "HH:mm:ss"), Com.Parameters(14).Value, Com.Parameters(46).Value)

            ''_________________________________________________________________________________________________________
            Bulk = Com.ExecuteNonQuery
            ' A header result of 0 or less discards the transaction, disposes the command, closes
            ' the connection and restarts at SaveNew with newly fetched numbers. The detail and
            ' payment inserts are not attempted on that pass.
            If Bulk <= 0 Then ST.Rollback() : Com.Dispose() : ser.Close() : GoTo SaveNew

            ' Insert All Details  ---------------------------------
            Com.Parameters.Clear()
            ' The 29 parameters are declared once without values. Each grid row below overwrites
            ' all of them, indexes 0 to 28, before executing, so no value carries over from one
            ' row to the next.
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
            ' ---------------------------
            For Each NewRow In DGVINVOICE.Rows
                ' The grid's placeholder row for new entries is skipped. Every other row becomes
                ' one detail record tied to the header through TxtID.
                If Not NewRow.IsNewRow Then
                    Com.Parameters(0).Value = TxtID.Text
                    ' Every cell is read through Value.ToString, so a cell whose Value is Nothing
                    ' throws a NullReferenceException and the Catch rolls back the whole invoice.
                    Com.Parameters(1).Value = NewRow.Cells("ItemID").Value.ToString
                    Com.Parameters(2).Value = NewRow.Cells("UnitID").Value.ToString
                    Com.Parameters(3).Value = NewRow.Cells("WarehouseID").Value.ToString
                    ' Numeric columns pass through Val, which stops at the first character that is
                    ' not part of a number: "" gives 0 and "12abc" gives 12.
                    Com.Parameters(4).Value = Val(NewRow.Cells("Quantity").Value.ToString)
                    Com.Parameters(5).Value = Val(NewRow.Cells("QuantityBouns").Value.ToString)
                    Com.Parameters(6).Value = Val(NewRow.Cells("QuantityFull").Value.ToString)
                    Com.Parameters(7).Value = Val(NewRow.Cells("Price").Value.ToString)
                    Com.Parameters(8).Value = Val(NewRow.Cells("TotalDetails").Value.ToString)
                    Com.Parameters(9).Value = Val(NewRow.Cells("DiscountDetails").Value.ToString)
                    Com.Parameters(10).Value = Val(NewRow.Cells("NetDetails").Value.ToString)
                    Com.Parameters(11).Value = Val(NewRow.Cells("CostPrice").Value.ToString)
                    Com.Parameters(12).Value = Val(NewRow.Cells("OtherPrice").Value.ToString)
                    Com.Parameters(13).Value = NewRow.Cells("OfferItem").Value.ToString
                    Com.Parameters(14).Value = NewRow.Cells("ProductItem").Value.ToString
                    Com.Parameters(15).Value = NewRow.Cells("SerialNo").Value.ToString
                    Com.Parameters(16).Value = NewRow.Cells("NotesItem").Value.ToString
                    Com.Parameters(17).Value = Val(NewRow.Cells("TaxDetails").Value.ToString)
                    Com.Parameters(18).Value = Val(NewRow.Cells("TaxPerItem").Value.ToString)
                    Com.Parameters(19).Value = NewRow.Cells("ItemSpID").Value.ToString
                    ' UnitSpID, QuantitySpFull and ComisEmp (index 23) are always sent as 0; no
                    ' grid column is read for them.
                    Com.Parameters(20).Value = 0
                    Com.Parameters(21).Value = 0
                    Com.Parameters(22).Value = NewRow.Cells("EmployeeID").Value.ToString
                    Com.Parameters(23).Value = 0
                    Com.Parameters(24).Value = NewRow.Cells("BatchNo").Value.ToString
                    ' The special-price fields come from grid columns whose names differ from
                    ' their parameters: SNo, QuantityS, PriceS and SGroNo.
                    Com.Parameters(25).Value = Val(NewRow.Cells("SNo").Value.ToString)
                    Com.Parameters(26).Value = Val(NewRow.Cells("QuantityS").Value.ToString)
                    Com.Parameters(27).Value = Val(NewRow.Cells("PriceS").Value.ToString)
                    Com.Parameters(28).Value = NewRow.Cells("SGroNo").Value.ToString

                    ' Bulk is overwritten for each row and not checked, so a detail insert that
                    ' reports no rows does not stop the save.
                    Bulk = Com.ExecuteNonQuery
                End If
            Next
            ''==============================================
            Com.Parameters.Clear()
            ' Creates one payment row per invoice with 37 positional parameters, filled below from
            ' ObIn and the form.
            Com.CommandText = "Insert_AllInvoicesPayment"

            Com.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            Com.Parameters.Add("@FinancialID", SqlDbType.Int).Direction = ParameterDirection.Input
            Com.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
            Com.Parameters.Add("@InvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
            Com.Parameters.Add("@NameSales", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            Com.Parameters.Add("@MobileSales", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Com.Parameters.Add("@MobileCustomer", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Com.Parameters.Add("@AccCashID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Com.Parameters.Add("@AccCheckID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Com.Parameters.Add("@PaymentInv", SqlDbType.Money).Direction = ParameterDirection.Input
            Com.Parameters.Add("@RemainInv", SqlDbType.Money).Direction = ParameterDirection.Input
            Com.Parameters.Add("@AmountCash", SqlDbType.Money).Direction = ParameterDirection.Input
            Com.Parameters.Add("@AmountVBank", SqlDbType.Money).Direction = ParameterDirection.Input
            Com.Parameters.Add("@FrmValue", SqlDbType.Int).Direction = ParameterDirection.Input
            Com.Parameters.Add("@CheckNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Com.Parameters.Add("@CheckDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Com.Parameters.Add("@AddressSales", SqlDbType.NVarChar, 200).Direction = ParameterDirection.Input
            Com.Parameters.Add("@AddressCustomer", SqlDbType.NVarChar, 200).Direction = ParameterDirection.Input
            Com.Parameters.Add("@CardNoCustomer", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Com.Parameters.Add("@PaymentAmount", SqlDbType.Money).Direction = ParameterDirection.Input
            Com.Parameters.Add("@RemainAmount", SqlDbType.Money).Direction = ParameterDirection.Input
            Com.Parameters.Add("@ChangeAmount", SqlDbType.Money).Direction = ParameterDirection.Input
            Com.Parameters.Add("@AccChangeID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Com.Parameters.Add("@PointAmount", SqlDbType.Money).Direction = ParameterDirection.Input
            Com.Parameters.Add("@ComissCard", SqlDbType.Float).Direction = ParameterDirection.Input
            Com.Parameters.Add("@AmountCashNote", SqlDbType.NVarChar, 255).Direction = ParameterDirection.Input
            Com.Parameters.Add("@AmountVBankNote", SqlDbType.NVarChar, 255).Direction = ParameterDirection.Input
            Com.Parameters.Add("@ChangeAmountNote", SqlDbType.NVarChar, 255).Direction = ParameterDirection.Input
            Com.Parameters.Add("@AmountPointNote", SqlDbType.NVarChar, 255).Direction = ParameterDirection.Input
            Com.Parameters.Add("@RetunChangeID", SqlDbType.Int).Direction = ParameterDirection.Input
            Com.Parameters.Add("@RoundAmount", SqlDbType.Float).Direction = ParameterDirection.Input
            Com.Parameters.Add("@BankCardTypeID", SqlDbType.Int).Direction = ParameterDirection.Input
            Com.Parameters.Add("@BookingAmount", SqlDbType.Money).Direction = ParameterDirection.Input
            Com.Parameters.Add("@BookNoID", SqlDbType.Int).Direction = ParameterDirection.Input
            Com.Parameters.Add("@NetInvFc", SqlDbType.Float).Direction = ParameterDirection.Input
            Com.Parameters.Add("@Transfer", SqlDbType.Float).Direction = ParameterDirection.Input
            Com.Parameters.Add("@CurrencyID", SqlDbType.Int).Direction = ParameterDirection.Input
            ''------------------------------------------------------------
            If CmbTypeInvoice.SelectedIndex = 1 Or ShowPa = "False" Then
                ' For index 1 or when ShowPa is "False", ObIn entries 0 to 20 are zeroed. The
                ' account and amount fields read from ObIn then come out as 0, and no values left
                ' from an earlier invoice are reused.
                For x As Integer = 0 To 20
                    ObIn(x) = 0
                Next
            End If

            Com.Parameters(0).Value = BranchID
            Com.Parameters(1).Value = FinancialID
            Com.Parameters(2).Value = TxtID.Text
            Com.Parameters(3).Value = TxtInvoiceNo.Text
            Com.Parameters(4).Value = ""

            Com.Parameters(5).Value = ""
            Com.Parameters(6).Value = NewMobieCu
            ' The cash account is sent only when ObIn(0) is non-zero, and the check account only
            ' when ObIn(1) is positive; otherwise each is 0.
            If ObIn(0) <> 0 Then
                Com.Parameters(7).Value = ObIn(2)
            Else
                Com.Parameters(7).Value = 0
            End If
            If ObIn(1) > 0 Then
                Com.Parameters(8).Value = ObIn(3)
            Else
                Com.Parameters(8).Value = 0
            End If
            Com.Parameters(9).Value = Val(ObIn(4))
            Com.Parameters(10).Value = Val(ObIn(5))

            ' AmountCash here and RemainAmount at index 20 take ObIn values for cash invoices but
            ' the full net for any other type. Example: a credit invoice with net 500 sends
            ' AmountCash 500 and RemainAmount 500, while PaymentInv, RemainInv and both accounts
            ' are 0 because ObIn was zeroed.
            If CmbTypeInvoice.SelectedIndex = 0 Then
                Com.Parameters(11).Value = Val(ObIn(0))
            Else
                Com.Parameters(11).Value = Clsmain.GetDisNo(TxtNet.Text)
            End If

            Com.Parameters(12).Value = Val(ObIn(1))
            Com.Parameters(13).Value = 1
            Com.Parameters(14).Value = ""

            Com.Parameters(15).Value = ""
            Com.Parameters(16).Value = ""
            Com.Parameters(17).Value = NewAddreCu

            Com.Parameters(18).Value = TxtCardNo.Text
            Com.Parameters(19).Value = Val(ObIn(8))

            If CmbTypeInvoice.SelectedIndex = 0 Then
                Com.Parameters(20).Value = Val(ObIn(9))
            Else
                Com.Parameters(20).Value = Clsmain.GetDisNo(TxtNet.Text)
            End If

            Com.Parameters(21).Value = Val(ObIn(6))
            Com.Parameters(22).Value = Val(ObIn(7))
            Com.Parameters(23).Value = Val(ObIn(11))
            Com.Parameters(24).Value = Val(ObIn(10))
            ' Entries 12 to 18 are passed without Val, so whatever ObIn holds there goes straight
            ' into the note and id parameters.
            Com.Parameters(25).Value = ObIn(12)
            Com.Parameters(26).Value = ObIn(13)
            Com.Parameters(27).Value = ObIn(14)
            Com.Parameters(28).Value = ObIn(15)
            Com.Parameters(29).Value = ObIn(16)
            Com.Parameters(30).Value = ObIn(17)
            Com.Parameters(31).Value = ObIn(18)
            Com.Parameters(32).Value = Val(ObIn(19))
            Com.Parameters(33).Value = Val(ObIn(20))
            ' BookingAmount and BookNoID are fixed at 0, and CurrencyID is sent as DBNull, which
            ' is SQL NULL.
            Com.Parameters(34).Value = 0
            Com.Parameters(35).Value = 0
            Com.Parameters(36).Value = DBNull.Value
            ''------------------------------------------------------------
            Bulk = Com.ExecuteNonQuery

            ' Commit runs before Bulk is checked. A payment insert that reports no rows still
            ' leaves the header and details saved, and only the steps below are skipped.
            ST.Commit()
            ''----------------------------------------------
            If Bulk > 0 Then
                ''-----------------------------------
                Clsmain.SaveAllTransfer("إضافة فاتورة مبيعات", 16, 0, TxtInvoiceNo.Text, BranchID)
                ' Parameters(19) and (20) here are PaymentAmount and RemainAmount, because the
                ' parameter list was rebuilt for Insert_AllInvoicesPayment. Reordering those Add
                ' calls would change what this records.
                SaveShowInvoiceOldData("S", TxtInvoiceNo.Text, TxtNet.Text, Com.Parameters(19).Value, Com.Parameters(20).Value, TxtQtyTotal.Text)

                ' Posting runs only when GetPostDoc("9") returns True, using the internal
                ' InvoiceCode and the net. It runs after the commit, so it is outside the invoice
                ' transaction.
                If Clsmain.GetPostDoc("9") = True Then Clsmain.ValdationPostDoc(9, TxtID.Text, Clsmain.GetDisNo(TxtNet.Text))
                Display4CustomerTotal()
                TxtInvoiceNo.ReadOnly = True
                BTNENABLEDTRUE()
                Beep()
                ' Printing is called before NEWRECORD, while the form still holds the saved
                ' invoice.
                If PrintAuto Then BTNPRINTED()
                NEWRECORD()
            End If
        Catch ex As Exception
            ' Rolling back drops the header, all detail rows and the payment row together. The
            ' error is shown, and the form keeps its entries because the post-save steps never
            ' ran.
            If ST.Connection IsNot Nothing Then ST.Rollback()
            ' ST.Connection is Nothing once Commit or Rollback has run. An exception from the
            ' post-commit steps therefore skips the rollback and the invoice stays saved. The
            ' message title comes from GetMsg("HeaderRepN").
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
        ' Runs after both success and a handled exception. The retry path closes its own
        ' connection before jumping, so each pass closes the connection it opened.
        Com.Dispose() : ser.Close()
    End Sub
#End Region

End Class
