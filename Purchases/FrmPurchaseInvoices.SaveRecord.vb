' Saves the purchase invoice shown on the form by calling stored procedures inside one SQL
' transaction. When editing, the procedures delete the existing invoice; in both cases they then
' insert the header, one detail row per grid line and a single payment row. Header values come
' from the form's controls and from form-level fields such as BranchID, FinancialID, X and the new
' provider values. After the commit, the method posts the document, logs the add or edit,
' refreshes the record list and sends notifications. It reloads the invoice last, so the form ends
' up showing what the database now holds.
Imports System.Data.SqlClient
Imports System.Drawing.Printing

Imports System.Net.WebRequestMethods
Imports System.Drawing.Drawing2D
Imports BasicData.ClsMain
Imports PointOfSales.ClsMain

Imports BasicData.SalesMoveClass
Imports BasicData.ClsMainAccounts
Imports Accounting.SalesMoveClassAccount
Imports Accounting.ClsMainAccount
Imports System.Data.SqlTypes
Imports Accounting.SqlDb
Imports System.Security.Cryptography
Imports System.Math
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class FrmPurchaseInvoices
    Inherits System.Windows.Forms.Form

    Public Sub SaveRecord()

        ' One command object is reused for all four procedures; its parameter collection is
        ' cleared and rebuilt before each new procedure, because every value is later set by
        ' position rather than by name.
        Dim cmd As SqlCommand

        Dim cn As New SqlConnection
        cn.ConnectionString = SqlConstring
        Dim NumberRowsAffected As Integer
        If cn.State = ConnectionState.Closed Then
            cn.Open()
        End If
        cmd = New SqlCommand
        cmd.Connection = cn
        Dim TRN As SqlTransaction
        ' The transaction covers the delete, header, detail and payment calls, so a failure
        ' anywhere before the commit also undoes the delete of an edited invoice.
        TRN = cn.BeginTransaction()
        cmd.Transaction = TRN
        cmd.CommandType = CommandType.StoredProcedure
        Try
            ' When X is True, the invoice whose code is in TxtID is deleted and later inserted
            ' again under the same code, so an edit is a delete plus a full reinsert. When X is
            ' False, a new code is taken from MaxRecord2 at label 1, which the retry further down
            ' jumps back to.
            If X = True Then
                cmd.CommandText = "Delete_AllInvioces"
                cmd.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
                cmd.Parameters(0).Value = CInt(TxtID.Text)
                NumberRowsAffected = cmd.ExecuteNonQuery()
            ElseIf X = False Then

1:              TxtID.Text = Clsmain.MaxRecord2("AllInvoices", "InvoiceCode")
                ' The invoice number is only generated when the box is read-only. A number the
                ' user typed is kept as entered. The lookup is scoped by form value 12, the branch
                ' and the financial period.
                If TxtInvoiceNo.ReadOnly = True Then
                    TxtInvoiceNo.Text = Clsmain.MaxRecord8("AllInvoices", "InvoiceID", "FrmValue", 12, "BranchID", BranchID, "FinancialID", FinancialID)
                End If
            End If

            ' Clearing is needed after the delete path, which already added @InvoiceCode at index
            ' 0; otherwise every index used below would point one parameter too early.
            cmd.Parameters.Clear()
            cmd.CommandText = "Insert_AllInvoices"
            cmd.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
            ' Each Add is followed by a write to the matching index, so adding, removing or
            ' reordering a parameter means renumbering every later index in this block.
            cmd.Parameters(0).Value = TxtID.Text
            cmd.Parameters.Add("@InvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(1).Value = TxtInvoiceNo.Text
            cmd.Parameters.Add("@CashierID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' CashierID gets the selected fund only for the first invoice type (index 0). Any
            ' other type sends 0.
            If CmbTypeInvoice.SelectedIndex = 0 Then
                cmd.Parameters(2).Value = CmbFund.SelectedValue
            Else
                cmd.Parameters(2).Value = 0
            End If

            cmd.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(3).Value = BranchID
            cmd.Parameters.Add("@PrCuID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' An empty provider box or a missing selection both send provider 0 instead of a null
            ' value.
            If CmbNameProvider.Text = "" Or CmbNameProvider.SelectedValue Is Nothing Then
                cmd.Parameters(4).Value = 0
            Else
                cmd.Parameters(4).Value = CmbNameProvider.SelectedValue
            End If
            cmd.Parameters.Add("@UserID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' A new invoice records the logged-in user. An edit keeps UserOldNo only when
            ' ChangeUserNo is the text "True", and otherwise also records the logged-in user.
            If X = False Then
                cmd.Parameters(5).Value = UserLoginID
            ElseIf ChangeUserNo = "True" Then
                cmd.Parameters(5).Value = UserOldNo
            Else
                cmd.Parameters(5).Value = UserLoginID
            End If
            cmd.Parameters.Add("@FinancialID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(6).Value = FinancialID
            cmd.Parameters.Add("@DueDate", SqlDbType.NVarChar, 20).Direction = ParameterDirection.Input
            ' For type index 0 the due date is left empty. For other types the customer's
            ' AccPeriod is added in days to the invoice date. For example, an AccPeriod of 30
            ' gives a due date 30 days after DTInvoice, formatted as yyyy/MM/dd.
            If CmbTypeInvoice.SelectedIndex = 0 Then
                cmd.Parameters(7).Value = ""
            Else
                Try
                    ' Val turns a missing or non-numeric period into 0, which makes the due date
                    ' equal the invoice date. If the lookup or the date arithmetic throws, the
                    ' catch below stores the raw invoice date text instead.
                    Dim CustPeriod As String = Val(Clsmain.GetEnter8("ViewChartOfAccountCustomer", "AccPeriod", "ProviderCustomerID", CmbNameProvider.SelectedValue, "BranchID", BranchID, "FrmValueCust", "1"))
                    cmd.Parameters(7).Value = Format(DateAdd("d", CInt(CustPeriod), DTInvoice.Text), "yyyy/MM/dd")
                Catch ex As Exception
                    cmd.Parameters(7).Value = DTInvoice.Text
                End Try
            End If
            cmd.Parameters.Add("@ProvInvNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(8).Value = TxtProvNo.Text
            cmd.Parameters.Add("@ProvInvDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(9).Value = DtProvdDate.Text

            cmd.Parameters.Add("@DateGr", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(10).Value = DTInvoice.Text
            cmd.Parameters.Add("@DateHi", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            ' The second date column is filled by ConvertDateCalendarH when CalnderID is 0 and by
            ' ConvertDateCalendarG for any other value, always starting from the same DTInvoice
            ' text.
            If CalnderID = 0 Then
                cmd.Parameters(11).Value = Clsmain.ConvertDateCalendarH(DTInvoice.Text)
            Else
                cmd.Parameters(11).Value = Clsmain.ConvertDateCalendarG(DTInvoice.Text)
            End If

            cmd.Parameters.Add("@TotalInv", SqlDbType.Money).Direction = ParameterDirection.Input
            ' Total, discount and net pass through GetDisNo before going to the money parameters,
            ' as the tax total and payment amounts do further down.
            cmd.Parameters(12).Value = Clsmain.GetDisNo(TxtTotals.Text)
            cmd.Parameters.Add("@DiscountInv", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters(13).Value = Clsmain.GetDisNo(TxtDiscountAmount.Text)
            cmd.Parameters.Add("@NetInv", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters(14).Value = Clsmain.GetDisNo(TxtNet.Text)
            cmd.Parameters.Add("@Note", SqlDbType.NText).Direction = ParameterDirection.Input
            cmd.Parameters(15).Value = TxtNote.Text
            cmd.Parameters.Add("@Done", SqlDbType.Bit).Direction = ParameterDirection.Input
            cmd.Parameters(16).Value = False

            cmd.Parameters.Add("@UpdatePrice", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(17).Value = CmbUpdatePrice.SelectedIndex
            cmd.Parameters.Add("@PayType", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(18).Value = CmbTypeInvoice.SelectedIndex
            cmd.Parameters.Add("@OrderPurchase", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(19).Value = Val(TxtOrderNo.Text)
            cmd.Parameters.Add("@FrmValue", SqlDbType.Int).Direction = ParameterDirection.Input
            ' Form value 12 tags this row as coming from this form. The same 12 is used for number
            ' generation, posting checks, the movement lookup and the list refill below, so it
            ' must stay consistent across all of them.
            cmd.Parameters(20).Value = 12
            cmd.Parameters.Add("@CustomerName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            cmd.Parameters(21).Value = CmbNameProvider.Text
            cmd.Parameters.Add("@PriceID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(22).Value = 1
            cmd.Parameters.Add("@QutationID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' QutationID receives the payment-method index from CmbPayments, the same index that
            ' later decides between the cash and bank amounts.
            cmd.Parameters(23).Value = CmbPayments.SelectedIndex
            cmd.Parameters.Add("@ReturnInvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(24).Value = 0

            cmd.Parameters.Add("@DateEnd", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(25).Value = ""
            cmd.Parameters.Add("@SalesManCode", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(26).Value = 0
            cmd.Parameters.Add("@Bookmark", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(27).Value = False
            cmd.Parameters.Add("@PofitInvoice", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters(28).Value = 0
            cmd.Parameters.Add("@BonusPercent", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters(29).Value = 0
            cmd.Parameters.Add("@CopyNo", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(30).Value = 0
            cmd.Parameters.Add("@TimeIN", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(31).Value = TxtTime.Text

            cmd.Parameters.Add("@CostCenterID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(32).Value = CmbCostCenter.SelectedValue
            cmd.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(33).Value = 0
            cmd.Parameters.Add("@CarID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(34).Value = 0
            cmd.Parameters.Add("@EmployeeID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(35).Value = 0
            cmd.Parameters.Add("@PostionID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(36).Value = 0

            cmd.Parameters.Add("@DeliveryID ", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(37).Value = 0
            cmd.Parameters.Add("@PointActive", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(38).Value = 0
            cmd.Parameters.Add("@OrderPosNo", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(39).Value = 0
            cmd.Parameters.Add("@TablePosNo", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(40).Value = 0
            cmd.Parameters.Add("@TypeOrderPos", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(41).Value = 0
            cmd.Parameters.Add("@TypeReturn", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(42).Value = 0
            cmd.Parameters.Add("@DateDelivery", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(43).Value = ""
            cmd.Parameters.Add("@TimeDelivery", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(44).Value = ""
            cmd.Parameters.Add("@BookingID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(45).Value = 0

            cmd.Parameters.Add("@TaxAmount", SqlDbType.Money).Direction = ParameterDirection.Input
            ' Only the tax total is taken from the form here. The tax percentage is sent as 0 and
            ' the tax number comes from the form-level TaxNoPr.
            cmd.Parameters(46).Value = Clsmain.GetDisNo(TxtTaxTotal.Text)
            cmd.Parameters.Add("@PerTaxAmount", SqlDbType.Float).Direction = ParameterDirection.Input
            cmd.Parameters(47).Value = 0
            cmd.Parameters.Add("@PCTaxNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(48).Value = TaxNoPr
            cmd.Parameters.Add("@CustPoint", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters(49).Value = 0
            cmd.Parameters.Add("@PreparationID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(50).Value = 0
            cmd.Parameters.Add("@WaybillNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(51).Value = ""
            cmd.Parameters.Add("@QrCode", SqlDbType.Image).Direction = ParameterDirection.Input
            cmd.Parameters(52).Value = DBNull.Value

            ' The insert result is checked only for a new invoice. An edit that affects no rows
            ' carries on to the details.
            NumberRowsAffected = cmd.ExecuteNonQuery()
            If NumberRowsAffected <= 0 Then
                If X = False Then
                    If TxtInvoiceNo.ReadOnly = True Then
                        GoTo 1
                    Else
                        ' A typed invoice number is not replaced. The transaction is undone and
                        ' the method returns without a message, after cleaning up itself because
                        ' it skips the disposal at the end.
                        TRN.Rollback()
                        cmd.Dispose()
                        cn.Close()
                        Exit Sub
                    End If
                End If
            End If
            ' Detail parameters are added once, and then only their values change per grid row, so
            ' each row costs one procedure call with the same parameter list.
            cmd.Parameters.Clear()
            cmd.CommandText = "Insert_AllInvoicesDetails"
            cmd.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@ItemID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@UnitID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@WarehouseID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@Quantity", SqlDbType.Float).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@QuantityBouns", SqlDbType.Float).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@QuantityFull", SqlDbType.Float).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@Price", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@TotalDetails", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@DiscountDetails", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@NetDetails", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@CostPrice", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@OtherPrice", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@OfferItem", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@ProductItem", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@SerialNo", SqlDbType.NText).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@NotesItem", SqlDbType.NText).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@TaxDetails", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@TaxPerItem", SqlDbType.Float).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@ItemSpID ", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@UnitSpID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@QuantitySpFull", SqlDbType.Float).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@EmployeeID ", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@ComisEmp", SqlDbType.Float).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@BatchNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input

            cmd.Parameters.Add("@SpecialNo", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@SpeciaQty", SqlDbType.Float).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@SpeciaPrice", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@SpeciaState", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input

            Dim row As DataGridViewRow
            For Each row In DGVINVOICE.Rows
                ' The grid's blank entry row is skipped. For every other row, a cell whose Value
                ' is Nothing makes ToString throw, which lands in the catch and rolls back the
                ' whole save.
                If row.IsNewRow = False Then
                    cmd.Parameters(0).Value = TxtID.Text
                    cmd.Parameters(1).Value = row.Cells("ItemID").Value.ToString
                    cmd.Parameters(2).Value = row.Cells("UnitID").Value.ToString
                    cmd.Parameters(3).Value = row.Cells("WarehouseID").Value.ToString
                    ' Val reads only the leading numeric part of the text and returns 0 when there
                    ' is none. For example, "12abc" becomes 12 and an empty cell text becomes 0.
                    cmd.Parameters(4).Value = Val(row.Cells("Quantity").Value)
                    cmd.Parameters(5).Value = Val(row.Cells("QuantityBouns").Value)
                    cmd.Parameters(6).Value = Val(row.Cells("QuantityFull").Value)
                    cmd.Parameters(7).Value = Val(row.Cells("Price").Value.ToString)
                    cmd.Parameters(8).Value = Val(row.Cells("TotalDetails").Value.ToString)
                    cmd.Parameters(9).Value = Val(row.Cells("DiscountDetails").Value.ToString)
                    cmd.Parameters(10).Value = Val(row.Cells("NetDetails").Value.ToString)
                    cmd.Parameters(11).Value = Val(row.Cells("CostPrice").Value.ToString)
                    ' OtherPrice and the special-item, employee and commission fields below are
                    ' always sent as 0 or empty from this form; only BatchNo among the later
                    ' fields comes from the grid.
                    cmd.Parameters(12).Value = 0
                    cmd.Parameters(13).Value = row.Cells("OfferItem").Value.ToString
                    cmd.Parameters(14).Value = row.Cells("ProductItem").Value.ToString
                    cmd.Parameters(15).Value = row.Cells("SerialNo").Value.ToString
                    cmd.Parameters(16).Value = row.Cells("NotesItem").Value.ToString
                    cmd.Parameters(17).Value = Val(row.Cells("TaxDetails").Value.ToString)
                    cmd.Parameters(18).Value = Val(row.Cells("TaxPerItem").Value.ToString)
                    cmd.Parameters(19).Value = ""
                    cmd.Parameters(20).Value = 0
                    cmd.Parameters(21).Value = 0
                    cmd.Parameters(22).Value = 0
                    cmd.Parameters(23).Value = 0

                    cmd.Parameters(24).Value = row.Cells("BatchNo").Value.ToString
                    cmd.Parameters(25).Value = 0
                    cmd.Parameters(26).Value = 0
                    cmd.Parameters(27).Value = 0
                    cmd.Parameters(28).Value = ""
                    NumberRowsAffected = cmd.ExecuteNonQuery()

                End If
            Next
            cmd.Parameters.Clear()

            ' Exactly one payment row is written per invoice. PaymentInv is always the full net
            ' and RemainInv is always 0.
            cmd.CommandText = "Insert_AllInvoicesPayment"
            cmd.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@FinancialID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@InvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@NameSales", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@MobileSales", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@MobileCustomer", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@AccCashID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@AccCheckID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@PaymentInv", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@RemainInv", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@AmountCash", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@AmountVBank", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@FrmValue", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@CheckNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@CheckDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@AddressSales", SqlDbType.NVarChar, 200).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@AddressCustomer", SqlDbType.NVarChar, 200).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@CardNoCustomer", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@PaymentAmount", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@RemainAmount", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@ChangeAmount", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@AccChangeID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@PointAmount", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@ComissCard", SqlDbType.Float).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@AmountCashNote", SqlDbType.NVarChar, 255).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@AmountVBankNote", SqlDbType.NVarChar, 255).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@ChangeAmountNote", SqlDbType.NVarChar, 255).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@AmountPointNote", SqlDbType.NVarChar, 255).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@RetunChangeID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@RoundAmount", SqlDbType.Float).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@BankCardTypeID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@BookingAmount", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@BookNoID", SqlDbType.Int).Direction = ParameterDirection.Input

            cmd.Parameters.Add("@NetInvFc", SqlDbType.Float).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@Transfer", SqlDbType.Float).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@CurrencyID", SqlDbType.Int).Direction = ParameterDirection.Input

            cmd.Parameters(0).Value = BranchID
            cmd.Parameters(1).Value = FinancialID
            cmd.Parameters(2).Value = TxtID.Text
            cmd.Parameters(3).Value = TxtInvoiceNo.Text
            cmd.Parameters(4).Value = ""
            cmd.Parameters(5).Value = ""
            ' The customer mobile, address and card number come from form-level fields rather than
            ' from controls on the form.
            cmd.Parameters(6).Value = NewMobiePr
            cmd.Parameters(7).Value = 0
            cmd.Parameters(8).Value = 0
            cmd.Parameters(9).Value = Clsmain.GetDisNo(TxtNet.Text)
            cmd.Parameters(10).Value = 0
            ' The payment index decides where the net amount goes. Index 0 puts it all in
            ' AmountCash and index 1 puts it all in AmountVBank. For example, a net of 500 with
            ' index 1 gives AmountCash 0 and AmountVBank 500. Any other index leaves both at 0.
            If CmbPayments.SelectedIndex = 0 Then
                cmd.Parameters(11).Value = Clsmain.GetDisNo(TxtNet.Text)
            Else
                cmd.Parameters(11).Value = 0
            End If
            If CmbPayments.SelectedIndex = 1 Then
                cmd.Parameters(12).Value = Clsmain.GetDisNo(TxtNet.Text)
            Else
                cmd.Parameters(12).Value = 0
            End If
            ' The payment row is tagged with form value 2, unlike the 12 used for the header.
            cmd.Parameters(13).Value = 2
            cmd.Parameters(14).Value = TxtCheckNo.Text
            cmd.Parameters(15).Value = DtCheck.Text
            cmd.Parameters(16).Value = ""
            cmd.Parameters(17).Value = NewAddrePr
            cmd.Parameters(18).Value = NewCardNo
            cmd.Parameters(19).Value = 0
            cmd.Parameters(20).Value = 0
            cmd.Parameters(21).Value = 0
            cmd.Parameters(22).Value = 0
            cmd.Parameters(23).Value = 0
            cmd.Parameters(24).Value = 0
            cmd.Parameters(25).Value = ""
            cmd.Parameters(26).Value = ""
            cmd.Parameters(27).Value = ""
            cmd.Parameters(28).Value = ""
            cmd.Parameters(29).Value = 0
            cmd.Parameters(30).Value = 0
            cmd.Parameters(31).Value = 0
            cmd.Parameters(32).Value = 0
            cmd.Parameters(33).Value = 0

            ' The foreign-currency net goes through GetDisNo. The transfer rate is rounded to four
            ' decimals, so 1.234567 is sent as 1.2346.
            cmd.Parameters(34).Value = Clsmain.GetDisNo(TxtNetCurr.Text)
            cmd.Parameters(35).Value = Math.Round(Val(TxtPriceTransfer.Text), 4)
            cmd.Parameters(36).Value = CmbCurr.SelectedValue

            ' NumberRowsAffected now holds only the payment insert's count, and that count alone
            ' decides whether the follow-up steps below run.
            NumberRowsAffected = cmd.ExecuteNonQuery()
            ' The commit happens before any follow-up step, so an error raised from here on shows
            ' a message but leaves the invoice saved.
            TRN.Commit()

            If NumberRowsAffected > 0 Then
                ' The document is validated for posting when posting is on for form 12. It is also
                ' validated when a movement entry already exists for this invoice number, branch,
                ' period and type 12. When neither holds, no posting call is made.
                If Clsmain.GetPostDoc("12") = True Then
                    Clsmain.ValdationPostDoc(12, TxtID.Text, Clsmain.GetDisNo(TxtNet.Text))
                ElseIf Clsmain.GetEnter10("ViewMovementsEntry", "MoveID", "DocNo", TxtInvoiceNo.Text, "BranchID", BranchID, "FinancialID", FinancialID, "GaneralType", 12).ToString <> "" Then
                    Clsmain.ValdationPostDoc(12, TxtID.Text, Clsmain.GetDisNo(TxtNet.Text))
                End If
                ' Locking the number box makes a later save of this record take the auto-number
                ' path if it is ever regenerated.
                TxtInvoiceNo.ReadOnly = True
                BTNENABLEDTRUE()

                ' A new invoice is logged with action code 0, the invoice list is refilled, and
                ' the form moves to the last record. An edit is logged with action code 1 together
                ' with the amount, record count and date captured before editing alongside the
                ' current values, and then the list jumps to this invoice number.
                If X = False Then
                    Clsmain.SaveAllTransfer("إضافة فاتوره مشتريات", 18, 0, TxtInvoiceNo.Text, BranchID)
                    Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", "12", LisNo, TxtInvoiceNo.Text, PermissionString)
                    BTNLASTRECORD()
                    Beep()
                Else
                    Clsmain.SaveAllTransferDoc("تعديل فاتوره مشتريات", 18, 1, TxtInvoiceNo.Text, BranchID, Clsmain.GetDisNo(AmountBefer), Clsmain.GetDisNo(TxtNet.Text), RecordBefer, DGVINVOICE.Rows.Count, DateBefer, DTInvoice.Text)
                    LisNo.Text = TxtInvoiceNo.Text
                    ListNoShow()
                End If
                ' SMS and e-mail sending are both called with "20" after every successful add or
                ' edit.
                SendMobile("20")
                SendEmails("20")
                ' Item prices are updated only when the form-level UpdatePr holds the text "True".
                If UpdatePr = "True" Then
                    UpdatePriceItems()
                End If
                BtnNew.Focus()
                ' Reloading last makes the form show the stored invoice after all the posting and
                ' logging calls have run.
                GetDataInvoice()
            End If
        Catch ex As Exception

            ' After a commit or rollback the transaction's Connection becomes Nothing. This check
            ' therefore rolls back only when the failure happened before the commit, and lets
            ' errors from the follow-up steps through without a second rollback.
            If TRN.Connection IsNot Nothing Then TRN.Rollback()
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try

        ' Both the success path and the caught-error path end here. Only the early exit for a
        ' typed invoice number cleans up on its own.
        cmd.Dispose()
        cn.Close()
    End Sub
End Class
