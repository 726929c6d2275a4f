' Saves the sales invoice on screen in one SqlTransaction, calling stored procedures in a fixed
' order. The order is: an optional delete of the existing invoice, one header insert, one detail
' insert per grid row, then one payment insert. A split-payment dialog can run first and cancel
' the save through the shared Undo field. For the payment rows it leaves its amounts in the ObIn
' array, which this method zeroes for every other payment choice. After the commit, the method
' posts the document, writes an audit entry, refreshes the list, sends notifications and
' optionally prints. The numbering rule depends on X and on whether TxtInvoiceNo is read-only, and
' the same two values decide whether a failed header insert is retried or abandoned.
Imports System.Data.Sql
Imports System.IO.Ports
Imports System.Drawing.Imaging
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class FrmSalesInvoices
    Inherits Form

    ''' <summary>
    ''' Takes no arguments and returns nothing: it reads form controls and class-level fields,
    ''' writes to the database, and reports any exception in a message box instead of rethrowing it.
    ''' </summary>
    Sub SaveRecord()

        ' The dialog opens only when CmbTypeInvoice is at index 0 and CmbPayments is at index 3,
        ' and it runs before any connection is opened. A cancelled dialog therefore leaves nothing
        ' to roll back.
        If CmbTypeInvoice.SelectedIndex = 0 And CmbPayments.SelectedIndex = 3 Then
            Dim frm11 As New FrmPaymentInvoice
            ' The dialog gets the same net amount that is later stored in @NetInv, converted from
            ' display text by GetDisNo.
            frm11.NetInvP = Clsmain.GetDisNo(TxtNet.Text)
            frm11.AccFIDP = CmbFund.SelectedValue
            frm11.BookIDP = Val(TxtBookID.Text)
            ' When X is False the invoice has no code yet, because MaxRecord2 assigns one only
            ' after the dialog closes, so the dialog receives an empty string.
            If X = False Then
                frm11.InvoiceNoP = ""
            Else
                frm11.InvoiceNoP = TxtID.Text
            End If
            frm11.ShowDialog()
            ' Undo is read once the modal dialog returns; "1" aborts the save. It is cleared first
            ' so that a later call to SaveRecord is not cancelled by the old value.
            If Undo = "1" Then
                Undo = ""
                Exit Sub
            End If
        End If
        '--------------------------------------------------------------
        Dim CN As New SqlConnection
        CN.ConnectionString = SqlConstring

        If CN.State = ConnectionState.Closed Then
            CN.Open()
        End If

        Dim CMD As New SqlCommand
        Dim ii As Integer
        Dim TR As SqlTransaction
        CMD.Connection = CN
        ' The transaction starts before any command runs, and the single CMD object is bound to
        ' it. As a result the delete, header, details and payment inserts commit or roll back
        ' together. ADO.NET rejects commands on a connection with a pending transaction unless
        ' Transaction is set.
        TR = CN.BeginTransaction
        CMD.Transaction = TR


        ' Every step is a stored procedure, so CommandType is set once and only CommandText and
        ' the parameters change between steps.
        CMD.CommandType = CommandType.StoredProcedure
        Try
            ' When X is True the stored invoice is deleted by its InvoiceCode and then re-inserted
            ' below under the same code, so an edit is a delete plus an insert. If any later step
            ' throws, the rollback brings back the deleted rows.
            If X = True Then
                CMD.CommandText = "Delete_AllInvioces"
                '------------------------------------------------------------------------------------
                CMD.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
                ' CInt throws on a blank or non-numeric TxtID. The exception lands in the Catch
                ' and the save is rolled back before anything is written.
                CMD.Parameters(0).Value = CInt(TxtID.Text)
                '-------------------------------------------------------------------------
                ii = CMD.ExecuteNonQuery()
            End If

            ' Only when X is False are numbers generated. The code comes from MaxRecord2 over
            ' AllInvoices.InvoiceCode, and the visible invoice number is regenerated only when
            ' TxtInvoiceNo is read-only; otherwise the number the user typed is kept.
            If X = False Then
' Re-entry point used when the header insert affects no rows for a new invoice; both numbers are
' then recomputed before the insert runs again.
Addmax:
                TxtID.Text = Clsmain.MaxRecord2("AllInvoices", "InvoiceCode")
                If TxtInvoiceNo.ReadOnly = True Then
                    ' The number lookup is filtered by FrmValue "9", the current branch and the
                    ' current financial year, which matches the 9, BranchID and FinancialID stored
                    ' on the header below.
                    TxtInvoiceNo.Text = Clsmain.MaxRecord8("AllInvoices", "InvoiceID", "FrmValue", "9", "BranchID", BranchID, "FinancialID", FinancialID)
                End If


            End If
            ' Clearing is required because header parameters are addressed by position from index
            ' 0; any leftover delete parameter would shift every index.
            CMD.Parameters.Clear()

            ' Each Add is immediately followed by setting Parameters(n), so n must equal the count
            ' of parameters added before it. Inserting a parameter shifts indexes 10, 14, 31 and
            ' 46, which are read back when the QR value is built.
            CMD.CommandText = "Insert_AllInvoices"
            '------------------------------------------------------------------------------------
            CMD.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(0).Value = TxtID.Text

            CMD.Parameters.Add("@InvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(1).Value = TxtInvoiceNo.Text
            CMD.Parameters.Add("@CashierID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' A cashier fund is stored only for invoice type index 0; every other type stores 0.
            If CmbTypeInvoice.SelectedIndex = 0 Then
                CMD.Parameters(2).Value = CmbFund.SelectedValue
            Else
                CMD.Parameters(2).Value = 0
            End If
            CMD.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(3).Value = BranchID
            CMD.Parameters.Add("@PrCuID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' The customer ID is 0 when the combo is empty or nothing is selected from its list. A
            ' name typed without a selection still reaches @CustomerName, with ID 0.
            If CmbNameCustomers.Text = "" Or CmbNameCustomers.SelectedValue Is Nothing Then
                CMD.Parameters(4).Value = 0
            Else
                CMD.Parameters(4).Value = CmbNameCustomers.SelectedValue

            End If

            CMD.Parameters.Add("@UserID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' A new invoice records the logged-in user. An edit keeps UserOldNo only when
            ' ChangeUserNo holds the string "True"; otherwise the editing user replaces it.
            If X = False Then
                CMD.Parameters(5).Value = UserLoginID
            Else
                If ChangeUserNo = "True" Then
                    CMD.Parameters(5).Value = UserOldNo
                Else
                    CMD.Parameters(5).Value = UserLoginID
                End If
            End If
            CMD.Parameters.Add("@FinancialID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(6).Value = FinancialID
            CMD.Parameters.Add("@DueDate", SqlDbType.NVarChar, 20).Direction = ParameterDirection.Input
            ' Type index 0 stores an empty due date. Other types add the customer's AccPeriod, as
            ' days, to the invoice date. For example, an AccPeriod of 30 gives a due date 30 days
            ' after DTInvoice, formatted yyyy/MM/dd.
            If CmbTypeInvoice.SelectedIndex = 0 Then
                CMD.Parameters(7).Value = ""
            Else
                Try
                    Dim Cust4 As String
                    ' Val turns a missing or non-numeric AccPeriod into 0, which makes the due
                    ' date equal to the invoice date.
                    Cust4 = Val(Clsmain.GetEnter8("ViewChartOfAccountCustomer", "AccPeriod", "ProviderCustomerID", CmbNameCustomers.SelectedValue, "BranchID", BranchID, "FrmValueCust", "0"))
                    CMD.Parameters(7).Value = Format(DateAdd("d", CInt(Cust4), DTInvoice.Text), "yyyy/MM/dd")
                Catch ex As Exception
                    ' Any failure in the lookup or in the date arithmetic falls back to the raw
                    ' invoice date text instead of aborting the save.
                    CMD.Parameters(7).Value = DTInvoice.Text
                End Try

            End If
            CMD.Parameters.Add("@ProvInvNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters(8).Value = TxtSalesmanNo.Text
            CMD.Parameters.Add("@ProvInvDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            ' The salesman invoice date is stored only when a salesman is selected; a
            ' SelectedValue of 0 stores an empty string.
            If CmbNameSalesman.SelectedValue = 0 Then
                CMD.Parameters(9).Value = ""
            Else
                CMD.Parameters(9).Value = DTSalesman.Text
            End If

            CMD.Parameters.Add("@DateGr", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters(10).Value = DTInvoice.Text
            CMD.Parameters.Add("@DateHi", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            ' The second date column holds the invoice date converted by the helper that CalnderID
            ' selects: ConvertDateCalendarH for 0, ConvertDateCalendarG for any other value.
            If CalnderID = 0 Then
                CMD.Parameters(11).Value = Clsmain.ConvertDateCalendarH(DTInvoice.Text)
            Else
                CMD.Parameters(11).Value = Clsmain.ConvertDateCalendarG(DTInvoice.Text)
            End If
            ' Header amounts are converted with GetDisNo from formatted text boxes, while grid
            ' amounts further down use Val.
            CMD.Parameters.Add("@TotalInv", SqlDbType.Money).Direction = ParameterDirection.Input
            CMD.Parameters(12).Value = Clsmain.GetDisNo(TxtTotals.Text)
            CMD.Parameters.Add("@DiscountInv", SqlDbType.Money).Direction = ParameterDirection.Input
            CMD.Parameters(13).Value = Clsmain.GetDisNo(TxtDiscountAmount.Text)
            CMD.Parameters.Add("@NetInv", SqlDbType.Money).Direction = ParameterDirection.Input
            CMD.Parameters(14).Value = Clsmain.GetDisNo(TxtNet.Text)
            CMD.Parameters.Add("@Note", SqlDbType.NText).Direction = ParameterDirection.Input
            CMD.Parameters(15).Value = TxtNote.Text

            CMD.Parameters.Add("@Done", SqlDbType.Bit).Direction = ParameterDirection.Input
            CMD.Parameters(16).Value = False
            CMD.Parameters.Add("@UpdatePrice", SqlDbType.Int).Direction = ParameterDirection.Input
            ' The raw combo indexes are stored, so the item order in CmbPayments, CmbTypeInvoice
            ' and CmbPrice is part of the stored data.
            CMD.Parameters(17).Value = CmbPayments.SelectedIndex
            CMD.Parameters.Add("@PayType", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(18).Value = CmbTypeInvoice.SelectedIndex
            CMD.Parameters.Add("@OrderPurchase", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(19).Value = Val(TxtQutNo.Text)
            CMD.Parameters.Add("@FrmValue", SqlDbType.Int).Direction = ParameterDirection.Input
            ' The constant 9 must stay equal to the "9" used for numbering, for posting and for
            ' the movement lookup after the commit, or those steps will not find this invoice.
            CMD.Parameters(20).Value = 9
            CMD.Parameters.Add("@CustomerName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            CMD.Parameters(21).Value = CmbNameCustomers.Text
            CMD.Parameters.Add("@PriceID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(22).Value = CmbPrice.SelectedIndex
            CMD.Parameters.Add("@QutationID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(23).Value = CmbBranchCustomer.SelectedValue

            CMD.Parameters.Add("@ReturnInvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(24).Value = 0
            CMD.Parameters.Add("@DateEnd", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters(25).Value = ""
            CMD.Parameters.Add("@SalesManCode", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(26).Value = CmbNameSalesman.SelectedValue
            CMD.Parameters.Add("@Bookmark", SqlDbType.Int).Direction = ParameterDirection.Input
            ' False is sent to an Int parameter, so the value stored is 0.
            CMD.Parameters(27).Value = False
            '-------------------------------------------------------------
            CMD.Parameters.Add("@PofitInvoice", SqlDbType.Money).Direction = ParameterDirection.Input
            CMD.Parameters(28).Value = 0
            CMD.Parameters.Add("@BonusPercent", SqlDbType.Money).Direction = ParameterDirection.Input
            CMD.Parameters(29).Value = 0
            CMD.Parameters.Add("@CopyNo", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(30).Value = 0
            '-------------------------------------------------------------------------
            CMD.Parameters.Add("@TimeIN", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters(31).Value = TxtTime.Text

            CMD.Parameters.Add("@CostCenterID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(32).Value = CmbCostCenter.SelectedValue

            CMD.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters(33).Value = 0

            CMD.Parameters.Add("@CarID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(34).Value = CmbCarName.SelectedValue
            CMD.Parameters.Add("@EmployeeID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters(35).Value = 0

            CMD.Parameters.Add("@PostionID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(36).Value = Val(TxtDepID.Text)
            CMD.Parameters.Add("@DeliveryID ", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(37).Value = 0
            CMD.Parameters.Add("@PointActive", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(38).Value = 0
            CMD.Parameters.Add("@OrderPosNo", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(39).Value = Val(TxtOrderPOs.Text)
            CMD.Parameters.Add("@TablePosNo", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(40).Value = Val(TxtTablePos.Text)
            CMD.Parameters.Add("@TypeOrderPos", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(41).Value = Val(TxtTypePOS.Text)
            CMD.Parameters.Add("@TypeReturn", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(42).Value = Val(TxtTypeClose.Text)

            CMD.Parameters.Add("@DateDelivery", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters(43).Value = BooKDate

            CMD.Parameters.Add("@TimeDelivery", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters(44).Value = BookTime

            CMD.Parameters.Add("@BookingID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(45).Value = Val(TxtBookID.Text)

            CMD.Parameters.Add("@TaxAmount", SqlDbType.Money).Direction = ParameterDirection.Input
            CMD.Parameters(46).Value = Clsmain.GetDisNo(TxtTaxTotal.Text)
            CMD.Parameters.Add("@PerTaxAmount", SqlDbType.Float).Direction = ParameterDirection.Input
            CMD.Parameters(47).Value = 0
            CMD.Parameters.Add("@PCTaxNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters(48).Value = TaxNoCu
            CMD.Parameters.Add("@CustPoint", SqlDbType.Money).Direction = ParameterDirection.Input
            ' GetPointCustomer is evaluated while the header is being built, so its value is the
            ' one stored with the invoice.
            CMD.Parameters(49).Value = GetPointCustomer()
            CMD.Parameters.Add("@PreparationID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(50).Value = Val(TxtPreparaNo.Text)
            CMD.Parameters.Add("@WaybillNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters(51).Value = WaybillNo
            CMD.Parameters.Add("@QrCode", SqlDbType.Image).Direction = ParameterDirection.Input
            ' The QR value is built from ObInformation(2) and (3), a timestamp, the net (parameter
            ' 14) and the tax (parameter 46). The timestamp joins the date in parameter 10 with
            ' the time in parameter 31 as yyyy-MM-dd HH:mm:ss. If DTInvoice or TxtTime cannot be
            ' parsed, Convert.ToDateTime throws and the whole save rolls back.
            CMD.Parameters(52).Value = ClsTlv.toQrCode(ObInformation(2), ObInformation(3), Format(Convert.ToDateTime(CMD.Parameters(10).Value), "yyyy-MM-dd") + " " + Format(Convert.ToDateTime(CMD.Parameters(31).Value), "HH:mm:ss"), CMD.Parameters(14).Value, CMD.Parameters(46).Value)

            ' ii receives the affected-row count reported for the header insert; the only place it
            ' is tested is the retry check that follows.
            ii = CMD.ExecuteNonQuery()

            ' The check applies only to new invoices. With generated numbers the code jumps back
            ' to take fresh ones and repeat the header insert. With a typed number the save is
            ' rolled back and abandoned without any message. For X True the result is not checked.
            If ii <= 0 Then
                If X = False Then
                    If TxtInvoiceNo.ReadOnly = True Then
                        GoTo Addmax
                    Else
                        TR.Rollback()
                        CMD.Dispose()
                        CN.Close()
                        Exit Sub
                    End If
                End If
            End If

            ' Detail parameters are added once, in the positional order used inside the loop; each
            ' row only overwrites their values before executing.
            CMD.Parameters.Clear()
            '-------------------------------------------------------------------------
            CMD.CommandText = "Insert_AllInvoicesDetails"

            CMD.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input

            CMD.Parameters.Add("@ItemID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input

            CMD.Parameters.Add("@UnitID", SqlDbType.Int).Direction = ParameterDirection.Input

            CMD.Parameters.Add("@WarehouseID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@Quantity", SqlDbType.Float).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@QuantityBouns", SqlDbType.Float).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@QuantityFull", SqlDbType.Float).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@Price", SqlDbType.Money).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@TotalDetails", SqlDbType.Money).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@DiscountDetails", SqlDbType.Money).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@NetDetails", SqlDbType.Money).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@CostPrice", SqlDbType.Money).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@OtherPrice", SqlDbType.Money).Direction = ParameterDirection.Input

            CMD.Parameters.Add("@OfferItem", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@ProductItem", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@SerialNo", SqlDbType.NText).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@NotesItem", SqlDbType.NText).Direction = ParameterDirection.Input

            CMD.Parameters.Add("@TaxDetails", SqlDbType.Money).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@TaxPerItem", SqlDbType.Float).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@ItemSpID ", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@UnitSpID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@QuantitySpFull", SqlDbType.Float).Direction = ParameterDirection.Input

            CMD.Parameters.Add("@EmployeeID ", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@ComisEmp", SqlDbType.Float).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@BatchNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input

            CMD.Parameters.Add("@SpecialNo", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@SpeciaQty", SqlDbType.Float).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@SpeciaPrice", SqlDbType.Money).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@SpeciaState", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            ' One Insert_AllInvoicesDetails call is made per filled grid row, and the placeholder
            ' new row is skipped. Cells read through .ToString must hold a value: a Nothing cell
            ' throws, and the Catch rolls back the entire invoice.
            For Each rows As DataGridViewRow In DGVINVOICE.Rows

                If rows.IsNewRow = False Then

                    ' Every detail row is keyed to the same TxtID code as the header, so on an
                    ' edit the rows re-inserted here replace the ones deleted at the start.
                    CMD.Parameters(0).Value = TxtID.Text


                    CMD.Parameters(1).Value = rows.Cells("ItemID").Value.ToString
                    CMD.Parameters(2).Value = rows.Cells("UnitID").Value.ToString
                    CMD.Parameters(3).Value = rows.Cells("WarehouseID").Value.ToString
                    ' Val returns 0 for a blank or non-numeric cell and reads only the leading
                    ' number, so "12.5x" gives 12.5.
                    CMD.Parameters(4).Value = Val(rows.Cells("Quantity").Value)
                    CMD.Parameters(5).Value = Val(rows.Cells("QuantityBouns").Value)
                    CMD.Parameters(6).Value = Val(rows.Cells("QuantityFull").Value)
                    CMD.Parameters(7).Value = Val(rows.Cells("Price").Value.ToString)
                    CMD.Parameters(8).Value = Val(rows.Cells("TotalDetails").Value.ToString)
                    CMD.Parameters(9).Value = Val(rows.Cells("DiscountDetails").Value.ToString)
                    CMD.Parameters(10).Value = Val(rows.Cells("NetDetails").Value.ToString)
                    CMD.Parameters(11).Value = Val(rows.Cells("CostPrice").Value.ToString)
                    CMD.Parameters(12).Value = Val(rows.Cells("OtherPrice").Value.ToString)

                    CMD.Parameters(13).Value = rows.Cells("OfferItem").Value.ToString
                    CMD.Parameters(14).Value = rows.Cells("ProductItem").Value.ToString
                    CMD.Parameters(15).Value = rows.Cells("SerialNo").Value.ToString
                    CMD.Parameters(16).Value = rows.Cells("NotesItem").Value.ToString
                    CMD.Parameters(17).Value = Val(rows.Cells("TaxDetails").Value.ToString)
                    CMD.Parameters(18).Value = Val(rows.Cells("TaxPerItem").Value.ToString)
                    CMD.Parameters(19).Value = rows.Cells("ItemSpID").Value.ToString
                    ' The UnitSpID, QuantitySpFull and ComisEmp parameters always receive 0,
                    ' whatever the grid contains.
                    CMD.Parameters(20).Value = 0
                    CMD.Parameters(21).Value = 0

                    CMD.Parameters(22).Value = rows.Cells("EmployeeID").Value.ToString
                    CMD.Parameters(23).Value = 0
                    CMD.Parameters(24).Value = rows.Cells("BatchNo").Value.ToString

                    ' The SNo, QuantityS, PriceS and SGroNo grid columns feed the four Special
                    ' parameters in that order.
                    CMD.Parameters(25).Value = Val(rows.Cells("SNo").Value.ToString)
                    CMD.Parameters(26).Value = Val(rows.Cells("QuantityS").Value.ToString)
                    CMD.Parameters(27).Value = Val(rows.Cells("PriceS").Value.ToString)
                    CMD.Parameters(28).Value = rows.Cells("SGroNo").Value.ToString

                    ii = CMD.ExecuteNonQuery

                End If
            Next
            ' Exactly one payment row is written per invoice, using the same positional scheme as
            ' the header.
            CMD.Parameters.Clear()
            CMD.CommandText = "Insert_AllInvoicesPayment"

            CMD.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input

            CMD.Parameters.Add("@FinancialID", SqlDbType.Int).Direction = ParameterDirection.Input

            CMD.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input

            CMD.Parameters.Add("@InvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input

            CMD.Parameters.Add("@NameSales", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input

            CMD.Parameters.Add("@MobileSales", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input

            CMD.Parameters.Add("@MobileCustomer", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input

            CMD.Parameters.Add("@AccCashID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@AccCheckID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@PaymentInv", SqlDbType.Money).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@RemainInv", SqlDbType.Money).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@AmountCash", SqlDbType.Money).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@AmountVBank", SqlDbType.Money).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@FrmValue", SqlDbType.Int).Direction = ParameterDirection.Input

            CMD.Parameters.Add("@CheckNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@CheckDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@AddressSales", SqlDbType.NVarChar, 200).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@AddressCustomer", SqlDbType.NVarChar, 200).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@CardNoCustomer", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@PaymentAmount", SqlDbType.Money).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@RemainAmount", SqlDbType.Money).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@ChangeAmount", SqlDbType.Money).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@AccChangeID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@PointAmount", SqlDbType.Money).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@ComissCard", SqlDbType.Float).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@AmountCashNote", SqlDbType.NVarChar, 255).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@AmountVBankNote", SqlDbType.NVarChar, 255).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@ChangeAmountNote", SqlDbType.NVarChar, 255).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@AmountPointNote", SqlDbType.NVarChar, 255).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@RetunChangeID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@RoundAmount", SqlDbType.Float).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@BankCardTypeID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@BookingAmount", SqlDbType.Money).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@BookNoID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@NetInvFc", SqlDbType.Float).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@Transfer", SqlDbType.Float).Direction = ParameterDirection.Input
            '----------------------------------------------------------------
            CMD.Parameters.Add("@CurrencyID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' For any payment choice other than index 3, all 21 ObIn entries are zeroed, so every
            ' amount and account taken from ObIn below is 0. Index 3 uses whatever ObIn already
            ' holds.
            If CmbPayments.SelectedIndex <> 3 Then
                For i As Integer = 0 To 20
                    ObIn(i) = 0
                Next
            End If
            CMD.Parameters(0).Value = BranchID
            CMD.Parameters(1).Value = FinancialID
            CMD.Parameters(2).Value = TxtID.Text
            CMD.Parameters(3).Value = TxtInvoiceNo.Text
            CMD.Parameters(4).Value = TxtNameSale.Text
            CMD.Parameters(5).Value = ""
            CMD.Parameters(6).Value = NewMobieCu

            ' The cash account is stored only when ObIn(0) is non-zero, and the bank account only
            ' when ObIn(1) is positive. ObIn(0) and ObIn(1) are also the cash and bank amounts
            ' stored further down.
            If ObIn(0) <> 0 Then
                CMD.Parameters(7).Value = ObIn(2)
            Else
                CMD.Parameters(7).Value = 0
            End If
            If ObIn(1) > 0 Then
                CMD.Parameters(8).Value = ObIn(3)
            Else
                CMD.Parameters(8).Value = 0
            End If
            CMD.Parameters(9).Value = Val(ObIn(4))
            CMD.Parameters(10).Value = Val(ObIn(5))

            ' For type 0 with payment index 3, AmountCash comes from ObIn(0). In every other case
            ' the whole net is recorded as AmountCash. For example, a net of 150 with payment
            ' index 1 stores AmountCash 150 and AmountVBank 0.
            If CmbTypeInvoice.SelectedIndex = 0 Then
                If CmbPayments.SelectedIndex = 3 Then
                    CMD.Parameters(11).Value = Val(ObIn(0))
                Else
                    CMD.Parameters(11).Value = Clsmain.GetDisNo(TxtNet.Text)
                End If
            Else
                CMD.Parameters(11).Value = Clsmain.GetDisNo(TxtNet.Text)
            End If

            CMD.Parameters(12).Value = Val(ObIn(1))
            ' The payment row always stores FrmValue 1, unlike the header's 9, and always leaves
            ' the check number, check date and salesman address blank.
            CMD.Parameters(13).Value = 1
            CMD.Parameters(14).Value = ""
            CMD.Parameters(15).Value = ""
            CMD.Parameters(16).Value = ""
            CMD.Parameters(17).Value = NewAddreCu
            CMD.Parameters(18).Value = NewCardNo
            CMD.Parameters(19).Value = Val(ObIn(8))
            ' RemainAmount follows the same split rule: ObIn(9) for type 0 with index 3, the full
            ' net otherwise. In the example with a net of 150, PaymentAmount from ObIn(8) is 0 and
            ' RemainAmount is 150.
            If CmbTypeInvoice.SelectedIndex = 0 Then
                If CmbPayments.SelectedIndex = 3 Then
                    CMD.Parameters(20).Value = Val(ObIn(9))
                Else
                    CMD.Parameters(20).Value = Clsmain.GetDisNo(TxtNet.Text)
                End If
            Else
                CMD.Parameters(20).Value = Clsmain.GetDisNo(TxtNet.Text)
            End If
            CMD.Parameters(21).Value = Val(ObIn(6))
            CMD.Parameters(22).Value = Val(ObIn(7))
            CMD.Parameters(23).Value = Val(ObIn(11))
            CMD.Parameters(24).Value = Val(ObIn(10))
            ' ObIn(12) through ObIn(18) go to the note, change-return, rounding and card-type
            ' parameters without Val, so their values are passed exactly as they are held in the
            ' array.
            CMD.Parameters(25).Value = ObIn(12)
            CMD.Parameters(26).Value = ObIn(13)
            CMD.Parameters(27).Value = ObIn(14)
            CMD.Parameters(28).Value = ObIn(15)
            CMD.Parameters(29).Value = ObIn(16)
            CMD.Parameters(30).Value = ObIn(17)
            CMD.Parameters(31).Value = ObIn(18)

            CMD.Parameters(32).Value = Val(ObIn(19))
            CMD.Parameters(33).Value = Val(ObIn(20))
            CMD.Parameters(34).Value = 0
            CMD.Parameters(35).Value = 0
            ' The currency is always stored as NULL, through DBNull, rather than 0.
            CMD.Parameters(36).Value = System.DBNull.Value
            ii = CMD.ExecuteNonQuery()

            ' The commit happens before ii is checked, so at this point ii holds only the payment
            ' insert's count. The follow-up steps run only when that insert reported affected
            ' rows.
            TR.Commit()

            If ii > 0 Then
                ' Posting runs when GetPostDoc("9") is True. Otherwise it runs only if a movement
                ' entry already exists for this invoice number, branch, year and general type 9.
                ' Either way the invoice code and the net are passed.
                If Clsmain.GetPostDoc("9") = True Then
                    Clsmain.ValdationPostDoc("9", TxtID.Text, Clsmain.GetDisNo(TxtNet.Text))
                Else
                    If Clsmain.GetEnter10("ViewMovementsEntry", "MoveID", "DocNo", TxtInvoiceNo.Text, "BranchID", BranchID, "FinancialID", FinancialID, "GaneralType", "9").ToString() <> "" Then
                        Clsmain.ValdationPostDoc("9", TxtID.Text, Clsmain.GetDisNo(TxtNet.Text))
                    End If
                End If
                ' The numbering step tests this flag, so after a successful save any later new
                ' invoice in this form receives generated numbers.
                TxtInvoiceNo.ReadOnly = True
                BTNENABLEDTRUE()

                ' A new invoice is logged with 16 and 0, the number list is refilled, and the form
                ' moves to the last record. An edit is logged with 16 and 1, together with the
                ' saved before-values AmountBefer, RecordBefer and DateBefer, and the edited
                ' number is then reselected in the list.
                If X = False Then
                    Clsmain.SaveAllTransfer("إضافة فاتورة مبيعات", 16, 0, TxtInvoiceNo.Text, BranchID)
                    Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", "9", LisNo, TxtInvoiceNo.Text, PermissionString)
                    BTNLASTRECORD()
                    Beep()
                Else
                    Clsmain.SaveAllTransferDoc("تعديل فاتورة مبيعات", 16, 1, TxtInvoiceNo.Text, BranchID, Clsmain.GetDisNo(AmountBefer), Clsmain.GetDisNo(TxtNet.Text), RecordBefer, DGVINVOICE.Rows.Count, DateBefer, DTInvoice.Text)
                    LisNo.Text = TxtInvoiceNo.Text
                    ListNoShow()
                End If
                ' Notifications and the reload from the database happen only after the data is
                ' committed. Printing follows only when PrintIn holds the string "True".
                SendMobile("18")
                SendEmails("18")
                GetDataInvoice()
                Undo = ""
                If PrintIn = "True" Then
                    BTNPRINTED()
                End If
                BtnNew.Focus()
            End If

        Catch ex As Exception
            ' After Commit or Rollback the transaction's Connection is Nothing. Exceptions raised
            ' by the post-commit steps therefore show a message without a second Rollback, which
            ' would itself throw.
            If TR.Connection IsNot Nothing Then TR.Rollback()
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try

        ' The command is disposed and the connection closed here, after both the commit path and
        ' the rollback path.
        CMD.Dispose()

        CN.Close()

    End Sub

End Class
