' Drives part of the purchase invoice form: Enter-key movement between entry fields, the default
' currency and its exchange rate, foreign-to-local price and net conversion, working out a unit
' price from a tax-inclusive line total, and spreading extra expenses over item prices. It also
' opens related forms (quotations, sales, branch transfers, price editing, journal entries,
' returns, barcode printing), passing along the invoice ID or number. The exchange rate in
' TxtPriceTransfer is shared state: CmbCurr sets it, and it feeds both TxtPrice and TxtNetCurr.
' The form-level ItemsNo carries an item number between this form and the dialogs it opens;
' GetItemR is one writer.
Imports Accounting.ClsMain
Imports BasicData.ClsMain
Imports Purchases.ClsMain
Imports Classes.ClsMain
Imports Reports.ClsMain
Imports System.Data.SqlClient

Partial Public Class FrmPurchaseInvoices
    Inherits System.Windows.Forms.Form

    Private Sub TxtID_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtID.KeyUp
        ' On Error Resume Next means a failed focus change is ignored, so Enter simply does
        ' nothing.
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtInvoiceNo.Focus()

        End Select
    End Sub

    Private Sub BtnNew_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnNew.MouseClick
        TxtInvoiceNo.Focus()
    End Sub
    ''' <summary>
    ''' Loads the currency row flagged LocalOrForiegn=0 and makes it the current currency, its rate
    ''' and the captions of Label9, Label3 and the grid's Price column. Setting
    ''' CmbCurr.SelectedValue can raise CmbCurr_SelectedIndexChanged, which rewrites Label26, Label8
    ''' and PriceF and, while BtnSave is enabled, the rate as well. Any exception is discarded, so
    ''' on failure the controls keep their previous values.
    ''' </summary>
    Public Sub GetCurrencyDefult()
        Try
            Dim con As New SqlConnection
            con.ConnectionString = SqlConstring

            Dim Com As New SqlCommand
            Com.Connection = con

            con.Open()
            Com.CommandText = "Select * from Currency  where  LocalOrForiegn=0"
            Dim reader As SqlDataReader
            reader = Com.ExecuteReader
            ' Only the first matching row is used; with no row, nothing on the form changes.
            If (reader.Read()) Then
                CmbCurr.SelectedValue = CInt(Val(reader("CurrencyID").ToString))
                ' Rate is kept to four decimals, e.g. 3.750049 becomes 3.75.
                TxtPriceTransfer.Text = Math.Round(Val(reader("TransferRateGeneral").ToString), 4)
                Label9.Text = Clsmain.GetMsg("Price") + reader("CurrencyCode").ToString
                Label3.Text = Clsmain.GetMsg("Net") + reader("CurrencyCode").ToString
                DGVINVOICE.Columns("Price").HeaderText = Label9.Text
            End If
            reader.Close()
            con.Close()
        Catch ex As Exception

        End Try
    End Sub
    Public Function GetItemR(ByVal ItemNoR As String)
        ' Stores the number for BtnBrowse_Click to pick up after its dialog closes; the function
        ' returns nothing.
        ItemsNo = ItemNoR
    End Function
    Private Sub BtnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrowse.Click

        Dim FrmNewR As New BasicData.FrmSearchItems
        FrmNewR.GETITEMSNO("PIn", CmbItemNo.Text)
        FrmNewR.ShowDialog()
        ' An empty ItemsNo means the dialog closed with no item chosen.
        If ItemsNo <> "" Then
            CmbItemNo.Text = ItemsNo
            ' Calls the Leave handler directly so the chosen number goes through the same lookup
            ' as a typed one.
            CmbItemNo_Leave(sender, e)
            ' Cleared after use so a later browse that picks nothing doesn't reuse this item.
            ItemsNo = ""
            CmbUnitName.Focus()
        End If
    End Sub

    Private Sub CmbPayments_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbPayments.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbFund.Focus()
        End Select
    End Sub

    Private Sub CmbPayments_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbPayments.SelectedIndexChanged
        ' Only the second payment choice (index 1) enables Panel3; every other index, including -1
        ' with no selection, disables it.
        If CmbPayments.SelectedIndex = 1 Then
            Panel3.Enabled = True
        Else
            Panel3.Enabled = False
        End If
    End Sub

    Private Sub TxtCheckNo_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCheckNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                DtCheck.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' Invoice type index 1 edits a provider record in FrmProviders and then reloads the provider
    ''' list; any other type collects the provider name in FrmDetailProvider and keeps it as free
    ''' text.
    ''' </summary>
    Public Sub ShowProvider()
        If CmbTypeInvoice.SelectedIndex = 1 Then
            Dim CustProv As String = ""

            Dim Fr As New BasicData.FrmProviders
            Fr.GetC(CmbNameProvider.SelectedValue)
            CustProv = CmbNameProvider.Text
            Fr.ShowDialog()
            ' Only "ar-Sa" and "en-Us" reload the list, using the Arabic or English name column;
            ' any other language skips the reload.
            If currentLanguage = "ar-Sa" Then
                Clsmain.FILLCOMBOBOX8("ProviderCustomers", "PCName", "ProviderCustomerID", "BranchID", BranchID, "FrmValueCust", 1, CmbNameProvider)
            ElseIf currentLanguage = "en-Us" Then
                Clsmain.FILLCOMBOBOX8("ProviderCustomers", "PCNameEng", "ProviderCustomerID", "BranchID", BranchID, "FrmValueCust", 1, CmbNameProvider)
            End If
            CmbNameProvider.Text = CustProv
            CmbNameProvider.Focus()
            ' Cash payment (index 0) moves on to TxtProvNo; any other payment type goes to the
            ' check number.
            If CmbPayments.SelectedIndex = 0 Then
                TxtProvNo.Focus()
            Else
                TxtCheckNo.Focus()
            End If
        Else
            Dim Fr As New FrmDetailProvider
            Fr.InvoiceNo = TxtID.Text
            Fr.CustProv = CmbNameProvider.Text
            ' TSave is the opposite of BtnSave.Enabled, so it is True only when the invoice can't
            ' be saved from this form.
            If BtnSave.Enabled = True Then
                Fr.TSave = False
            Else
                Fr.TSave = True
            End If
            Fr.ShowDialog()
            ' SelectedValue 0 detaches the combo from any listed provider, so the name from the
            ' detail form stands as typed text.
            CmbNameProvider.SelectedValue = 0
            CmbNameProvider.Text = Fr.CustProv
            CmbFund.Focus()

        End If


    End Sub
    Private Sub BtnBrows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrows.Click
        ShowProvider()
    End Sub
    Public Sub UpdatePrice()
        ' The price-update button is usable only while CmbUpdatePrice is on index 0.
        If CmbUpdatePrice.SelectedIndex = 0 Then
            BtnEditPrice.Enabled = True
        Else
            BtnEditPrice.Enabled = False
        End If
    End Sub
    Private Sub TxtProvNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtProvNo.TextChanged
    End Sub

    Private Sub CmbCostCenter_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtProvNo.Focus()
            Case Keys.ControlKey
                Dim Fr As New BasicData.FrmSearchData
                Fr.Frm = "1"
                Fr.ShowDialog()
                ' "0" from the search form means nothing was picked, so the current cost center is
                ' kept.
                If Fr.NOR <> "0" Then
                    CmbCostCenter.SelectedValue = CInt(Val(Fr.NOR))
                End If
        End Select
    End Sub
    Private Sub BtnEditPrice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEditPrice.Click
        UpdatePriceItems()
    End Sub
    ''' <summary>
    ''' Spreads the invoice's extra expenses over item prices as one ratio. It needs an invoice ID,
    ''' CmbUpdatePrice on index 0 and a Yes answer; the question defaults to No.
    ''' </summary>
    Public Sub UpdatePriceItems()
        If TxtID.Text <> "" Then
            If CmbUpdatePrice.SelectedIndex = 0 Then
                Dim rr As String = MessageBox.Show(Clsmain.GetMsg("UpdatePriceItems"), Clsmain.GetMsg("HeaderRepN"), _
                       MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
                       MessageBoxDefaultButton.Button2, _
                       MessageBoxOptions.RightAlign)


                If rr = vbYes Then
                    ' LoadDisplayExp("1") runs before the ratio is read from TxtExAmount, and
                    ' LoadDisplayExp("0") runs after the updates.
                    LoadDisplayExp("1")
                    Dim Ratio As Double
                    ' Ratio is expenses over the pre-tax net, e.g. expenses 50, net 1150, tax 150
                    ' gives 50 / 1000 = 0.05.
                    Ratio = Val(Clsmain.GetDisNo(TxtExAmount.Text) / (Clsmain.GetDisNo(TxtNet.Text) - Clsmain.GetDisNo(TxtTaxTotal.Text)))
                    ' The same ratio goes to the general, average and cost-only price updates in
                    ' this order, followed by the invoice price update.
                    UpdateAllPrice(Ratio)
                    UpdatePriceAverAge(Ratio)
                    UpdatePriceCostOnly(Ratio)
                    UpdatePriceInvoice()
                    BtnEditPrice.Enabled = False
                    ' Switching to index 1 and disabling the button keeps the same expenses from
                    ' being applied a second time.
                    CmbUpdatePrice.SelectedIndex = 1

                    ' Writes one log entry (type 63) per item row; the grid's empty new row is
                    ' skipped because it has no ItemID.
                    For Each vRow As DataGridViewRow In DGVINVOICE.Rows
                        If Not vRow.IsNewRow Then
                            Clsmain.SaveAllTransfer("تحديث أسعار الاصناف / فاتورة مشتريات", 63, 1, vRow.Cells("ItemID").Value.ToString, BranchID)
                        End If
                    Next

                    LoadDisplayExp("0")


                End If
            End If

        End If

    End Sub
    Private Sub TxtPriceTransfer_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPriceTransfer.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbItemNo.Focus()
        End Select
    End Sub

    Private Sub CmbCurr_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCurr.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtPriceTransfer.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Updates the foreign price captions and the PriceF column header for the chosen currency. The
    ''' rate is reloaded only while BtnSave is enabled, so an invoice that can't be saved keeps its
    ''' stored rate. Currency value 1 hides every foreign-price control.
    ''' </summary>
    Private Sub CmbCurr_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCurr.SelectedIndexChanged
        Try
            Label26.Text = Clsmain.GetMsg("Price") + CmbCurr.Text
            Label8.Text = Clsmain.GetMsg("Net") + CmbCurr.Text
            DGVINVOICE.Columns("PriceF").HeaderText = Label26.Text


            If BtnSave.Enabled = True Then
                TxtPriceTransfer.Text = Math.Round(Val(Clsmain.GetEnter4("Currency", "TransferRateGeneral", "CurrencyID", CmbCurr.SelectedValue)), 4)
                If CmbCurr.SelectedValue = 1 Then
                    Label26.Visible = False
                    TxtPriceCurr.Visible = False
                Else
                    Label26.Visible = True
                    TxtPriceCurr.Visible = True
                End If
            End If
            If CmbCurr.SelectedValue = 1 Then
                DGVINVOICE.Columns("PriceF").Visible = False
                ' With PriceF hidden the grid fits without a horizontal scrollbar, so only the
                ' vertical one is kept.
                DGVINVOICE.ScrollBars = ScrollBars.Vertical
            Else
                DGVINVOICE.Columns("PriceF").Visible = True
                DGVINVOICE.ScrollBars = ScrollBars.Both


            End If

        Catch ex As Exception
            ' Any failure, such as no selected currency, falls back to a rate of 1.
            TxtPriceTransfer.Text = 1
        End Try
    End Sub

    Private Sub TxtPriceCurr_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPriceCurr.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtPrice.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Also handles CmbCurr.SelectedIndexChanged, so the local price is recalculated when either
    ''' the foreign price or the currency changes.
    ''' </summary>
    Private Sub TxtPriceCurr_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtPriceCurr.TextChanged, CmbCurr.SelectedIndexChanged
        Try

            ' Local price is rate times foreign price to three decimals, e.g. 3.75 × 10.5 =
            ' 39.375; text that can't be converted throws and the price becomes 0.
            TxtPrice.Text = Math.Round(Val(TxtPriceTransfer.Text * TxtPriceCurr.Text), 3)
        Catch ex As Exception
            TxtPrice.Text = 0
        End Try
    End Sub

    Private Sub TxtNet_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtNet.TextChanged
        Try

            ' A zero or non-numeric rate would mean dividing by zero, so the foreign net is shown
            ' as 0 instead.
            If Val(TxtPriceTransfer.Text) = 0 Then
                TxtNetCurr.Text = 0
            Else
                ' Foreign net is local net over the rate to two decimals, e.g. 375 / 3.75 = 100,
                ' formatted by GetDis.
                TxtNetCurr.Text = Clsmain.GetDis(Math.Round(Val(TxtNet.Text / TxtPriceTransfer.Text), 2))
            End If
        Catch ex As Exception
            TxtNetCurr.Text = 0
        End Try
    End Sub

    Private Sub LisNo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LisNo.SelectedIndexChanged
        GetInvoiceShow()
    End Sub

    Private Sub TxtBounsQty_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBounsQty.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' A visible Label26 means a foreign currency is active, so the foreign price is
                ' entered first.
                If Label26.Visible = True Then
                    TxtPriceCurr.Focus()
                Else
                    TxtPrice.Focus()

                End If
        End Select

    End Sub

    Private Sub TxtTax_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtTaxItem.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If TxtTaxPerItem.Visible = True And TxtTaxPerItem.Enabled = True Then
                    TxtTaxPerItem.Focus()
                Else
                    If TxtNetItems.ReadOnly = False Then
                        TxtNetItems.Focus()
                    Else
                        BtnAddItem.Focus()
                    End If
                End If
            ' While the invoice can be saved, Ctrl shows or hides the per-item tax field and its
            ' label.
            Case Keys.ControlKey
                If BtnSave.Enabled = True Then
                    If TxtTaxPerItem.Visible = True Then
                        LblPerTax.Visible = False
                        TxtTaxPerItem.Visible = False
                    Else
                        LblPerTax.Visible = True
                        TxtTaxPerItem.Visible = True
                    End If
                End If

        End Select
    End Sub

    Private Sub TxtTaxPerItem_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtTaxPerItem.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If TxtNetItems.ReadOnly = False Then

                    TxtNetItems.Focus()

                Else
                    BtnAddItem.Focus()
                End If
        End Select
    End Sub


    Public Sub BTNARCHIVERECORED()
        If TxtInvoiceNo.Text <> "" Then

            Dim fr As New BasicData.FrmScanerDoc
            fr.DocNoR = TxtInvoiceNo.Text
            ' FrmR 5 tells the scanner form which document type the invoice number belongs to;
            ' nothing opens without an invoice number.
            fr.FrmR = 5
            fr.ShowDialog()
        End If
    End Sub
    Private Sub TxtNetItems_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtNetItems.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter

                BtnAddItem.Focus()

        End Select
    End Sub

    ''' <summary>
    ''' When the line total is typed in, works back to a unit price that reproduces it to three
    ''' decimals. The total is taken as tax-inclusive: with total 115, tax 15% and quantity 2, the
    ''' tax is 115 - 115/1.15 = 15 and the unit price is (115 + 0 - 15) / 2 = 50.
    ''' </summary>
    Private Sub TxtNetItems_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtNetItems.Leave
        If TxtNetItems.ReadOnly = False Then

            If Val(TxtQty.Text) > 0 Then
                ShowAmountPercent(TxtDiscountItems.Text)

                Dim TotalItem As String = Math.Round(Val(TxtNetItems.Text), 3)
                Dim RefundValueItem As String = Math.Round(Val(TotalItem) - Val(TotalItem) / ((Val(TxtTaxPerItem.Text) * 0.01) + 1), 3)
                Dim DiscountItem As String = Math.Round(Val(TxtDiscountItems.Text), 3)
                Dim NetItem As String = Math.Round((Val(TotalItem) + Val(DiscountItem) - Val(RefundValueItem)) / Val(TxtQty.Text), 3)
                Dim ValTotal As String = "0"
                Dim ValDis As String = "0"
                ' Checks that price × qty - discount + tax gives back the total after rounding; if
                ' it doesn't, the discount is rebuilt.
                If Val(TotalItem) <> Math.Round(Val(NetItem) * Val(TxtQty.Text) - Val(DiscountItem) + Val(RefundValueItem), 3) Then
                    DiscountItem = 0
                    NetItem = Math.Round((Val(TotalItem) + Val(DiscountItem) - Val(RefundValueItem)) / Val(TxtQty.Text), 3)
                    ' Raises the unit price by 0.001 until price × qty passes the pre-tax total,
                    ' and the excess becomes the discount. Example: total 100, tax 0, qty 3 gives
                    ' 33.333 (short by 0.001), then 33.334 with discount 0.002. The loop ends
                    ' because qty is above zero, so each step adds to the excess.
                    While 1
                        ValTotal = Math.Round(Val(NetItem) * Val(TxtQty.Text) - Val(TotalItem) + Val(RefundValueItem), 3)
                        If Val(ValTotal) > 0 Then
                            TxtPrice.Text = Math.Round(Val(NetItem), 3)
                            TxtDiscountItems.Text = Math.Round(Val(ValTotal), 3)
                            Exit While
                        End If
                        NetItem = Math.Round(Val(NetItem) + 0.001, 3)
                    End While
                Else
                    TxtPrice.Text = Math.Round(Val(NetItem), 3)

                End If


            Else
                ' A quantity of zero or less can't carry a unit price, so it is set to 0.
                TxtPrice.Text = 0
            End If
        End If

    End Sub

    ''' <summary>
    ''' Each transfer function opens its target form as a sibling MDI child, loaded from this
    ''' invoice ID through GetOrderID. Errors are discarded and the functions return nothing.
    ''' </summary>
    Public Function TrasferToQuotation()
        Try
            If TxtID.Text <> "" Then
                Dim FRR As New PointOfSales.FrmQuotations
                FRR.MdiParent = Me.MdiParent
                FRR.GetOrderID(TxtID.Text)
                FRR.Show()
            End If
        Catch ex As Exception

        End Try

    End Function


    Public Function TrasferToSales()
        Try
            If TxtID.Text <> "" Then
                Dim FRR As New PointOfSales.FrmSalesInvoices
                ' A stored width of "0" means keep the form's own width.
                If Not Clsmain.GetSizeWForm("Sales") = "0" Then
                    FRR.Width = Clsmain.GetSizeWForm("Sales")
                End If
                FRR.MdiParent = Me.MdiParent
                FRR.GetOrderID(TxtID.Text)
                FRR.Show()
            End If

        Catch ex As Exception

        End Try

    End Function
    Public Function TrasferToBranch()
        Try
            If TxtID.Text <> "" Then
                Dim FRR As New Inventory_Stocks.FrmTransferBranches
                If Not Clsmain.GetSizeWForm("TrRe") = "0" Then
                    FRR.Width = Clsmain.GetSizeWForm("TrRe")
                End If
                FRR.MdiParent = Me.MdiParent
                FRR.GetOrderID(TxtID.Text)
                FRR.Show()
            End If

        Catch ex As Exception

        End Try

    End Function
    Public Function TrasferToOutStock()
        Try
            If TxtID.Text <> "" Then
                Dim FRR As New Inventory_Stocks.FrmSalemanIncomingStocks
                If Not Clsmain.GetSizeWForm("TrRe") = "0" Then
                    FRR.Width = Clsmain.GetSizeWForm("TrRe")
                End If
                FRR.MdiParent = Me.MdiParent
                FRR.GetOrderID(TxtID.Text)
                FRR.Show()
            End If
        Catch ex As Exception

        End Try

    End Function
    Public Function EditPriceItems()
        Try
            If TxtID.Text <> "" Then
                Dim FRR As New Inventory_Stocks.FrmEditPriceItems
                FRR.MdiParent = Me.MdiParent
                FRR.InvoiceNo = TxtID.Text
                FRR.Show()
            End If
        Catch ex As Exception

        End Try

    End Function

    Private Sub CmbItemName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbItemName.SelectedIndexChanged

    End Sub

    Private Sub LblGaidNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblGaidNo.Click
        ' "0" means no entry is linked; opening it also needs permission 44.
        If LblGaidNo.Text <> "0" Then
            If ClsPer.HasPermission(PermissionString, 44) Then
                Dim Fr1 As New Accounting.FrmMovementsEntry
                Fr1.GetTypeAddj(0, LblGaidNo.Text)
                Fr1.MdiParent = Me.MdiParent
                Fr1.Show()
            End If
        End If
    End Sub

    Private Sub LblUserNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblUserNo.Click
        If LblUserNo.Text <> "0" Then
            If ClsPer.HasPermission(PermissionString, 477) Then
                Dim Fr As New BasicData.FrmReportOfAllTransUser
                Fr.FrmTypeID = 18
                Fr.FrmInINo = TxtInvoiceNo.Text
                Fr.MdiParent = Me.MdiParent
                Fr.Show()
            End If

        End If
    End Sub

    Private Sub LblReturnInNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblReturnInNo.Click
        ' Refreshes the return number first, so the check below uses current data.
        GetReturnNo()
        If LblReturnInNo.Text <> "0" Then
            If ClsPer.HasPermission(PermissionString, 40) Then
                Dim fr As New FrmReturnPurchasesInvoices
                If Not Clsmain.GetSizeWForm("RPurch") = "0" Then
                    fr.Width = Clsmain.GetSizeWForm("RPurch")
                End If
                fr.GetTypeAddj(0, LblReturnInNo.Text)
                fr.MdiParent = Me.MdiParent
                fr.Show()
            End If

        End If
    End Sub

    Private Sub CmbFund_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbFund.SelectionChangeCommitted
        ' With no fund selected, the balance shows 0.
        If CmbFund.SelectedValue Is Nothing Then
            LblProviderBalance.Text = 0
        Else
            ' Maps the fund code to its account through MainData, then reads that account's
            ' balance for the current branch and financial period.
            Dim FundAccNo As String = Clsmain.GetEnter4("MainData", "MAccID", "MDCode", CmbFund.SelectedValue)
            LblProviderBalance.Text = Clsmain.GetDis(Val(Clsmain.GetEnter8("ViewChartOfAccount", "Balance", "AccID", FundAccNo, "BranchID", BranchID, "FinancialID", FinancialID)))
            ' GetBalanceAcc picks the color: white when it returns True, navy otherwise.
            If Clsmain.GetBalanceAcc(FundAccNo, PermissionStringAcc) Then
                LblProviderBalance.ForeColor = Color.White
            Else
                LblProviderBalance.ForeColor = Color.Navy
            End If
        End If

    End Sub

    Private Sub ToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem7.Click
        If TxtInvoiceNo.Text.Trim = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectInvoiceReN"), Clsmain.GetMsg("HeaderRepN"))
        Else
            NEWRECORD1()

        End If

    End Sub

    Private Sub ToolStripMenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem8.Click
        If TxtInvoiceNo.Text <> "" Then
            Dim fr As New FrmExpPurchases_Sales
            fr.InExp = TxtInvoiceNo.Text
            fr.ShowDialog()
            ' Reloads the expense figures after the dialog, since it can change them.
            LoadDisplayExp("0")
        End If
    End Sub

    Private Sub ToolStripMenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem9.Click
        Dim Fr As New FrmPricePurchaseItems
        ' The price form is given the provider through the shared ProID, which is set before it
        ' opens.
        ProID = CmbNameProvider.SelectedValue
        Fr.GetItems(CmbItemNo.Text)
        Fr.MdiParent = Me.MdiParent
        Fr.Show()
    End Sub

    Private Sub ToolStripMenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem10.Click
        ' The sales price form is given the current item through the shared ItemsNo.
        ItemsNo = CmbItemNo.Text
        Dim Fr As New PointOfSales.FrmPriceSalesItems
        Fr.MdiParent = Me.MdiParent
        Fr.Show()
    End Sub

    Private Sub ToolStripMenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem11.Click
        ' Printing stops when no barcode printer is set in the registry options.
        If Clsmain.GetRegValue(Clsmain.GetApplicationName, "printbarcode") = "" Then
            MessageBox.Show("الرجاء تحديد طابعة الباركود في خيارات النظام - please select print barcode", "")
            Exit Sub
        End If

        Dim FrInvoices As New BasicData.FrmBarCode
        ' Sends the invoice ID with the "Pu" code and type 2 so the barcode form loads this
        ' invoice's items.
        FrInvoices.GetAllNo(TxtID.Text, "Pu", 2)
        FrInvoices.MdiParent = Me.MdiParent
        FrInvoices.Show()
    End Sub

End Class
