' Saves an invoice of form value 30 to SQL Server inside one transaction. For payment type 0 it
' first opens a payment dialog and then reads the outcome from the shared ObIn array and the Undo
' flag. It then deletes the stored invoice when X is True, and inserts the header, the DGVINVOICE
' rows, the DGVINVOICER rows and one payment row before committing. After a successful commit it
' validates the accounting document, writes an audit entry, refreshes navigation and sends
' notifications. Every stored value comes from form controls, X, BranchID, FinancialID and ObIn,
' so they must be set before the call.
Imports System.Data.SqlClient
Partial Public Class FrmInvoiceJobOrder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on the UI thread and blocks while the payment dialog is open. A cancel after the dialog
    ''' returns before any connection is opened, so nothing is written in that case.
    ''' </summary>
    Public Sub SaveRecord()
        ' Only payment type index 0 asks for payment details. Index 1 skips the dialog, and ObIn
        ' is later zeroed so its payment row carries no dialog amounts.
        If CmbTypeInvoice.SelectedIndex = 0 Then
            Dim FrmPaymentInvoice = New FrmPaymentInvoiceBooking
            ' The amount passed to the dialog is total plus tax plus TxtLoan, rounded to two
            ' places. For example, 250.456 + 37.5 + 10 = 297.956 is sent as 297.96. Each text box
            ' goes through GetDisNo before Val reads it.
            FrmPaymentInvoice.NetInvP = Math.Round(Val(Clsmain.GetDisNo(TxtTotals.Text)) + Val(Clsmain.GetDisNo(TxtTaxTotal.Text)) + Val(Clsmain.GetDisNo(TxtLoan.Text)), 2)
            FrmPaymentInvoice.AccFIDP = CmbFund.SelectedValue
            ' When X is False the dialog gets an empty invoice number; otherwise it gets the
            ' stored code from TxtID.
            If X = False Then
                FrmPaymentInvoice.InvoiceNoP = ""
            Else
                FrmPaymentInvoice.InvoiceNoP = TxtID.Text
            End If
            FrmPaymentInvoice.ShowDialog()
            ' Undo = "1" after the dialog closes cancels the whole save. The flag is reset so the
            ' next call does not start cancelled.
            If Undo = "1" Then
                Undo = ""
                Exit Sub
            Else
                ' ObIn(8) is copied into TxtPayment rounded to two places. That text later feeds
                ' @DiscountInv and the document validation amount, while ObIn(8) itself is sent as
                ' @PaymentAmount.
                TxtPayment.Text = Math.Round(Val(ObIn(8)), 2)
            End If
        End If
        ' A fresh connection is created for each save, so the State check always finds it Closed
        ' and opens it.
        Dim Cn As New SqlConnection
        Cn.ConnectionString = SqlConstring
        If Cn.State = ConnectionState.Closed Then
            Cn.Open()
        End If
        Dim Cmd As New SqlCommand
        Dim Result As Integer
        Cmd.Connection = Cn
        Dim tran As SqlTransaction
        ' Every delete and insert below runs in this transaction. A failing detail or payment
        ' insert therefore rolls back the header and the delete of the stored invoice too.
        tran = Cn.BeginTransaction
        Cmd.Transaction = tran
        Cmd.CommandType = CommandType.StoredProcedure
        Try
            ' When X is True the stored invoice is removed by its code and then inserted again
            ' under the same TxtID. Edits thus replace the whole invoice with its details and
            ' payment rather than patching rows.
            If X = True Then
                Cmd.CommandText = "Delete_AllInvioces"
                Cmd.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
                ' CInt throws on non-numeric TxtID text; the Catch block then rolls back and shows
                ' the message.
                Cmd.Parameters(0).Value = CInt(TxtID.Text)
                Result = Cmd.ExecuteNonQuery
            End If
            ' Loops until an Exit Do. It repeats only when the header insert affects no rows for a
            ' new invoice whose number is generated, so fresh numbers are fetched and the insert
            ' is retried.
            Do Until False
                If X = False Then
                    ' With X False, TxtID takes the next InvoiceCode from MaxRecord2. The visible
                    ' invoice number is regenerated only when TxtInvoiceNo is read-only, scoped by
                    ' form value 30, branch and financial period; a typed number is kept as
                    ' entered.
                    TxtID.Text = Clsmain.MaxRecord2("AllInvoices", "InvoiceCode")
                    If TxtInvoiceNo.ReadOnly = True Then
                        TxtInvoiceNo.Text = Clsmain.MaxRecord8("AllInvoices", "InvoiceID", "FrmValue", 30, "BranchID", BranchID, "FinancialID", FinancialID)
                    End If
                End If
                ' Clearing first drops the delete's @InvoiceCode and the parameters of an earlier
                ' pass. Every index below depends on the exact order of the Add calls, so adding a
                ' parameter in the middle shifts all later indexes.
                Cmd.Parameters.Clear()
                Cmd.CommandText = "Insert_AllInvoices"
                Cmd.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
                ' The text is assigned to an Int parameter; ADO.NET converts it when the command
                ' runs, and a non-numeric value fails there.
                Cmd.Parameters(0).Value = TxtID.Text
                Cmd.Parameters.Add("@InvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
                Cmd.Parameters(1).Value = TxtInvoiceNo.Text
                Cmd.Parameters.Add("@CashierID", SqlDbType.Int).Direction = ParameterDirection.Input
                ' @CashierID takes the fund chosen before the dialog only for type 0; any other
                ' type stores 0.
                If CmbTypeInvoice.SelectedIndex = 0 Then
                    Cmd.Parameters(2).Value = CmbFund.SelectedValue
                Else
                    Cmd.Parameters(2).Value = 0
                End If
                Cmd.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
                Cmd.Parameters(3).Value = BranchID
                Cmd.Parameters.Add("@PrCuID", SqlDbType.Int).Direction = ParameterDirection.Input
                ' Customer 0 is stored when the combo text is empty or no list item is selected.
                ' The typed text is still saved as @CustomerName, so a free-typed name is kept
                ' without an ID.
                If CmbNameCustomers.Text = "" Or CmbNameCustomers.SelectedValue Is Nothing Then
                    Cmd.Parameters(4).Value = 0
                Else
                    Cmd.Parameters(4).Value = CmbNameCustomers.SelectedValue
                End If
                Cmd.Parameters.Add("@UserID", SqlDbType.Int).Direction = ParameterDirection.Input
                ' With X False the logged-in user is stored. With X True, UserOldNo is kept only
                ' when ChangeUserNo is the string "True"; otherwise UserLoginID replaces it.
                If X = False Then
                    Cmd.Parameters(5).Value = UserLoginID
                ElseIf ChangeUserNo = "True" Then
                    Cmd.Parameters(5).Value = UserOldNo
                Else
                    Cmd.Parameters(5).Value = UserLoginID
                End If
                Cmd.Parameters.Add("@FinancialID", SqlDbType.Int).Direction = ParameterDirection.Input
                Cmd.Parameters(6).Value = FinancialID
                Cmd.Parameters.Add("@DueDate", SqlDbType.NVarChar, 20).Direction = ParameterDirection.Input
                ' Due date and supplier invoice fields are always empty strings for this form.
                Cmd.Parameters(7).Value = ""
                Cmd.Parameters.Add("@ProvInvNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                Cmd.Parameters(8).Value = ""
                Cmd.Parameters.Add("@ProvInvDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                Cmd.Parameters(9).Value = ""
                Cmd.Parameters.Add("@DateGr", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                Cmd.Parameters(10).Value = DTInvoice.Text
                Cmd.Parameters.Add("@DateHi", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                ' @DateHi holds the converted calendar date: CalnderID 0 uses
                ' ConvertDateCalendarH, any other value uses ConvertDateCalendarG. @DateGr keeps
                ' the picker text as shown.
                If CalnderID = 0 Then
                    Cmd.Parameters(11).Value = Clsmain.ConvertDateCalendarH(DTInvoice.Text)
                Else
                    Cmd.Parameters(11).Value = Clsmain.ConvertDateCalendarG(DTInvoice.Text)
                End If
                Cmd.Parameters.Add("@TotalInv", SqlDbType.Money).Direction = ParameterDirection.Input
                ' Header amounts map as follows: @TotalInv gets TxtTotals, @DiscountInv gets
                ' TxtPayment, @NetInv gets TxtRemain, and TxtLoan goes to @BonusPercent. Anything
                ' reading these columns back must use the same mapping.
                Cmd.Parameters(12).Value = Clsmain.GetDisNo(TxtTotals.Text)
                Cmd.Parameters.Add("@DiscountInv", SqlDbType.Money).Direction = ParameterDirection.Input
                Cmd.Parameters(13).Value = Clsmain.GetDisNo(TxtPayment.Text)
                Cmd.Parameters.Add("@NetInv", SqlDbType.Money).Direction = ParameterDirection.Input
                Cmd.Parameters(14).Value = Clsmain.GetDisNo(TxtRemain.Text)
                Cmd.Parameters.Add("@Note", SqlDbType.NText).Direction = ParameterDirection.Input
                Cmd.Parameters(15).Value = TxtNote.Text
                Cmd.Parameters.Add("@Done", SqlDbType.Bit).Direction = ParameterDirection.Input
                Cmd.Parameters(16).Value = False
                Cmd.Parameters.Add("@UpdatePrice", SqlDbType.Int).Direction = ParameterDirection.Input
                ' @UpdatePrice is the fixed value 3 for every save from this form.
                Cmd.Parameters(17).Value = 3
                Cmd.Parameters.Add("@PayType", SqlDbType.Int).Direction = ParameterDirection.Input
                ' @PayType stores the combo index itself, so the item order in CmbTypeInvoice is
                ' part of the stored data.
                Cmd.Parameters(18).Value = CmbTypeInvoice.SelectedIndex
                Cmd.Parameters.Add("@OrderPurchase", SqlDbType.Int).Direction = ParameterDirection.Input
                Cmd.Parameters(19).Value = 0
                Cmd.Parameters.Add("@FrmValue", SqlDbType.Int).Direction = ParameterDirection.Input
                ' Form value 30 is the same value used when numbering the invoice and when
                ' checking posting below.
                Cmd.Parameters(20).Value = 30
                Cmd.Parameters.Add("@CustomerName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
                Cmd.Parameters(21).Value = CmbNameCustomers.Text
                Cmd.Parameters.Add("@PriceID", SqlDbType.Int).Direction = ParameterDirection.Input
                Cmd.Parameters(22).Value = 0
                Cmd.Parameters.Add("@QutationID", SqlDbType.Int).Direction = ParameterDirection.Input
                Cmd.Parameters(23).Value = 0
                Cmd.Parameters.Add("@ReturnInvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
                Cmd.Parameters(24).Value = 0
                Cmd.Parameters.Add("@DateEnd", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                Cmd.Parameters(25).Value = ""
                Cmd.Parameters.Add("@SalesManCode", SqlDbType.Int).Direction = ParameterDirection.Input
                Cmd.Parameters(26).Value = CmbNameSalesman.SelectedValue
                Cmd.Parameters.Add("@Bookmark", SqlDbType.Int).Direction = ParameterDirection.Input
                Cmd.Parameters(27).Value = 0
                Cmd.Parameters.Add("@PofitInvoice", SqlDbType.Money).Direction = ParameterDirection.Input
                Cmd.Parameters(28).Value = 0
                Cmd.Parameters.Add("@BonusPercent", SqlDbType.Money).Direction = ParameterDirection.Input
                Cmd.Parameters(29).Value = Clsmain.GetDisNo(TxtLoan.Text)
                Cmd.Parameters.Add("@CopyNo", SqlDbType.Int).Direction = ParameterDirection.Input
                Cmd.Parameters(30).Value = 0
                Cmd.Parameters.Add("@TimeIN", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                Cmd.Parameters(31).Value = TxtTime.Text
                Cmd.Parameters.Add("@CostCenterID", SqlDbType.Int).Direction = ParameterDirection.Input
                Cmd.Parameters(32).Value = 0
                Cmd.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                ' @AccID and @EmployeeID are NVarChar but receive the number 0, which is sent as
                ' the text "0".
                Cmd.Parameters(33).Value = 0
                Cmd.Parameters.Add("@CarID", SqlDbType.Int).Direction = ParameterDirection.Input
                Cmd.Parameters(34).Value = 0
                Cmd.Parameters.Add("@EmployeeID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                Cmd.Parameters(35).Value = 0
                Cmd.Parameters.Add("@PostionID", SqlDbType.Int).Direction = ParameterDirection.Input
                Cmd.Parameters(36).Value = 0
                Cmd.Parameters.Add("@DeliveryID ", SqlDbType.Int).Direction = ParameterDirection.Input
                Cmd.Parameters(37).Value = 0
                Cmd.Parameters.Add("@PointActive", SqlDbType.Int).Direction = ParameterDirection.Input
                Cmd.Parameters(38).Value = 0
                Cmd.Parameters.Add("@OrderPosNo", SqlDbType.Int).Direction = ParameterDirection.Input
                Cmd.Parameters(39).Value = 0
                Cmd.Parameters.Add("@TablePosNo", SqlDbType.Int).Direction = ParameterDirection.Input
                Cmd.Parameters(40).Value = 0
                Cmd.Parameters.Add("@TypeOrderPos", SqlDbType.Int).Direction = ParameterDirection.Input
                Cmd.Parameters(41).Value = 0
                Cmd.Parameters.Add("@TypeReturn", SqlDbType.Int).Direction = ParameterDirection.Input
                Cmd.Parameters(42).Value = 0
                Cmd.Parameters.Add("@DateDelivery", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                ' Booking date and time are stored as the display text of DTBook and TIBook.
                Cmd.Parameters(43).Value = DTBook.Text
                Cmd.Parameters.Add("@TimeDelivery", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                Cmd.Parameters(44).Value = TIBook.Text
                Cmd.Parameters.Add("@BookingID", SqlDbType.Int).Direction = ParameterDirection.Input
                Cmd.Parameters(45).Value = 0
                Cmd.Parameters.Add("@TaxAmount", SqlDbType.Money).Direction = ParameterDirection.Input
                Cmd.Parameters(46).Value = Clsmain.GetDisNo(TxtTaxTotal.Text)
                Cmd.Parameters.Add("@PerTaxAmount", SqlDbType.Float).Direction = ParameterDirection.Input
                Cmd.Parameters(47).Value = 0
                Cmd.Parameters.Add("@PCTaxNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                Cmd.Parameters(48).Value = ""
                Cmd.Parameters.Add("@CustPoint", SqlDbType.Money).Direction = ParameterDirection.Input
                Cmd.Parameters(49).Value = 0
                Cmd.Parameters.Add("@PreparationID", SqlDbType.Int).Direction = ParameterDirection.Input
                Cmd.Parameters(50).Value = 0
                Cmd.Parameters.Add("@WaybillNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                Cmd.Parameters(51).Value = ""
                Cmd.Parameters.Add("@QrCode", SqlDbType.Image).Direction = ParameterDirection.Input
                ' The QR image column is always written as a database null here.
                Cmd.Parameters(52).Value = DBNull.Value

                ' ExecuteNonQuery returns the rows the procedure reports as affected; zero or less
                ' counts as a failed header insert.
                Result = Cmd.ExecuteNonQuery
                ' With X False and a generated number, the loop repeats with new numbers. With X
                ' False and a typed number, the method returns without writing details. With X
                ' True the count is ignored and saving continues.
                If Result <= 0 Then
                    If X = False Then
                        If TxtInvoiceNo.ReadOnly = True Then
                            Continue Do
                        Else
                            Exit Sub
                        End If
                    End If
                End If
                Exit Do
            Loop
            Cmd.Parameters.Clear()
            ' Detail parameters are declared once and reused for both grids. Every row sets all 29
            ' values, so nothing carries over from the previous row.
            Cmd.CommandText = "Insert_AllInvoicesDetails"
            Cmd.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@ItemID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@UnitID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@WarehouseID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@Quantity", SqlDbType.Float).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@QuantityBouns", SqlDbType.Float).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@QuantityFull", SqlDbType.Float).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@Price", SqlDbType.Money).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@TotalDetails", SqlDbType.Money).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@DiscountDetails", SqlDbType.Money).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@NetDetails", SqlDbType.Money).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@CostPrice", SqlDbType.Money).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@OtherPrice", SqlDbType.Money).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@OfferItem", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@ProductItem", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@SerialNo", SqlDbType.NText).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@NotesItem", SqlDbType.NText).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@TaxDetails", SqlDbType.Money).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@TaxPerItem", SqlDbType.Float).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@ItemSpID ", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@UnitSpID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@QuantitySpFull", SqlDbType.Float).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@EmployeeID ", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@ComisEmp", SqlDbType.Float).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@BatchNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@SpecialNo", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@SpeciaQty", SqlDbType.Float).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@SpeciaPrice", SqlDbType.Money).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@SpeciaState", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            ' The grid's placeholder new row is skipped. A Nothing cell read through
            ' .Value.ToString throws, and the Catch block rolls back the whole save.
            For Each Row As DataGridViewRow In DGVINVOICE.Rows
                If Not Row.IsNewRow Then
                    Cmd.Parameters(0).Value = TxtID.Text
                    Cmd.Parameters(1).Value = Row.Cells("ItemID").Value.ToString
                    Cmd.Parameters(2).Value = Row.Cells("UnitID").Value.ToString
                    Cmd.Parameters(3).Value = Row.Cells("WarehouseID").Value.ToString
                    ' Val parses the leading numeric part of the text with "." as the decimal
                    ' point: "12.5" gives 12.5 and "abc" gives 0. Non-numeric quantities and
                    ' prices are stored as zero rather than failing.
                    Cmd.Parameters(4).Value = Val(Row.Cells("Quantity").Value)
                    Cmd.Parameters(5).Value = Val(Row.Cells("QuantityBouns").Value)
                    Cmd.Parameters(6).Value = Val(Row.Cells("QuantityFull").Value)
                    Cmd.Parameters(7).Value = Val(Row.Cells("Price").Value.ToString)
                    Cmd.Parameters(8).Value = Val(Row.Cells("TotalDetails").Value.ToString)
                    Cmd.Parameters(9).Value = Val(Row.Cells("DiscountDetails").Value.ToString)
                    Cmd.Parameters(10).Value = Val(Row.Cells("NetDetails").Value.ToString)
                    Cmd.Parameters(11).Value = Val(Row.Cells("CostPrice").Value.ToString)
                    Cmd.Parameters(12).Value = Val(Row.Cells("OtherPrice").Value.ToString)
                    Cmd.Parameters(13).Value = Row.Cells("OfferItem").Value.ToString
                    Cmd.Parameters(14).Value = Row.Cells("ProductItem").Value.ToString
                    Cmd.Parameters(15).Value = Row.Cells("SerialNo").Value.ToString
                    Cmd.Parameters(16).Value = Row.Cells("NotesItem").Value.ToString
                    Cmd.Parameters(17).Value = Val(Row.Cells("TaxDetails").Value.ToString)
                    Cmd.Parameters(18).Value = Val(Row.Cells("TaxPerItem").Value.ToString)
                    Cmd.Parameters(19).Value = Row.Cells("ItemSpID").Value.ToString
                    ' For DGVINVOICE rows, the special unit, commission, special number, price and
                    ' state fields are fixed at 0 or empty; of the special fields only SpeciaQty
                    ' comes from the grid.
                    Cmd.Parameters(20).Value = 0
                    Cmd.Parameters(21).Value = 0
                    Cmd.Parameters(22).Value = Row.Cells("EmployeeID").Value.ToString
                    Cmd.Parameters(23).Value = 0
                    Cmd.Parameters(24).Value = Row.Cells("BatchNo").Value.ToString
                    Cmd.Parameters(25).Value = 0
                    Cmd.Parameters(26).Value = Val(Row.Cells("SpeciaQty").Value.ToString)
                    Cmd.Parameters(27).Value = 0
                    Cmd.Parameters(28).Value = ""
                    Result = Cmd.ExecuteNonQuery
                End If
            Next


            ' DGVINVOICER rows go through the same details procedure under the same InvoiceCode.
            ' They are marked by @OfferItem = 1 and have price, total, discount, net, cost and tax
            ' all zero.
            For Each Row As DataGridViewRow In DGVINVOICER.Rows
                If Not Row.IsNewRow Then
                    ' Rows with an empty ItemIDR are skipped, so partly filled lines in this grid
                    ' are not saved.
                    If Not Row.Cells("ItemIDR").Value.ToString = "" Then
                        Cmd.Parameters(0).Value = TxtID.Text
                        Cmd.Parameters(1).Value = Row.Cells("ItemIDR").Value.ToString
                        Cmd.Parameters(2).Value = Row.Cells("UnitIDR").Value.ToString
                        Cmd.Parameters(3).Value = Row.Cells("WarehouseIDR").Value.ToString
                        Cmd.Parameters(4).Value = Val(Row.Cells("QuantityR").Value)
                        Cmd.Parameters(5).Value = Val(Row.Cells("QuantityBounsR").Value)
                        Cmd.Parameters(6).Value = Val(Row.Cells("QuantityFullR").Value)
                        Cmd.Parameters(7).Value = 0
                        Cmd.Parameters(8).Value = 0
                        Cmd.Parameters(9).Value = 0
                        Cmd.Parameters(10).Value = 0
                        Cmd.Parameters(11).Value = 0
                        ' OtherPriceR is the only amount these rows carry, parsed with Val like
                        ' the main grid.
                        Cmd.Parameters(12).Value = Val(Row.Cells("OtherPriceR").Value)
                        Cmd.Parameters(13).Value = 1
                        Cmd.Parameters(14).Value = 0
                        Cmd.Parameters(15).Value = Row.Cells("SerialNoRe").Value.ToString
                        Cmd.Parameters(16).Value = Row.Cells("NotesItemRe").Value.ToString
                        Cmd.Parameters(17).Value = 0
                        Cmd.Parameters(18).Value = 0
                        Cmd.Parameters(19).Value = ""
                        Cmd.Parameters(20).Value = 0
                        Cmd.Parameters(21).Value = 0
                        Cmd.Parameters(22).Value = 0
                        Cmd.Parameters(23).Value = 0
                        Cmd.Parameters(24).Value = Row.Cells("BatchNoR").Value.ToString
                        Cmd.Parameters(25).Value = 0
                        Cmd.Parameters(26).Value = 0
                        Cmd.Parameters(27).Value = 0
                        Cmd.Parameters(28).Value = ""
                        Result = Cmd.ExecuteNonQuery

                    End If
                End If
            Next
            ' Exactly one payment row is inserted per save, after all detail rows.
            Cmd.Parameters.Clear()
            Cmd.CommandText = "Insert_AllInvoicesPayment"
            Cmd.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@FinancialID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@InvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@NameSales", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@MobileSales", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@MobileCustomer", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@AccCashID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@AccCheckID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@PaymentInv", SqlDbType.Money).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@RemainInv", SqlDbType.Money).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@AmountCash", SqlDbType.Money).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@AmountVBank", SqlDbType.Money).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@FrmValue", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@CheckNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@CheckDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@AddressSales", SqlDbType.NVarChar, 200).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@AddressCustomer", SqlDbType.NVarChar, 200).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@CardNoCustomer", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@PaymentAmount", SqlDbType.Money).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@RemainAmount", SqlDbType.Money).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@ChangeAmount", SqlDbType.Money).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@AccChangeID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@PointAmount", SqlDbType.Money).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@ComissCard", SqlDbType.Float).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@AmountCashNote", SqlDbType.NVarChar, 255).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@AmountVBankNote", SqlDbType.NVarChar, 255).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@ChangeAmountNote", SqlDbType.NVarChar, 255).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@AmountPointNote", SqlDbType.NVarChar, 255).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@RetunChangeID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@RoundAmount", SqlDbType.Float).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@BankCardTypeID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@BookingAmount", SqlDbType.Money).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@BookNoID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@NetInvFc", SqlDbType.Float).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@Transfer", SqlDbType.Float).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@CurrencyID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' For payment type 1, ObIn entries 0 to 20 are zeroed first so this row carries no
            ' amounts left from an earlier payment dialog.
            If CmbTypeInvoice.SelectedIndex = 1 Then
                For index = 0 To 20
                    ObIn(index) = 0
                Next
            End If
            Cmd.Parameters(0).Value = BranchID
            Cmd.Parameters(1).Value = FinancialID
            Cmd.Parameters(2).Value = TxtID.Text
            Cmd.Parameters(3).Value = TxtInvoiceNo.Text
            Cmd.Parameters(4).Value = ""
            Cmd.Parameters(5).Value = ""
            Cmd.Parameters(6).Value = TxtMobile.Text
            ' A cash account from ObIn(2) is stored only when the cash amount ObIn(0) is non-zero,
            ' and a bank account from ObIn(3) only when the bank amount ObIn(1) is positive;
            ' otherwise 0 is sent. For example, cash 0 and bank 50 store cash account 0 plus the
            ' bank account.
            If ObIn(0) <> 0 Then
                Cmd.Parameters(7).Value = ObIn(2)
            Else
                Cmd.Parameters(7).Value = 0
            End If
            If ObIn(1) > 0 Then
                Cmd.Parameters(8).Value = ObIn(3)
            Else
                Cmd.Parameters(8).Value = 0
            End If
            Cmd.Parameters(9).Value = Val(ObIn(4))
            Cmd.Parameters(10).Value = Val(ObIn(5))
            Cmd.Parameters(11).Value = Val(ObIn(0))
            Cmd.Parameters(12).Value = Val(ObIn(1))
            ' The payment row's @FrmValue is the fixed value 4, not the header's 30.
            Cmd.Parameters(13).Value = 4
            Cmd.Parameters(14).Value = ""
            Cmd.Parameters(15).Value = ""
            Cmd.Parameters(16).Value = ""
            Cmd.Parameters(17).Value = TxtAddress.Text
            Cmd.Parameters(18).Value = ""
            Cmd.Parameters(19).Value = Val(ObIn(8))
            ' Type 0 stores ObIn(9) as @RemainAmount. Other types store the TxtPayment amount,
            ' because ObIn was cleared above.
            If CmbTypeInvoice.SelectedIndex = 0 Then
                Cmd.Parameters(20).Value = Val(ObIn(9))
            Else
                Cmd.Parameters(20).Value = Clsmain.GetDisNo(TxtPayment.Text)
            End If

            Cmd.Parameters(21).Value = Val(ObIn(6))
            Cmd.Parameters(22).Value = Val(ObIn(7))
            Cmd.Parameters(23).Value = Val(ObIn(11))
            Cmd.Parameters(24).Value = Val(ObIn(10))
            ' ObIn(12) to ObIn(18) are passed without Val, so their SQL conversion depends on
            ' whatever types ObIn holds at that moment.
            Cmd.Parameters(25).Value = ObIn(12)
            Cmd.Parameters(26).Value = ObIn(13)
            Cmd.Parameters(27).Value = ObIn(14)
            Cmd.Parameters(28).Value = ObIn(15)
            Cmd.Parameters(29).Value = ObIn(16)
            Cmd.Parameters(30).Value = ObIn(17)
            Cmd.Parameters(31).Value = ObIn(18)
            Cmd.Parameters(32).Value = Val(ObIn(19))
            Cmd.Parameters(33).Value = Val(ObIn(20))
            Cmd.Parameters(34).Value = 0
            Cmd.Parameters(35).Value = 0
            Cmd.Parameters(36).Value = DBNull.Value
            ' Result now holds only the payment insert's row count. Detail inserts are not
            ' checked, and the header is checked only inside the retry loop.
            Result = Cmd.ExecuteNonQuery
            ' The commit happens before Result is tested, so the saved rows stay even when the
            ' follow-up block below is skipped.
            tran.Commit()

            If Result > 0 Then

                ' When posting is enabled for document type "30", the document is validated at
                ' once. Otherwise it is validated only if GetEnter10 finds a MoveID for this
                ' invoice number, branch, period and type 30.
                If Clsmain.GetPostDoc("30") = True Then
                    Clsmain.ValdationPostDoc(30, TxtID.Text, Clsmain.GetDisNo(TxtPayment.Text))
                Else
                    If Clsmain.GetEnter10("ViewMovementsEntry", "MoveID", "DocNo", TxtInvoiceNo.Text, "BranchID", BranchID, "FinancialID", FinancialID, "GaneralType", 30).ToString <> "" Then
                        Clsmain.ValdationPostDoc(30, TxtID.Text, Clsmain.GetDisNo(TxtPayment.Text))
                    End If
                End If
                ' After saving, the invoice number is locked and the buttons are re-enabled.
                ' Locking also means a later save of this invoice keeps the number unless
                ' MaxRecord8 regenerates it for X False.
                TxtInvoiceNo.ReadOnly = True
                BTNENABLEDTRUE()
                If X = False Then
                    ' The X False branch writes an audit entry with flag 0, refills the LisNo
                    ' number list for branch and form value 30, and moves to the last record.
                    Clsmain.SaveAllTransfer("إضافة أمر عمل", 204, 0, TxtInvoiceNo.Text, BranchID)
                    Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", "30", LisNo, TxtInvoiceNo.Text, PermissionString)
                    BTNLASTRECORD()
                    Beep()
                Else
                    ' The X True branch logs before and after values. The after amount is total
                    ' plus tax plus TxtLoan, the same sum sent to the payment dialog, and it is
                    ' logged beside AmountBefer, RecordBefer, the row count and DateBefer.
                    Clsmain.SaveAllTransferDoc("تعديل أمر عمل", 204, 1, TxtInvoiceNo.Text, BranchID, Clsmain.GetDisNo(AmountBefer), Val(Clsmain.GetDisNo(TxtTotals.Text)) + Val(Clsmain.GetDisNo(TxtTaxTotal.Text)) + Val(Clsmain.GetDisNo(TxtLoan.Text)), RecordBefer, DGVINVOICE.Rows.Count, DateBefer, DTInvoice.Text)
                    ' Setting LisNo to the saved number before ListNoShow keeps the form on the
                    ' edited invoice.
                    LisNo.Text = TxtInvoiceNo.Text
                    ListNoShow()
                End If

                ' Mobile and email notifications with code "55" go out only after a commit whose
                ' payment insert affected rows.
                SendMobile("55")
                SendEmails("55")
                BtnNew.Focus()
                ' Undo is cleared again so a later call does not see a stale cancel.
                Undo = ""
            End If
        Catch ex As Exception
            ' SqlTransaction.Connection becomes Nothing after Commit or Rollback. The check
            ' therefore skips rollback for errors raised by the post-commit steps, and those
            ' errors cannot undo the saved invoice.
            If tran.Connection IsNot Nothing Then tran.Rollback()
            ' The error text is shown with the HeaderRepN caption, and execution then continues to
            ' the cleanup below.
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
        ' The command and the connection are released after both a completed save and a caught
        ' error.
        Cmd.Dispose()
        Cn.Close()

    End Sub

End Class
