' Saves the cashier screen's sales invoice as one database transaction: a header row, one detail
' row per grid line, then one payment row. Each row goes through its own stored procedure, all
' sharing a single SqlCommand and SqlTransaction. When the invoice type index is 0 and ShowPa is
' "True", a payment dialog runs first and can cancel the save. Amounts the dialog leaves in the
' shared ObIn array feed the payment row. After a successful commit the method logs the action,
' may post the document, may print it, and resets the form through NEWRECORD.
Imports System.Data.SqlClient

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Imports PointOfSales.Views.Administration
Imports System.Drawing.Printing
Imports PointOfSales.Views.Sales
Imports System.Drawing
Imports PointOfSales.Classes
Imports System.Security

Partial Public Class FrmSalesInvoicesCashierDisplay
    Inherits System.Windows.Forms.Form

#Region "Save"

    ''' <summary>
    ''' Reads everything from the form's controls and ModPointOfSales globals rather than from
    ''' arguments. On success the form is left cleared for the next sale; on failure the entered
    ''' data stays in place.
    ''' </summary>
    Public Sub SaveRecord()
        ' Index 0 is the type that takes a cashier fund (CmbFund). It is also the only type that
        ' can open the payment dialog before anything is numbered or written.
        If CmbTypeInvoice.SelectedIndex = 0 Then

            If ShowPa = "True" Then
                ' BookNo is cleared before the dialog opens, so no booking value left over from an
                ' earlier sale carries into this one.
                ModPointOfSales.BookNo = ""
                Dim FrmPaymentInvoice = New FrmPaymentInvoice
                ' The dialog gets the net as a number via GetDisNo, the selected fund, an empty
                ' invoice number and book "0", because the invoice has no number yet at this
                ' point.
                FrmPaymentInvoice.NetInvP = Clsmain.GetDisNo(TxtNet.Text)
                FrmPaymentInvoice.AccFIDP = CmbFund.SelectedValue
                FrmPaymentInvoice.InvoiceNoP = ""
                FrmPaymentInvoice.BookIDP = "0"
                FrmPaymentInvoice.ShowDialog()
                ' Undo set to "1" ends the save before any ID is taken or any row is written. It
                ' is reset to "" first so the next save does not exit at once.
                If ModPointOfSales.Undo = "1" Then
                    ModPointOfSales.Undo = ""
                    Exit Sub
                End If
            End If
        End If
1:
        ' Label 1 above is where a failed header insert jumps back to, so both numbers are taken
        ' again on each retry. The internal code comes from MaxRecord2 on InvoiceCode.
        TxtID.Text = Clsmain.MaxRecord2("AllInvoices", "InvoiceCode")
        ' The visible invoice number is taken per form value 9, branch and financial year, so
        ' numbering restarts within each branch and year. It is written to the text box, which the
        ' detail and payment inserts later read back.
        TxtInvoiceNo.Text = Clsmain.MaxRecord8("AllInvoices", "InvoiceID", "FrmValue", 9, "BranchID", ModPointOfSales.BranchID, "FinancialID", ModPointOfSales.FinancialID)


        Dim Connection As New SqlConnection
        Connection.ConnectionString = ModPointOfSales.SqlConstring
        If Connection.State = ConnectionState.Closed Then Connection.Open()
        Dim Command As New SqlCommand
        Command.Connection = Connection
        ' The transaction is opened before any parameter work, so all three inserts, the header,
        ' the details and the payment, either commit together or are rolled back together.
        Dim Tran As SqlTransaction = Connection.BeginTransaction()
        Command.Transaction = Tran
        Command.CommandType = CommandType.StoredProcedure
        Try
            Dim Count As Integer
            ' Every later value is set by position, so the indexes depend on the exact order of
            ' the Add calls. Inserting or moving one Add shifts every later index, and the QR
            ' line's references to positions 10, 14, 31 and 46 would shift with them.
            Command.Parameters.Clear()
            Command.CommandText = "Insert_AllInvoices"
            Command.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(0).Value = TxtID.Text
            Command.Parameters.Add("@InvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(1).Value = TxtInvoiceNo.Text
            Command.Parameters.Add("@CashierID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' A cashier fund is stored only for index 0; the other type writes 0.
            If CmbTypeInvoice.SelectedIndex = 0 Then
                Command.Parameters(2).Value = CmbFund.SelectedValue
            Else
                Command.Parameters(2).Value = 0
            End If
            Command.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(3).Value = ModPointOfSales.BranchID
            Command.Parameters.Add("@PrCuID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' SelectedValue is compared with the string "0". A customer value of "0" is written as
            ' the integer 0, and any other value is passed through as it stands.
            If CmbNameCustomers.SelectedValue = "0" Then
                Command.Parameters(4).Value = 0
            Else
                Command.Parameters(4).Value = CmbNameCustomers.SelectedValue
            End If
            Command.Parameters.Add("@UserID", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(5).Value = ModPointOfSales.UserLoginID
            Command.Parameters.Add("@FinancialID", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(6).Value = ModPointOfSales.FinancialID
            Command.Parameters.Add("@DueDate", SqlDbType.NVarChar, 20).Direction = ParameterDirection.Input
            ' Index 0 gets an empty due date. The other type gets the invoice date plus the
            ' customer's account period in days.
            If CmbTypeInvoice.SelectedIndex = 0 Then
                Command.Parameters(7).Value = ""
            Else
                Try
                    ' Val turns a missing or non-numeric period into 0, which gives a due date
                    ' equal to the invoice date. For example, a period of 30 gives a due date 30
                    ' days after DTInvoice.
                    Dim Day As String = Val(Clsmain.GetEnter8("ViewChartOfAccountCustomer", "AccPeriod", "ProviderCustomerID", CmbNameCustomers.SelectedValue, "BranchID", ModPointOfSales.BranchID, "FrmValueCust", "0"))
                    Command.Parameters(7).Value = Format(DateAdd("d", CInt(Day), DTInvoice.Text), "yyyy/MM/dd")
                Catch ex As Exception
                    ' Any failure in the lookup, the CInt or the date arithmetic falls back to the
                    ' raw DTInvoice text, unformatted.
                    Command.Parameters(7).Value = DTInvoice.Text
                End Try
            End If

            Command.Parameters.Add("@ProvInvNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters(8).Value = 0
            Command.Parameters.Add("@ProvInvDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters(9).Value = ""
            Command.Parameters.Add("@DateGr", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            ' The stored date is always the current clock date, not DTInvoice, as "yyyy/MM/dd".
            ' The QR line reads it back from position 10.
            Command.Parameters(10).Value = Format(Now, "yyyy/MM/dd")
            Command.Parameters.Add("@DateHi", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            ' The second date string is produced by one of two Clsmain converters, chosen by
            ' CalnderID being 0 or not, from the same current date.
            If CalnderID = 0 Then
                Command.Parameters(11).Value = Clsmain.ConvertDateCalendarH(Format(Now, "yyyy/MM/dd"))
            Else
                Command.Parameters(11).Value = Clsmain.ConvertDateCalendarG(Format(Now, "yyyy/MM/dd"))
            End If
            Command.Parameters.Add("@TotalInv", SqlDbType.Money).Direction = ParameterDirection.Input
            ' Totals are parsed from the display text with GetDisNo, so the values stored are
            ' whatever the text boxes show after formatting.
            Command.Parameters(12).Value = Clsmain.GetDisNo(TxtTotals.Text)
            Command.Parameters.Add("@DiscountInv", SqlDbType.Money).Direction = ParameterDirection.Input
            Command.Parameters(13).Value = Clsmain.GetDisNo(TxtDiscountAmount.Text)
            Command.Parameters.Add("@NetInv", SqlDbType.Money).Direction = ParameterDirection.Input
            Command.Parameters(14).Value = Clsmain.GetDisNo(TxtNet.Text)
            Command.Parameters.Add("@Note", SqlDbType.NText).Direction = ParameterDirection.Input
            ' The note column receives the card number text. The same text is written again to
            ' CardNoCustomer in the payment row.
            Command.Parameters(15).Value = TxtCardNo.Text
            Command.Parameters.Add("@Done", SqlDbType.Bit).Direction = ParameterDirection.Input
            Command.Parameters(16).Value = False
            Command.Parameters.Add("@UpdatePrice", SqlDbType.Int).Direction = ParameterDirection.Input
            ' UpdatePrice is 3 only when the payment dialog path applies (index 0 and ShowPa
            ' "True"); every other case writes 0.
            If CmbTypeInvoice.SelectedIndex = 0 Then
                If ShowPa = "True" Then
                    Command.Parameters(17).Value = 3
                Else
                    Command.Parameters(17).Value = 0
                End If
            Else
                Command.Parameters(17).Value = 0
            End If
            Command.Parameters.Add("@PayType", SqlDbType.Int).Direction = ParameterDirection.Input
            ' The type index itself is stored as the pay type, so the stored value is the combo's
            ' position.
            Command.Parameters(18).Value = CmbTypeInvoice.SelectedIndex
            Command.Parameters.Add("@OrderPurchase", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(19).Value = 0

            Command.Parameters.Add("@FrmValue", SqlDbType.Int).Direction = ParameterDirection.Input
            ' Form value 9 is the same value MaxRecord8 used for the invoice number. It is also
            ' the one the post-document check tests after the commit.
            Command.Parameters(20).Value = 9
            Command.Parameters.Add("@CustomerName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            Command.Parameters(21).Value = ""

            Command.Parameters.Add("@PriceID", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(22).Value = 0
            Command.Parameters.Add("@QutationID", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(23).Value = 0
            Command.Parameters.Add("@ReturnInvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(24).Value = 0
            Command.Parameters.Add("@DateEnd", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters(25).Value = ""
            Command.Parameters.Add("@SalesManCode", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(26).Value = CmbNameSalesman.SelectedValue
            Command.Parameters.Add("@Bookmark", SqlDbType.Bit).Direction = ParameterDirection.Input
            Command.Parameters(27).Value = "False"

            Command.Parameters.Add("@PofitInvoice", SqlDbType.Money).Direction = ParameterDirection.Input
            Command.Parameters(28).Value = 0
            Command.Parameters.Add("@BonusPercent", SqlDbType.Money).Direction = ParameterDirection.Input
            Command.Parameters(29).Value = 0
            Command.Parameters.Add("@CopyNo", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(30).Value = 0
            Command.Parameters.Add("@TimeIN", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            ' Time is stored only to the minute. The QR line reads it back from position 31 as a
            ' DateTime, so the seconds there are always 00.
            Command.Parameters(31).Value = Format(Now, "HH:mm")
            Command.Parameters.Add("@CostCenterID", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(32).Value = Val(ModPointOfSales.CostCenterPosID)
            Command.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters(33).Value = 0
            Command.Parameters.Add("@CarID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' DeriveNo is written as the car ID, with an empty value mapped to 0.
            If ModPointOfSales.DeriveNo.ToString = "" Then
                Command.Parameters(34).Value = 0
            Else
                Command.Parameters(34).Value = ModPointOfSales.DeriveNo
            End If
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
            Command.Parameters(46).Value = Clsmain.GetDisNo(TxtTaxTotal.Text)
            Command.Parameters.Add("@PerTaxAmount", SqlDbType.Float).Direction = ParameterDirection.Input
            Command.Parameters(47).Value = 0
            Command.Parameters.Add("@PCTaxNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters(48).Value = ModPointOfSales.TaxNoCu
            Command.Parameters.Add("@CustPoint", SqlDbType.Money).Direction = ParameterDirection.Input
            ' Customer points are taken from GetPointCustomer with the argument "Di".
            Command.Parameters(49).Value = GetPointCustomer("Di")

            Command.Parameters.Add("@PreparationID", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters(50).Value = 0
            Command.Parameters.Add("@WaybillNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters(51).Value = ModPointOfSales.WaybillNo
            Command.Parameters.Add("@QrCode", SqlDbType.Image).Direction = ParameterDirection.Input

            ' Built from positions 10 (date), 31 (time), 14 (net) and 46 (tax), so it must run
            ' after all of those are set. The date and time are joined as "yyyy-MM-dd HH:mm:ss",
            ' with ObInformation entries 2 and 3 as the first two arguments.
            Command.Parameters(52).Value = ClsTlv.toQrCode(ObInformation(2), ObInformation(3), Format(Convert.ToDateTime(Command.Parameters(10).Value), "yyyy-MM-dd") & " " + Format(Convert.ToDateTime(Command.Parameters(31).Value), "HH:mm:ss"), Command.Parameters(14).Value, Command.Parameters(46).Value)
            ' Count is the affected-row count from the procedure. Zero or less takes the GoTo 1
            ' branch below instead of writing details.
            Count = Command.ExecuteNonQuery
            If Count > 0 Then
                Command.Parameters.Clear()

                Command.CommandText = "Insert_AllInvoicesDetails"

                ' The detail parameters are added once and only their values change per row, so
                ' one command serves every line.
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
                ' Every committed grid row becomes one detail insert; the grid's blank new-entry
                ' row is skipped.
                For Each row As DataGridViewRow In DGVINVOICE.Rows
                    If Not row.IsNewRow Then
                        ' Each detail links to the header through TxtID, the same code the header
                        ' insert used.
                        Command.Parameters(0).Value = TxtID.Text
                        ' Each cell is read through Value.ToString, so a cell holding Nothing
                        ' throws here. That lands in the Catch and rolls back the whole invoice.
                        Command.Parameters(1).Value = row.Cells("ItemID").Value.ToString
                        Command.Parameters(2).Value = row.Cells("UnitID").Value.ToString 'ItemUnit
                        Command.Parameters(3).Value = row.Cells("WarehouseID").Value.ToString


                        ' Val yields 0 for an empty cell and stops at the first non-numeric
                        ' character, so "12abc" stores 12.
                        Command.Parameters(4).Value = Val(row.Cells("Quantity").Value.ToString) ' Qty
                        Command.Parameters(5).Value = Val(row.Cells("QuantityBouns").Value.ToString)
                        Command.Parameters(6).Value = Val(row.Cells("QuantityFull").Value.ToString)
                        Command.Parameters(7).Value = Val(row.Cells("Price").Value.ToString)
                        Command.Parameters(8).Value = Val(row.Cells("TotalDetails").Value.ToString)
                        Command.Parameters(9).Value = Val(row.Cells("DiscountDetails").Value.ToString)
                        Command.Parameters(10).Value = Val(row.Cells("NetDetails").Value.ToString)
                        Command.Parameters(11).Value = Val(row.Cells("CostPrice").Value.ToString)
                        Command.Parameters(12).Value = Val(row.Cells("OtherPrice").Value.ToString)
                        Command.Parameters(13).Value = row.Cells("OfferItem").Value.ToString
                        Command.Parameters(14).Value = row.Cells("ProductItem").Value.ToString
                        Command.Parameters(15).Value = row.Cells("SerialNo").Value.ToString
                        Command.Parameters(16).Value = row.Cells("NotesItem").Value.ToString

                        Command.Parameters(17).Value = Val(row.Cells("TaxDetails").Value.ToString)
                        Command.Parameters(18).Value = Val(row.Cells("TaxPerItem").Value.ToString)
                        Command.Parameters(19).Value = row.Cells("ItemSpID").Value.ToString
                        ' Positions 20 to 23 (UnitSpID, QuantitySpFull, EmployeeID, ComisEmp) are
                        ' always 0 from this screen.
                        Command.Parameters(20).Value = 0
                        Command.Parameters(21).Value = 0
                        Command.Parameters(22).Value = 0
                        Command.Parameters(23).Value = 0
                        Command.Parameters(24).Value = row.Cells("BatchNo").Value.ToString
                        ' The Sp-named parameters take the grid's SNo, QuantityS, PriceS and
                        ' SGroNo columns.
                        Command.Parameters(25).Value = Val(row.Cells("SNo").Value.ToString)
                        Command.Parameters(26).Value = Val(row.Cells("QuantityS").Value.ToString)
                        Command.Parameters(27).Value = Val(row.Cells("PriceS").Value.ToString)
                        Command.Parameters(28).Value = row.Cells("SGroNo").Value.ToString

                        ' Count is reassigned by every row and then by the payment insert, which
                        ' is the value the later Count check reads.
                        Count = Command.ExecuteNonQuery
                    End If
                Next
                Command.Parameters.Clear()
                ' One payment row is written per invoice. Its values come mostly from the shared
                ' ObIn array, read by fixed slot numbers.
                Command.CommandText = "Insert_AllInvoicesPayment"
                Command.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
                Command.Parameters.Add("@FinancialID", SqlDbType.Int).Direction = ParameterDirection.Input
                Command.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
                Command.Parameters.Add("@InvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
                Command.Parameters.Add("@NameSales", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
                Command.Parameters.Add("@MobileSales", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                Command.Parameters.Add("@MobileCustomer", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                Command.Parameters.Add("@AccCashID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                Command.Parameters.Add("@AccCheckID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                Command.Parameters.Add("@PaymentInv", SqlDbType.Money).Direction = ParameterDirection.Input
                Command.Parameters.Add("@RemainInv", SqlDbType.Money).Direction = ParameterDirection.Input
                Command.Parameters.Add("@AmountCash", SqlDbType.Money).Direction = ParameterDirection.Input
                Command.Parameters.Add("@AmountVBank", SqlDbType.Money).Direction = ParameterDirection.Input
                Command.Parameters.Add("@FrmValue", SqlDbType.Int).Direction = ParameterDirection.Input
                Command.Parameters.Add("@CheckNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                Command.Parameters.Add("@CheckDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                Command.Parameters.Add("@AddressSales", SqlDbType.NVarChar, 200).Direction = ParameterDirection.Input
                Command.Parameters.Add("@AddressCustomer", SqlDbType.NVarChar, 200).Direction = ParameterDirection.Input
                Command.Parameters.Add("@CardNoCustomer", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                Command.Parameters.Add("@PaymentAmount", SqlDbType.Money).Direction = ParameterDirection.Input
                Command.Parameters.Add("@RemainAmount", SqlDbType.Money).Direction = ParameterDirection.Input
                Command.Parameters.Add("@ChangeAmount", SqlDbType.Money).Direction = ParameterDirection.Input
                Command.Parameters.Add("@AccChangeID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input

                Command.Parameters.Add("@PointAmount", SqlDbType.Money).Direction = ParameterDirection.Input
                Command.Parameters.Add("@ComissCard", SqlDbType.Float).Direction = ParameterDirection.Input


                Command.Parameters.Add("@AmountCashNote", SqlDbType.NVarChar, 255).Direction = ParameterDirection.Input
                Command.Parameters.Add("@AmountVBankNote", SqlDbType.NVarChar, 255).Direction = ParameterDirection.Input
                Command.Parameters.Add("@ChangeAmountNote", SqlDbType.NVarChar, 255).Direction = ParameterDirection.Input
                Command.Parameters.Add("@AmountPointNote", SqlDbType.NVarChar, 255).Direction = ParameterDirection.Input
                Command.Parameters.Add("@RetunChangeID", SqlDbType.Int).Direction = ParameterDirection.Input

                Command.Parameters.Add("@RoundAmount", SqlDbType.Float).Direction = ParameterDirection.Input

                Command.Parameters.Add("@BankCardTypeID", SqlDbType.Int).Direction = ParameterDirection.Input
                Command.Parameters.Add("@BookingAmount", SqlDbType.Money).Direction = ParameterDirection.Input
                Command.Parameters.Add("@BookNoID", SqlDbType.Int).Direction = ParameterDirection.Input
                Command.Parameters.Add("@NetInvFc", SqlDbType.Float).Direction = ParameterDirection.Input

                Command.Parameters.Add("@Transfer", SqlDbType.Float).Direction = ParameterDirection.Input
                Command.Parameters.Add("@CurrencyID", SqlDbType.Int).Direction = ParameterDirection.Input

                ' For the other type, or when the dialog is off, slots 0 to 20 are zeroed first.
                ' This keeps payment figures from an earlier sale out of this row.
                If CmbTypeInvoice.SelectedIndex = 1 Or ShowPa = "False" Then
                    For I = 0 To 20
                        ObIn(I) = 0
                    Next
                End If

                Command.Parameters(0).Value = ModPointOfSales.BranchID
                Command.Parameters(1).Value = ModPointOfSales.FinancialID

                Command.Parameters(2).Value = TxtID.Text
                Command.Parameters(3).Value = TxtInvoiceNo.Text
                Command.Parameters(4).Value = ""
                Command.Parameters(5).Value = ""
                ' The customer mobile and address come from the NewMobieCu and NewAddreCu fields;
                ' the salesperson name, mobile and address stay empty.
                Command.Parameters(6).Value = NewMobieCu
                ' The cash account from slot 2 is written only when the cash amount in slot 0 is
                ' nonzero. The check account from slot 3 is written only when slot 1 is positive;
                ' otherwise each is 0.
                If ObIn(0) <> 0 Then
                    Command.Parameters(7).Value = ObIn(2)
                Else
                    Command.Parameters(7).Value = 0
                End If

                If ObIn(1) > 0 Then
                    Command.Parameters(8).Value = ObIn(3)
                Else
                    Command.Parameters(8).Value = 0
                End If

                Command.Parameters(9).Value = Val(ObIn(4))
                Command.Parameters(10).Value = Val(ObIn(5))

                ' For index 0 the cash amount is the dialog's slot 0. For the other type it is the
                ' whole net, so with a net of 150 AmountCash is 150.
                If CmbTypeInvoice.SelectedIndex = 0 Then
                    Command.Parameters(11).Value = Val(ObIn(0))
                Else
                    Command.Parameters(11).Value = Clsmain.GetDisNo(TxtNet.Text)
                End If
                Command.Parameters(12).Value = Val(ObIn(1))
                ' The payment row uses form value 1, not the header's 9.
                Command.Parameters(13).Value = 1
                Command.Parameters(14).Value = ""
                Command.Parameters(15).Value = ""
                Command.Parameters(16).Value = ""
                Command.Parameters(17).Value = NewAddreCu
                Command.Parameters(18).Value = TxtCardNo.Text

                Command.Parameters(19).Value = Val(ObIn(8))
                ' RemainAmount is slot 9 for index 0. For the other type it equals the net, so
                ' that 150 example also shows 150 remaining.
                If CmbTypeInvoice.SelectedIndex = 0 Then
                    Command.Parameters(20).Value = Val(ObIn(9))
                Else
                    Command.Parameters(20).Value = Clsmain.GetDisNo(TxtNet.Text)
                End If
                Command.Parameters(21).Value = Val(ObIn(6))
                Command.Parameters(22).Value = Val(ObIn(7))
                ' PointAmount takes slot 11 and ComissCard takes slot 10. Slots 12 to 18 are
                ' passed without Val, and 19 and 20 through Val.
                Command.Parameters(23).Value = Val(ObIn(11))
                Command.Parameters(24).Value = Val(ObIn(10))
                Command.Parameters(25).Value = ObIn(12)
                Command.Parameters(26).Value = ObIn(13)
                Command.Parameters(27).Value = ObIn(14)
                Command.Parameters(28).Value = ObIn(15)
                Command.Parameters(29).Value = ObIn(16)
                Command.Parameters(30).Value = ObIn(17)
                Command.Parameters(31).Value = ObIn(18)
                Command.Parameters(32).Value = Val(ObIn(19))


                Command.Parameters(33).Value = Val(ObIn(20))
                Command.Parameters(34).Value = 0
                Command.Parameters(35).Value = 0
                ' NetInvFc and Transfer are 0, and CurrencyID is sent as a database null.
                Command.Parameters(36).Value = DBNull.Value

                Count = Command.ExecuteNonQuery
                ' The commit comes before the payment row's Count is checked, so the invoice is
                ' saved even when that count is zero. In that case only the follow-up steps below
                ' are skipped.
                Tran.Commit()
                If Count > 0 Then
                    ' The log entry uses a fixed description, code 16 and the visible invoice
                    ' number for this branch.
                    Clsmain.SaveAllTransfer("إضافة فاتورة مبيعات", 16, 0, TxtInvoiceNo.Text, ModPointOfSales.BranchID)
                    ' Posting runs only when GetPostDoc reports it for form 9. It receives the
                    ' internal code and the parsed net.
                    If Clsmain.GetPostDoc("9") Then
                        Clsmain.ValdationPostDoc(9, TxtID.Text, Clsmain.GetDisNo(TxtNet.Text))
                    End If
                    BTNENABLEDTRUE()
                    Beep()
                    ' Printing happens before NEWRECORD, while the saved invoice's fields are
                    ' still on the form.
                    If PrintAuto Then
                        BTNPRINTED()
                    End If
                    ' NEWRECORD runs last and resets the form for the next sale.
                    NEWRECORD()

                End If

            Else
                ' A header insert that reports no rows jumps back to label 1. That retakes both
                ' numbers and repeats the whole save on a new connection and transaction.
                GoTo 1
            End If
        Catch ex As Exception
            ' Any exception up to the commit undoes the header, the lines and the payment
            ' together. The exception is shown, and the form keeps its entered data.
            If Tran.Connection IsNot Nothing Then Tran.Rollback()
            ' A committed transaction no longer has a connection, so an error raised after the
            ' commit skips the rollback. Such an error still reaches this message.
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
        ' Reached both after success and after a caught exception.
        Command.Dispose()
        Connection.Close()

    End Sub
#End Region

End Class
