' Saves a cashier sales-return invoice and checks it before saving. SaveRecord writes one header
' row and then one detail row per grid line inside a single SQL transaction. The header's tax, net
' and point values come from the form's text boxes and GetPointCustomer. Validations and its
' offer-quantity checks stop at the first failing rule and move focus to the control at fault. A
' cash invoice (CmbTypeInvoice index 0) needs a fund, and the other type needs a customer; the
' save, validation and Enter-key handlers all branch on that index.
Imports System.Data.SqlClient
Partial Public Class FrmReturnSalesInvoicesCashier
    Inherits System.Windows.Forms.Form
#Region "Save"

    ''' <summary>
    ''' Inserts the header through Insert_AllInvoices and then the lines through
    ''' Insert_AllInvoicesDetails, all on one connection and one transaction, so a failure in any
    ''' line undoes the header too. After a commit it logs the action, optionally posts the
    ''' document, may print, and clears the form for a new record.
    ''' </summary>
    Sub SaveRecord()

' Jump target used when the header insert affects no rows. Control returns here, new codes are
' fetched and a fresh connection and transaction are opened before the insert is retried.
Get_DataCode:
        TxtID.Text = Clsmain.MaxRecord2("AllInvoices", "InvoiceCode")
        ' The numbering is filtered by FrmValue 10 plus the current branch and financial period.
        ' The same 10 is sent as @FrmValue below and passed to the posting calls, so these numbers
        ' must stay in step.
        TxtInvoiceNo.Text = Clsmain.MaxRecord8("AllInvoices", "InvoiceID", "FrmValue", 10, "BranchID", BranchID, "FinancialID", FinancialID)


        Dim ServerConnection As New SqlConnection
        ServerConnection.ConnectionString = SqlConstring
        If ServerConnection.State = ConnectionState.Closed Then ServerConnection.Open()


        Dim CMD As New SqlCommand
        CMD.Connection = ServerConnection
        Dim tran As SqlTransaction
        tran = ServerConnection.BeginTransaction
        CMD.Transaction = tran

        ' Every parameter below is written by position (Parameters(n)), so the order of the Add
        ' calls defines the indexes. Adding, removing or moving one shifts every later index,
        ' including the ones read back to build the QR code.
        CMD.CommandType = CommandType.StoredProcedure
        Try
            Dim result As Integer
            CMD.Parameters.Clear()

            CMD.CommandText = "Insert_AllInvoices"

            CMD.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(0).Value = TxtID.Text
            CMD.Parameters.Add("@InvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(1).Value = TxtInvoiceNo.Text
            CMD.Parameters.Add("@CashierID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' The cash fund is recorded as the cashier only for SelectedIndex 0. Every other
            ' invoice type sends 0.
            If CmbTypeInvoice.SelectedIndex = 0 Then
                CMD.Parameters(2).Value = CmbFund.SelectedValue
            Else
                CMD.Parameters(2).Value = 0
            End If
            CMD.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(3).Value = BranchID
            CMD.Parameters.Add("@PrCuID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' A customer value of "0" is sent as the number 0; otherwise the combo's selected
            ' value is passed through.
            If CmbNameCustomers.SelectedValue = "0" Then
                CMD.Parameters(4).Value = 0
            Else
                CMD.Parameters(4).Value = CmbNameCustomers.SelectedValue
            End If
            CMD.Parameters.Add("@UserID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(5).Value = UserLoginID
            CMD.Parameters.Add("@FinancialID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(6).Value = FinancialID
            CMD.Parameters.Add("@DueDate", SqlDbType.NVarChar, 20).Direction = ParameterDirection.Input
            CMD.Parameters(7).Value = ""
            CMD.Parameters.Add("@ProvInvNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters(8).Value = ""
            CMD.Parameters.Add("@ProvInvDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters(9).Value = ""
            CMD.Parameters.Add("@DateGr", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters(10).Value = DTInvoice.Text
            CMD.Parameters.Add("@DateHi", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            ' CalnderID picks which Clsmain conversion produces the @DateHi text from the same
            ' DTInvoice text that is sent as @DateGr.
            If CalnderID = 0 Then
                CMD.Parameters(11).Value = Clsmain.ConvertDateCalendarH(DTInvoice.Text)
            Else
                CMD.Parameters(11).Value = Clsmain.ConvertDateCalendarG(DTInvoice.Text)
            End If
            CMD.Parameters.Add("@TotalInv", SqlDbType.Money).Direction = ParameterDirection.Input
            ' GetDisNo turns each displayed total into the numeric value stored in the money
            ' columns. Net (index 14) and tax (index 46) are reused for the QR code.
            CMD.Parameters(12).Value = Clsmain.GetDisNo(TxtTotals.Text)
            CMD.Parameters.Add("@DiscountInv", SqlDbType.Money).Direction = ParameterDirection.Input
            CMD.Parameters(13).Value = Clsmain.GetDisNo(TxtDiscountAmount.Text)
            CMD.Parameters.Add("@NetInv", SqlDbType.Money).Direction = ParameterDirection.Input
            CMD.Parameters(14).Value = Clsmain.GetDisNo(TxtNet.Text)
            CMD.Parameters.Add("@Note", SqlDbType.NText).Direction = ParameterDirection.Input
            CMD.Parameters(15).Value = ""
            CMD.Parameters.Add("@Done", SqlDbType.Bit).Direction = ParameterDirection.Input
            CMD.Parameters(16).Value = False
            CMD.Parameters.Add("@UpdatePrice", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(17).Value = 0
            CMD.Parameters.Add("@PayType", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(18).Value = CmbTypeInvoice.SelectedIndex
            CMD.Parameters.Add("@OrderPurchase", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(19).Value = 0
            CMD.Parameters.Add("@FrmValue", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(20).Value = 10
            CMD.Parameters.Add("@CustomerName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            CMD.Parameters(21).Value = TxtCustomerName.Text
            CMD.Parameters.Add("@PriceID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(22).Value = 0
            CMD.Parameters.Add("@QutationID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(23).Value = 0
            CMD.Parameters.Add("@ReturnInvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' Val reads leading digits and returns 0 when there are none, so "125" gives 125,
            ' "12ab" gives 12 and an empty box gives 0.
            CMD.Parameters(24).Value = Val(TxtInvoiceSalesNo.Text)
            CMD.Parameters.Add("@DateEnd", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters(25).Value = ""
            CMD.Parameters.Add("@SalesManCode", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(26).Value = CmbNameSalesman.SelectedValue

            CMD.Parameters.Add("@Bookmark", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(27).Value = False

            CMD.Parameters.Add("@PofitInvoice", SqlDbType.Money).Direction = ParameterDirection.Input
            CMD.Parameters(28).Value = 0


            CMD.Parameters.Add("@BonusPercent", SqlDbType.Money).Direction = ParameterDirection.Input
            CMD.Parameters(29).Value = 0

            CMD.Parameters.Add("@CopyNo", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(30).Value = 0
            CMD.Parameters.Add("@TimeIN", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters(31).Value = TxtTime.Text

            CMD.Parameters.Add("@CostCenterID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(32).Value = Val(CostCenterPosID)
            CMD.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters(33).Value = 0
            CMD.Parameters.Add("@CarID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(34).Value = 0
            CMD.Parameters.Add("@EmployeeID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters(35).Value = 0
            CMD.Parameters.Add("@PostionID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(36).Value = 0
            CMD.Parameters.Add("@DeliveryID ", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(37).Value = 0
            CMD.Parameters.Add("@PointActive", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(38).Value = 0
            CMD.Parameters.Add("@OrderPosNo", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(39).Value = 0
            CMD.Parameters.Add("@TablePosNo", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(40).Value = 0

            CMD.Parameters.Add("@TypeOrderPos", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(41).Value = 0
            CMD.Parameters.Add("@TypeReturn", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(42).Value = CmbTypePay.SelectedIndex
            CMD.Parameters.Add("@DateDelivery", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters(43).Value = ""
            CMD.Parameters.Add("@TimeDelivery", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters(44).Value = ""
            CMD.Parameters.Add("@BookingID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(45).Value = 0
            CMD.Parameters.Add("@TaxAmount", SqlDbType.Money).Direction = ParameterDirection.Input
            CMD.Parameters(46).Value = Clsmain.GetDisNo(TxtTaxTotal.Text)
            CMD.Parameters.Add("@PerTaxAmount", SqlDbType.Float).Direction = ParameterDirection.Input
            CMD.Parameters(47).Value = 0
            CMD.Parameters.Add("@PCTaxNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters(48).Value = ""
            CMD.Parameters.Add("@CustPoint", SqlDbType.Money).Direction = ParameterDirection.Input
            ' The points are computed from the current net, tax and total boxes at save time; see
            ' GetPointCustomer.
            CMD.Parameters(49).Value = GetPointCustomer()
            CMD.Parameters.Add("@PreparationID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters(50).Value = 0
            CMD.Parameters.Add("@WaybillNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters(51).Value = WaybillNo


            CMD.Parameters.Add("@QrCode", SqlDbType.Image).Direction = ParameterDirection.Input
            ' Reads back parameters already set: index 10 (invoice date), index 31 (time), 14
            ' (net) and 46 (tax), so this line must stay after them. The date becomes yyyy-MM-dd
            ' and the time HH:mm:ss, joined with a space. If either text cannot be converted to a
            ' DateTime, an exception goes to the Catch and the transaction is rolled back.
            CMD.Parameters(52).Value = ClsTlv.toQrCode(ObInformation(2), ObInformation(3), Format(Convert.ToDateTime(CMD.Parameters(10).Value), "yyyy-MM-dd") + " " + Format(Convert.ToDateTime(CMD.Parameters(31).Value), "HH:mm:ss"), CMD.Parameters(14).Value, CMD.Parameters(46).Value)


            result = CMD.ExecuteNonQuery()


            ' Zero affected rows for the header sends control back to Get_DataCode instead of
            ' writing lines or committing.
            If result > 0 Then
                CMD.Parameters.Clear()
                ' The line parameters are created once, in an order that again fixes their
                ' indexes; only their values change inside the row loop.
                CMD.CommandText = "Insert_AllInvoicesDetails"
                ' Insert_AllInvoicesDetails 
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

                ' The grid's placeholder row for new entries is skipped. Each cell is read with
                ' .Value.ToString, so an empty (Nothing) cell in a real row throws, and the whole
                ' save is rolled back.
                For Each rw As DataGridViewRow In DGVINVOICE.Rows
                    If Not rw.IsNewRow Then
                        CMD.Parameters(0).Value = TxtID.Text
                        CMD.Parameters(1).Value = rw.Cells("ItemID").Value.ToString
                        CMD.Parameters(2).Value = rw.Cells("UnitID").Value.ToString
                        CMD.Parameters(3).Value = rw.Cells("WarehouseID").Value.ToString
                        CMD.Parameters(4).Value = Val(rw.Cells("Quantity").Value)
                        CMD.Parameters(5).Value = Val(rw.Cells("QuantityBouns").Value)
                        CMD.Parameters(6).Value = Val(rw.Cells("QuantityFull").Value)
                        CMD.Parameters(7).Value = Val(rw.Cells("Price").Value.ToString)
                        CMD.Parameters(8).Value = Val(rw.Cells("TotalDetails").Value.ToString)
                        CMD.Parameters(9).Value = Val(rw.Cells("DiscountDetails").Value.ToString)
                        CMD.Parameters(10).Value = Val(rw.Cells("NetDetails").Value.ToString)
                        CMD.Parameters(11).Value = Val(rw.Cells("CostPrice").Value.ToString)
                        CMD.Parameters(12).Value = Val(rw.Cells("OtherPrice").Value.ToString)
                        CMD.Parameters(13).Value = rw.Cells("OfferItem").Value.ToString
                        CMD.Parameters(14).Value = rw.Cells("ProductItem").Value.ToString

                        CMD.Parameters(15).Value = rw.Cells("SerialNo").Value.ToString

                        CMD.Parameters(16).Value = rw.Cells("NotesItem").Value.ToString
                        CMD.Parameters(17).Value = Val(rw.Cells("TaxDetails").Value.ToString)
                        CMD.Parameters(18).Value = Val(rw.Cells("TaxPerItem").Value.ToString)
                        CMD.Parameters(19).Value = rw.Cells("ItemSpID").Value.ToString
                        ' The special unit, special full quantity and employee commission are
                        ' always sent as 0 here, whatever the grid holds.
                        CMD.Parameters(20).Value = 0
                        CMD.Parameters(21).Value = 0
                        CMD.Parameters(22).Value = rw.Cells("EmployeeID").Value.ToString
                        CMD.Parameters(23).Value = 0
                        CMD.Parameters(24).Value = rw.Cells("BatchNo").Value.ToString

                        CMD.Parameters(25).Value = Val(rw.Cells("SNo").Value.ToString)
                        CMD.Parameters(26).Value = Val(rw.Cells("QuantityS").Value.ToString)
                        CMD.Parameters(27).Value = Val(rw.Cells("PriceS").Value.ToString)
                        CMD.Parameters(28).Value = rw.Cells("St").Value.ToString

                        ' result is overwritten for each line, so after the loop it holds the
                        ' count for the last line only. With an empty grid it still holds the
                        ' header's count, and the save goes ahead with no lines.
                        result = CMD.ExecuteNonQuery()

                    End If
                Next
                ' The commit happens before the logging and posting calls below, so those calls
                ' run outside this transaction.
                tran.Commit()
                If result > 0 Then


                    Clsmain.SaveAllTransfer("إضافة فاتوره مردود المبيعات", 17, 0, TxtInvoiceNo.Text, BranchID)
                    ' Posting runs only when GetPostDoc("10") returns True. It passes the invoice
                    ' code and the net amount parsed from TxtNet.
                    If Clsmain.GetPostDoc("10") = True Then
                        Clsmain.ValdationPostDoc(10, TxtID.Text, (Clsmain.GetDisNo(TxtNet.Text)))
                    End If

                    TxtInvoiceNo.ReadOnly = True
                    BTNENABLEDTRUE()
                    Beep()
                    If PrintAuto Then BTNPRINTED()
                    ' NEWRECORD runs after an optional automatic print, so the print uses the
                    ' saved invoice before the form is reset.
                    NEWRECORD()
                End If
            Else
                GoTo Get_DataCode
            End If

        Catch ex As Exception
            ' After a commit or rollback, an SqlTransaction's Connection becomes Nothing, so this
            ' check prevents a second rollback on a finished transaction.
            If tran.Connection IsNot Nothing Then tran.Rollback()
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))

        End Try

        ' Reached on success and after a handled error alike, so the command and connection are
        ' released either way.
        CMD.Dispose()
        ServerConnection.Close()

    End Sub

#End Region

#Region "حساب النقاط عند الدفع بالنقاط"

    ''' <summary>
    ''' Returns the loyalty points for this invoice as an untyped value. It stays 0 unless objDis(2)
    ''' is 1 and the invoice total is at least the threshold objDis(1). The points are objDis(0)
    ''' percent of net minus tax, rounded to 2 places.
    ''' </summary>
    Function GetPointCustomer()
        Dim RslPoint
        Try
            RslPoint = 0

            ' Example: objDis = {5, 100, 1}, total 120, net 115 and tax 15 give (115 - 15) × 5 /
            ' 100 = 5.00 points. A total of 90 is below the 100 threshold and gives 0.
            If objDis(2) = 1 And Val(Clsmain.GetDisNo(TxtTotals.Text)) >= Val(objDis(1)) Then
                RslPoint = Math.Round(((Clsmain.GetDisNo(TxtNet.Text) - Clsmain.GetDisNo(TxtTaxTotal.Text)) * Val(objDis(0))) / 100, 2)
            End If

        Catch ex As Exception

        End Try
        ' Any exception during the calculation is ignored, and the 0 assigned at the start is
        ' returned.
        Return RslPoint
    End Function

#End Region


    ''' <summary>
    ''' Enter moves focus along the entry order, which depends on the invoice type. For type 0 it
    ''' goes to the fund if that combo is enabled, otherwise straight to the item field; for other
    ''' types it goes to the customer combo.
    ''' </summary>
    Private Sub CmbTypeInvoice_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbTypeInvoice.KeyUp
        If CmbTypeInvoice.SelectedIndex = 0 Then
            ' Errors from the focus calls are suppressed, so a key press never raises an exception
            ' to the user.
            On Error Resume Next
            Select Case e.KeyCode


                Case Keys.Enter, Keys.Return
                    If CmbFund.Enabled Then
                        CmbFund.Focus()
                    Else
                        CmbItemNo.Focus()
                    End If


            End Select
            Exit Sub
        End If

        On Error Resume Next
        Select Case e.KeyCode


            Case Keys.Enter, Keys.Return
                CmbNameCustomers.Focus()


        End Select


    End Sub

#Region "Validations"
    ''' <summary>
    ''' Checks run in a fixed order, and the first failure shows its message, focuses the offending
    ''' control and returns False. The order is: numeric invoice number, a customer for type 1, a
    ''' fund for type 0, then date, salesman and offer quantities.
    ''' </summary>
    Function Validations() As Boolean
        Validations = True
        If Not IsNumeric(TxtInvoiceNo.Text) Then
            MessageBox.Show(Clsmain.GetMsg("SelectDocNoN"), Clsmain.GetMsg("HeaderRepN"))
            TxtInvoiceNo.Focus()
            Validations = False
        ElseIf CmbNameCustomers.SelectedValue = "0" And CmbTypeInvoice.SelectedIndex = 1 Then
            MessageBox.Show(Clsmain.GetMsg("CmbCustomerN"), Clsmain.GetMsg("HeaderRepN"))
            CmbNameCustomers.Focus()
            Validations = False
        ElseIf CmbFund.Text.Trim = "" And CmbTypeInvoice.SelectedIndex = 0 Then
            MessageBox.Show(Clsmain.GetMsg("CashFundN"), Clsmain.GetMsg("HeaderRepN"))
            CmbFund.Focus()
            Validations = False
        Else
            ' An unparseable date fails silently: focus moves to the date box, no message is
            ' shown, and the later checks are skipped.
            If IsDate(DTInvoice.Text) Then

            Else
                DTInvoice.Focus()
                Validations = False
                Exit Function
            End If

            ' Limits the invoice date to the current financial period, whose start and end are
            ' read by FinancialID. A date after the end or before the start is rejected.
            If (DTInvoice.Text > Clsmain.GetEnter4("FinancialYear", "EndingFYGr", "FinancialID", FinancialID) Or DTInvoice.Text < Clsmain.GetEnter4("FinancialYear", "BeginingFYGr", "FinancialID", FinancialID)) Then
                MessageBox.Show(Clsmain.GetMsg("DateNotInYearN"), Clsmain.GetMsg("HeaderRepN"))
                DTInvoice.Focus()
                Validations = False
            Else
                ' A salesman value of 0 is allowed only for users who hold permission 499;
                ' everyone else is stopped here.
                If CmbNameSalesman.SelectedValue = 0 Then

                    If ClsPer.HasPermission(PermissionString, 499) = False Then
                        MessageBox.Show(Clsmain.GetMsg("SelectSalesmanN"), Clsmain.GetMsg("HeaderRepN"))
                        CmbNameSalesman.Focus()
                        Validations = False
                        Exit Function
                    End If

                End If

                ' The two offer checks are tried in turn, and either one finding a mismatch shows
                ' the same SpecialOffer message.
                If CheckOfferQty() Then
                    MessageBox.Show(Clsmain.GetMsg("SpecialOffer"), Clsmain.GetMsg("HeaderRepN"))
                    Validations = False
                    CmbItemNo.Focus()
                ElseIf CheckOfferQtyFree() Then
                    MessageBox.Show(Clsmain.GetMsg("SpecialOffer"), Clsmain.GetMsg("HeaderRepN"))
                    Validations = False
                    CmbItemNo.Focus()
                End If
            End If
        End If

    End Function
    ''' <summary>
    ''' Returns True when any grid row with a nonzero SNo and a non-empty St has a QuantityS
    ''' different from CheckOfferQtySum(St). For example, a sum of 3 against a QuantityS of 2 flags
    ''' the row. The loop does not stop at the first mismatch, but the result is the same once one
    ''' row is flagged.
    ''' </summary>
    Function CheckOfferQty() As Boolean
        CheckOfferQty = False
        For Each rw As DataGridViewRow In DGVINVOICE.Rows
            If Val(rw.Cells("SNo").Value) <> 0 Then
                If rw.Cells("St").Value <> "" Then
                    If Val(CheckOfferQtySum(rw.Cells("St").Value)) <> Val(rw.Cells("QuantityS").Value) Then
                        CheckOfferQty = True
                    End If
                End If

            End If
        Next
    End Function


#End Region
End Class
