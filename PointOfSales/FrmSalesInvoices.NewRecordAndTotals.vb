' Manages the sales invoice form's switch into entry mode, the setup of a new record, and the
' running totals. NEWRECORD clears the form, fills the invoice code and number from Clsmain, and
' stamps the current time and date. It then calls BtnEnableFalse to lock the navigation buttons
' and apply permission checks, and only after that do GetTypeIn and GetDateTypeIn set the invoice
' type and the fund and payment combos. SUMTotal recomputes every total from the DGVINVOICE rows
' on each call. GetDataInvoice and GetMinDateCustomers run parameterized SQL Server queries scoped
' by the shared BranchID and FinancialID.
Imports System.Data.SqlClient
Imports BasicData
Imports Accounting
Imports Reports
Partial Public Class FrmSalesInvoices
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Puts the form into editing state. Only Save and Undo stay usable, and the other command
    ''' buttons and the email and QR controls are disabled. EnableTrueTextBox turns every text box
    ''' and combo back on, so the ReadOnly and Enabled restrictions that follow must run after it or
    ''' they would be undone.
    ''' </summary>
    Private Sub BtnEnableFalse()
        BtnSave.Enabled = True
        BtnUndo.Enabled = True
        BtnNew.Enabled = False
        BtnEdit.Enabled = False
        BtnExit.Enabled = False
        BtnFind.Enabled = False
        BtnDelete.Enabled = False
        BtnPrint.Enabled = False
        BtnCashier.Enabled = False
        BtnRepetInvoice.Enabled = False
        FrmCashierSendEmail.Enabled = False
        FrmInvoiceSendEmail.Enabled = False
        FrmQrCode.Enabled = False
        DGVINVOICE.Dock = DockStyle.Bottom
        DGVINVOICE.ColumnHeadersVisible = False
        BTNCONTRALFALSE()
        EnableTrueTextBox(Me)
        ExpInvoice.Enabled = False
        ' Each numbered permission code gates one field: without it, the field stays visible but
        ' cannot be edited.
        If ClsPer.HasPermission(PermissionString, 763) = "False" Then
            TxtInvoiceNo.ReadOnly = True
        End If

        If ClsPer.HasPermission(PermissionString, 497) = "False" Then
            ' Without permission 497, the invoice type is forced and locked to index 0.
            CmbTypeInvoice.Enabled = False
            CmbTypeInvoice.SelectedIndex = 0
        End If
        If Not ClsPer.HasPermission(PermissionString, 800) Then
            CmbPrice.Enabled = False
            TxtPrice.ReadOnly = True
        Else
            TxtPrice.ReadOnly = False
        End If

        If ClsPer.HasPermission(PermissionString, 608) Then
            TxtNetItems.ReadOnly = False
        Else
            TxtNetItems.ReadOnly = True
        End If
        If Not ClsPer.HasPermission(PermissionString, 413) Then
            TxtDiscountItems.ReadOnly = True
            TxtDiscountAmount.ReadOnly = True
            TxtDiscountPer.ReadOnly = True
        End If
        TxtBounsQty.Enabled = ClsPer.HasPermission(PermissionString, 659)
        DTInvoice.Enabled = ClsPer.HasPermission(PermissionString, 764)
        TxtTaxPerItem.Enabled = ClsPer.HasPermission(PermissionString, 595)
        TxtTime.Enabled = False
        LblCostPrice.Visible = False
        TxtPriceCost.Visible = False
        TxtPriceSalsman.Visible = False
        LblPriceSalesman.Visible = False
        TxtTaxPerItem.Visible = False
        LblPerTax.Visible = False
        Panel4.Enabled = False


        ' A value of "0" means no fixed salesman. Otherwise the combo is preset, but only while X
        ' is False, and then locked. Cost center and cashier fund below follow the same pattern.
        If SalesmanPosID <> "0" Then
            If Not X Then CmbNameSalesman.SelectedValue = SalesmanPosID
            CmbNameSalesman.Enabled = False
        Else
            If Not X Then CmbNameSalesman.SelectedValue = 0
        End If
        If CostCenterPosID <> "0" Then
            If Not X Then CmbCostCenter.SelectedValue = CostCenterPosID
            CmbCostCenter.Enabled = False
        Else
            If Not X Then CmbCostCenter.SelectedValue = 0
        End If
        If CashierPosID <> "0" Then
            If Not X Then CmbFund.SelectedValue = CashierPosID
            CmbFund.Enabled = False
        Else
            If Not X Then CmbFund.SelectedIndex = 0
        End If
        LblQtyBouns.Visible = False
        TxtBounsQty.Visible = False
        LblBatchNo.Visible = False
        CmbBatchNo.Visible = False
        ClearText()

    End Sub
    ''' <summary>
    ''' Recurses depth-first, so text boxes and combos inside panels and group boxes are disabled
    ''' too, not only the direct children of root.
    ''' </summary>
    Public Sub EnableFalseTextBox(ByVal root As Control)
        For Each c As Control In root.Controls
            EnableFalseTextBox(c)
            If TypeOf c Is TextBox Then c.Enabled = False
            If TypeOf c Is ComboBox Then c.Enabled = False
        Next
        ' This runs once per recursion level, so CmbPrice ends disabled wherever it sits in the
        ' tree.
        CmbPrice.Enabled = False
    End Sub

    Public Sub EnableTrueTextBox(ByVal root As Control)
        For Each c As Control In root.Controls
            EnableTrueTextBox(c)
            If TypeOf c Is TextBox Then c.Enabled = True
            If TypeOf c Is ComboBox Then c.Enabled = True
        Next
        ' When X is True and invoice type index 1 is selected, the payments combo is switched back
        ' off after the re-enable. This check also repeats at every recursion level.
        If X Then
            If CmbTypeInvoice.SelectedIndex = 1 Then CmbPayments.Enabled = False
        End If
    End Sub


    Private Sub BtnNew_Click(sender As Object, e As EventArgs) Handles BtnNew.Click
        NEWRECORD()
    End Sub
    ''' <summary>
    ''' TypeIn 1 selects index 0 and TypeIn 2 selects index 1; any other value leaves the current
    ''' type unchanged.
    ''' </summary>
    Public Sub GetTypeIn()
        If TypeIn = 1 Then
            CmbTypeInvoice.SelectedIndex = 0
        ElseIf TypeIn = 2 Then
            CmbTypeInvoice.SelectedIndex = 1
        End If
    End Sub
    ''' <summary>
    ''' Acts only while BtnSave is enabled, which BtnEnableFalse sets. Index 0 lets the user pick a
    ''' fund unless a cashier fund is fixed. Other indexes lock both fund and payments and reset
    ''' payments to the first entry. Errors are ignored silently.
    ''' </summary>
    Public Sub GetDateTypeIn()
        Try
            If BtnSave.Enabled Then
                If CmbTypeInvoice.SelectedIndex = 0 Then
                    If CashierPosID <> "0" Then
                        ' When X is True, the fixed cashier fund is reapplied only if the fund
                        ' text is empty.
                        If Not X Or CmbFund.Text = "" Then CmbFund.SelectedValue = CashierPosID
                        CmbFund.Enabled = False
                    Else
                        CmbFund.Enabled = True
                    End If
                    CmbPayments.Enabled = True
                Else
                    CmbFund.Enabled = False
                    CmbPayments.Enabled = False
                    CmbPayments.SelectedIndex = 0
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' X is cleared first so that BtnEnableFalse presets salesman, cost center and fund.
    ''' BtnEnableFalse must come before GetDateTypeIn, which does nothing unless BtnSave is enabled.
    ''' Any exception silently skips all remaining steps.
    ''' </summary>
    Private Sub NEWRECORD()

        Try
            X = False
            CLEARDATA()
            TbD.Clear()
            ' The code is taken over all AllInvoices rows, while the invoice number is scoped by
            ' FrmValue 9, branch and financial period.
            TxtID.Text = Clsmain.MaxRecord2("AllInvoices", "InvoiceCode")
            TxtInvoiceNo.Text = Clsmain.MaxRecord8("AllInvoices", "InvoiceID", "FrmValue", 9, "BranchID", BranchID, "FinancialID", FinancialID)

            TxtTime.Text = Format(Now, "HH:mm")
            DTInvoice.Text = Format(Now, "yyyy/MM/dd")
            DTSalesman.Text = Format(Now, "yyyy/MM/dd")

            TxtInvoiceNo.ReadOnly = False
            BtnEnableFalse()
            GetTypeIn()
            GetDateTypeIn()
            TxtInvoiceNo.Focus()
            SalesmanEnalb()
            TxtInvoiceNo.SelectAll()
            ProTax = "1"
            CmbCarName.SelectedValue = 0
            CmbPayments.SelectedIndex = 0
            PostGaid(UserLoginID)
            FillCustomerBranch(0)


        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Unlike NEWRECORD, skips CLEARDATA and TbD.Clear, so current entries such as the customer
    ''' remain. It refills customer branches for the selected customer instead of 0, and leaves
    ''' DTSalesman and SalesmanEnalb untouched.
    ''' </summary>
    Private Sub NEWRECORD1()

        Try
            X = False

            TxtID.Text = Clsmain.MaxRecord2("AllInvoices", "InvoiceCode")
            TxtInvoiceNo.Text = Clsmain.MaxRecord8("AllInvoices", "InvoiceID", "FrmValue", 9, "BranchID", BranchID, "FinancialID", FinancialID)

            TxtTime.Text = Format(Now, "HH:mm")
            DTInvoice.Text = Format(Now, "yyyy/MM/dd")
            TxtInvoiceNo.ReadOnly = False
            BtnEnableFalse()
            GetTypeIn()
            GetDateTypeIn()
            TxtInvoiceNo.Focus()
            ProTax = "1"
            CmbCarName.SelectedValue = 0
            CmbPayments.SelectedIndex = 0
            TxtInvoiceNo.SelectAll()
            PostGaid(UserLoginID)
            FillCustomerBranch(CmbNameCustomers.SelectedValue)

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Clears text only on controls placed directly on the form; text boxes and combos inside
    ''' containers keep their values. Counters and labels are then reset to 0 and the
    ''' customer-related fields are emptied.
    ''' </summary>
    Private Sub CLEARDATA()

        For Each c As Control In Me.Controls
            If TypeOf c Is TextBox Or TypeOf c Is ComboBox Then
                c.Text = ""
            End If
        Next

        TsPeriodCustomer.Text = 0
        TsMaxCreditCustomers.Text = 0
        TxtPerCu.Text = 0
        LblCustomerBalance.Text = 0
        LblRecieNo.Text = 0
        LblCountNo.Text = 0
        LbLItemQty.Text = 0
        LblCopyNo.Text = 0
        LblProfit.Text = 0
        LblReturnInNo.Text = 0
        LblQtyUnit.Text = ""
        NewCardNo = ""
        NewMobieCu = ""
        NewAddreCu = ""
        NewCusName = ""
        DeriveNo = "0"
        TaxNoCu = ""
        WaybillNo = ""
        EmailCust = ""
        CmbItemNo.Text = ""
        CmbItemName.Text = ""
    End Sub
    ''' <summary>
    ''' Rebuilds every total from scratch, keeping running sums in the text boxes through Val.
    ''' Example row: Quantity 2, Price 50, DiscountDetails 10, TaxDetails 13.5, NetDetails 103.5,
    ''' CostPrice 20, QuantityBouns 1, StatsTax 1. This gives totals 100, cost 20*(2+1)=60, item
    ''' quantity 3, VatB 100-10=90 and TxtVat1 100.
    ''' </summary>
    Private Sub SUMTotal()
        LblCountNo.Text = DGVINVOICE.Rows.Count
        TxtTotals.Text = "0"
        TxtDiscountAmount.Text = "0"
        TxtTaxTotal.Text = "0"
        TxtNet.Text = "0"
        LblProfit.Text = "0"
        LbLItemQty.Text = "0"
        TxtVat0.Text = "0"
        TxtVat1.Text = "0"
        Dim VatA As String = "0"
        Dim VatB As String = "0"
        For Each row As DataGridViewRow In Me.DGVINVOICE.Rows
            TxtTotals.Text = Val(row.Cells("Quantity").Value) * Val(row.Cells("Price").Value) + Val(TxtTotals.Text)
            TxtDiscountAmount.Text = Val(row.Cells("DiscountDetails").Value) + Val(TxtDiscountAmount.Text)
            TxtTaxTotal.Text = Val(row.Cells("TaxDetails").Value) + Val(TxtTaxTotal.Text)
            TxtNet.Text = Val(row.Cells("NetDetails").Value) + Val(TxtNet.Text)
            ' LblProfit first accumulates cost, including bonus quantity, and becomes profit only
            ' after the loop.
            LblProfit.Text = (Val(row.Cells("CostPrice").Value) * (Val(row.Cells("Quantity").Value) + Val(row.Cells("QuantityBouns").Value))) + Val(LblProfit.Text)
            LbLItemQty.Text = Val(row.Cells("Quantity").Value) + Val(row.Cells("QuantityBouns").Value) + Val(LbLItemQty.Text)

            ' Rows with StatsTax 0 go to the zero-rate bucket and any other value to the taxed
            ' bucket. TxtVat0 and TxtVat1 hold amounts before discount, while VatA and VatB hold
            ' amounts after it.
            If Val(row.Cells("StatsTax").Value) = 0 Then
                VatA = Val(VatA) + Val(row.Cells("Quantity").Value) * Val(row.Cells("Price").Value) - Val(row.Cells("DiscountDetails").Value)
                TxtVat0.Text = Val(TxtVat0.Text) + Val(row.Cells("Quantity").Value) * Val(row.Cells("Price").Value)
            Else
                VatB = Val(VatB) + Val(row.Cells("Quantity").Value) * Val(row.Cells("Price").Value) - Val(row.Cells("DiscountDetails").Value)
                TxtVat1.Text = Val(TxtVat1.Text) + Val(row.Cells("Quantity").Value) * Val(row.Cells("Price").Value)
            End If
        Next

        ' Guards against division by zero. With the example row, 10*100/100 gives 10 percent.
        If Val(TxtTotals.Text) = 0 Then TxtDiscountPer.Text = 0 Else TxtDiscountPer.Text = Math.Round(Val(TxtDiscountAmount.Text) * 100 / Val(TxtTotals.Text), 2)
        ' The rate is measured against the discounted taxed amount: 13.5*100/90 = 15.0, rounded to
        ' one decimal.
        If Val(VatB) = 0 Then TxtTaxPer.Text = 0 Else TxtTaxPer.Text = Math.Round(Val(TxtTaxTotal.Text) * 100 / Val(VatB), 1)
        LbLItemQty.Text = Clsmain.GetDis(Math.Round(Val(LbLItemQty.Text), 2))
        ' Profit is net minus tax minus accumulated cost: 103.5 - 13.5 - 60 = 30.
        LblProfit.Text = Clsmain.GetDis(Math.Round(Val(TxtNet.Text) - Val(TxtTaxTotal.Text) - Val(LblProfit.Text), 2))
        TxtTotals.Text = Clsmain.GetDis(Math.Round(Val(TxtTotals.Text), 2))
        TxtDiscountAmount.Text = Math.Round(Val(TxtDiscountAmount.Text), 2)
        TxtTaxTotal.Text = Clsmain.GetDis(Math.Round(Val(TxtTaxTotal.Text), 2))
        TxtNet.Text = Clsmain.GetDis(Math.Round(Val(TxtNet.Text), 2))
        TxtVat0.Text = Clsmain.GetDis(Math.Round(Val(TxtVat0.Text), 2))
        TxtVat1.Text = Clsmain.GetDis(Math.Round(Val(TxtVat1.Text), 2))
        ' Users without permission 337 see a mask instead of the profit figure.
        If Not ClsPer.HasPermission(PermissionString, 337) Then
            LblProfit.Text = "****"
        End If

        FillGridUnit()
    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()

    End Sub
    ''' <summary>
    ''' Loads payment-side customer details for the current invoice code with FrmValue 1 in the
    ''' active branch and period, and empties the fields when no row matches. An exception leaves
    ''' the previous values in place and shows no message.
    ''' </summary>
    Public Sub GetDataInvoice()
        Try
            Using ConGetInvoice As New SqlConnection
            ConGetInvoice.ConnectionString = SqlConstring
            Dim GetInvoice As New SqlCommand
            GetInvoice.Connection = ConGetInvoice
            Dim drInvoice As SqlDataReader

            If ConGetInvoice.State = ConnectionState.Closed Then ConGetInvoice.Open()
            GetInvoice.CommandText = "Select NameSales,CardNoCustomer,MobileCustomer,AddressCustomer from AllInvoicesDetailsPayment  where BranchID = @BranchID and " &
                    "FinancialID=@FinancialID  and InvoiceCode=@InvoiceCode and FrmValue=1"
            ' If(CObj(...), "") passes an empty string instead of Nothing, so the parameter always
            ' carries a value.
            GetInvoice.Parameters.AddWithValue("@BranchID", If(CObj(BranchID), ""))
            GetInvoice.Parameters.AddWithValue("@FinancialID", If(CObj(FinancialID), ""))
            GetInvoice.Parameters.AddWithValue("@InvoiceCode", If(CObj(TxtID.Text), ""))
            drInvoice = GetInvoice.ExecuteReader
            If drInvoice.Read Then
                TxtNameSale.Text = drInvoice("NameSales").ToString
                NewCardNo = drInvoice("CardNoCustomer").ToString
                NewMobieCu = drInvoice("MobileCustomer").ToString
                NewAddreCu = drInvoice("AddressCustomer").ToString

            Else
                TxtNameSale.Text = ""
                NewCardNo = ""
                NewMobieCu = ""
                NewAddreCu = ""

            End If
            GetInvoice.Dispose()
            drInvoice.Close()
            ConGetInvoice.Close()
            End Using
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Returns the earliest due date among the selected customer's invoices that still carry a
    ''' balance, and queries only for invoice type index 1.
    ''' </summary>
    Public Function GetMinDateCustomers() As String
        Dim MDate As String
        Try
            ' A correlated subquery sums vouchers with FrmValueVoucher 2 for the same invoice,
            ' branch and period. isnull makes an invoice with no vouchers count as 0 paid.
            Dim Str1 As String = "isnull((Select sum(VoucherAmount) from ViewAllVouchers_VouchersDetails where " &
                " ViewAllVouchers_VouchersDetails.InvoiceNo=ViewDueDate.InvoiceID and FrmValueVoucher=2 and ViewAllVouchers_VouchersDetails.BranchID=ViewDueDate.BranchID and ViewAllVouchers_VouchersDetails.FinancialID=ViewDueDate.FinancialID),0)"

            MDate = "0"
            ' Returns "0" if the invoice type is not index 1 or if no unpaid row exists (Min yields
            ' NULL, which is not a date), and Nothing on an error.
            If CmbTypeInvoice.SelectedIndex = 1 Then
                Using ConGetPeriodCustomers As New SqlConnection
                ConGetPeriodCustomers.ConnectionString = SqlConstring
                Dim GetPeriodCustomers As New SqlCommand
                GetPeriodCustomers.Connection = ConGetPeriodCustomers
                Dim drCustomers As SqlDataReader
                If ConGetPeriodCustomers.State = ConnectionState.Closed Then ConGetPeriodCustomers.Open()
                ' An invoice is open when NetTotal minus its vouchers, rounded to 2 decimals, is
                ' above 0. For example, a net of 100 with 99.999 paid rounds to 0 and is excluded.
                GetPeriodCustomers.CommandText = "Select Min(DateGr) As Date from ViewDueDate where BranchID = @BranchID and FinancialID=@FinancialID And " &
                    "Round((NetTotal-" & Str1 & "),2)>0 and PrCuID=@PrCuID"
                GetPeriodCustomers.Parameters.AddWithValue("@BranchID", If(CObj(BranchID), ""))
                GetPeriodCustomers.Parameters.AddWithValue("@FinancialID", If(CObj(FinancialID), ""))
                GetPeriodCustomers.Parameters.AddWithValue("@PrCuID", CStr(CmbNameCustomers.SelectedValue) & "")
                drCustomers = GetPeriodCustomers.ExecuteReader
                If drCustomers.Read Then
                    MDate = drCustomers("Date").ToString
                End If
                If Not IsDate(MDate) Then MDate = "0"
                GetPeriodCustomers.Dispose()
                drCustomers.Close()
                ConGetPeriodCustomers.Close()
                End Using
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
            MDate = Nothing
        End Try
        Return MDate
    End Function
End Class
