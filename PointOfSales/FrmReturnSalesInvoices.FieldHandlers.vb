' Event handlers for a sales-return invoice form: keyboard navigation between fields, loading a
' customer's balance and branches, spreading an invoice discount over the grid rows, working a
' unit price back from a typed net amount, printing a cashier receipt and guarding salesman
' changes. BtnSave.Enabled serves as the edit-mode flag: double-click item lookup works only when
' it is off, while discount limits and salesman guards apply only when it is on. ItemsNo is shared
' state: GetItemR writes it, and BtnBrowse_Click reads and clears it after the search dialog
' closes. SaID holds the salesman selected when the combo gains focus, so a rejected change can be
' reverted.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports BasicData
Imports Reports
Imports System.Drawing
Partial Public Class FrmReturnSalesInvoices
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the item card only when the invoice is not being edited (save disabled), a row is
    ''' current, and the user holds permission 22.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        If BtnSave.Enabled = False AndAlso DGVINVOICE.CurrentRow IsNot Nothing Then
            If ClsPer.HasPermission(PermissionString, 22) = True Then
                Dim FRMC As New FrmItems
                FRMC.MdiParent = Me.MdiParent
                FRMC.GetItemNo(DGVINVOICE.CurrentRow.Cells("ItemID").Value)
                FRMC.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shared by several header fields; suppressing the Enter key press keeps the key from reaching
    ''' the control, so Enter acts only as a navigation key.
    ''' </summary>
    Private Sub TxtInvoiceNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtInvoiceNo.KeyDown, CmbPrice.KeyDown, CmbNameCustomers.KeyDown, CmbTypeInvoice.KeyDown, CmbFund.KeyDown, CmbTypeReturn.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
        End If
    End Sub

  
    ''' <summary>
    ''' Reloads CmbBranchCustomer with the customer's branches under the current branch; Val turns a
    ''' non-numeric id into 0, and the selection is reset to 0 so no branch from the previous
    ''' customer stays selected.
    ''' </summary>
    Public Sub FillCustomerBranch(ByVal CustID As String)
        Dim Dss As New DataSet
        Dim Sqlstr As String = "SELECT ID,PCName,PCName FROM CustomersBranch where  BranchID=" & ModPointOfSales.BranchID & " and CustomerID=" & Val(CustID) & ""
        Clsmain.filldataset(CmbBranchCustomer, Dss, Sqlstr, "2")

        CmbBranchCustomer.SelectedValue = 0
    End Sub
    Private Sub CmbItemName_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemName.SelectedIndexChanged

    End Sub

    Private Sub DGVINVOICE_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    ''' <summary>
    ''' Looks up the customer's AccID, then reads that account's Balance for the current branch and
    ''' financial period and shows it formatted by GetDis. The branch list is refilled, and the
    ''' label colour follows GetBalanceAcc. Any exception is swallowed, so a failed lookup leaves
    ''' the label as it was.
    ''' </summary>
    Private Sub CmbNameCustomers_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbNameCustomers.SelectedIndexChanged
        Try
            If CmbNameCustomers.SelectedValue Is Nothing Then
                LblCustomerBalance.Text = 0
            Else
                Dim Accid As String = Clsmain.GetEnter4("ProviderCustomers", "AccID", "ProviderCustomerID", CmbNameCustomers.SelectedValue)
                LblCustomerBalance.Text = Clsmain.GetDis(Val(Clsmain.GetEnter8("ViewChartOfAccount", "Balance", "AccID", Accid, "BranchID", ModPointOfSales.BranchID, "FinancialID", ModPointOfSales.FinancialID)))
                FillCustomerBranch(CmbNameCustomers.SelectedValue)
                If Clsmain.GetBalanceAcc(Accid, ModPointOfSales.PermissionStringAcc) = True Then
                    LblCustomerBalance.ForeColor = Color.White
                Else
                    LblCustomerBalance.ForeColor = Color.Navy
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Stores the chosen item number in ItemsNo for BtnBrowse_Click to pick up; no value is
    ''' returned.
    ''' </summary>
    Public Function GetItemR(ByVal ItemNoR As String)
        ItemsNo = ItemNoR
    End Function

    ''' <summary>
    ''' Shows the item search modally, seeded with "RSIn" and the current item text; ItemsNo is
    ''' checked only after the dialog closes.
    ''' </summary>
    Private Sub BtnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrowse.Click

        Dim Search As New FrmSearchItems
        Search.GETITEMSNO("RSIn", CmbItemNo.Text)

        Search.ShowDialog()
        If ItemsNo <> "" Then

            CmbItemNo.Text = ItemsNo
            ' Running the Leave handler loads the chosen item exactly as if the user had typed it
            ' and tabbed out.
            CmbItemNo_Leave(sender, e)
            ' Cleared so that a later search closed without a choice does not reuse this item.
            ItemsNo = ""
            CmbUnitName.Focus()
        End If
    End Sub


    
    ''' <summary>
    ''' Enter moves on to the return type; F5 opens search mode "7" scoped to the selected customer
    ''' and selects whatever NOR it returns. On Error Resume Next ignores any failure.
    ''' </summary>
    Private Sub CmbBranchCustomer_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbBranchCustomer.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbTypeReturn.Focus()

            Case Keys.F5
                Dim newDlg As New FrmSearchData
                newDlg.Frm = "7"
                newDlg.CutID = CmbNameCustomers.SelectedValue

                newDlg.ShowDialog()
                CmbBranchCustomer.SelectedValue = newDlg.NOR
        End Select
    End Sub

    Private Sub CmbBranchCustomer_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbBranchCustomer.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Enter moves focus to the salesman date picker.
    ''' </summary>
    Private Sub TxtSalesmanNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSalesmanNo.KeyUp
        On Error Resume Next
       
        Select Case e.KeyCode
            Case Keys.Enter
                DTSalesman.Focus()
        End Select
    End Sub

    Private Sub TxtSalesmanNo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSalesmanNo.TextChanged

    End Sub

    ''' <summary>
    ''' F5 opens search mode "1"; a NOR of "0" means nothing was picked, so the current cost center
    ''' is kept.
    ''' </summary>
    Private Sub CmbCostCenter_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbItemNo.Focus()

            Case Keys.F5
                Dim newDlg As New FrmSearchData
                newDlg.Frm = "1"

                newDlg.ShowDialog()
                If newDlg.NOR = "0" Then

                Else
                    CmbCostCenter.SelectedValue = newDlg.NOR

                End If

        End Select
    End Sub

    Private Sub TxtDiscountAmount_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDiscountAmount.TextChanged

    End Sub

    ''' <summary>
    ''' Enter jumps straight to Save; the discount itself is recalculated on Leave.
    ''' </summary>
    Private Sub TxtDiscountPer_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtDiscountPer.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter

                BtnSave.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Recomputing on leave keeps row discounts, taxes and nets in step with the percent typed.
    ''' </summary>
    Private Sub TxtDiscountPer_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDiscountPer.Leave
        GetDiscountPer()

    End Sub

    ''' <summary>
    ''' Discount amount = invoice total × percent / 100, rounded to 3 places; e.g. a total of 200 at
    ''' 5 gives 10. In edit mode a discount above the total (percent over 100) shows a warning and
    ''' resets both fields to 0.
    ''' </summary>
    Public Sub GetDiscountPer()
        Try

            TxtDiscountAmount.Text = Math.Round(Val(Clsmain.GetDisNo(TxtTotals.Text)) * Val(TxtDiscountPer.Text) * 0.01, 3)

            If BtnSave.Enabled = True Then
                If Val(TxtDiscountAmount.Text) > Val(Clsmain.GetDisNo(TxtTotals.Text)) Then
                    MessageBox.Show(Clsmain.GetMsg("MaxDiscN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtDiscountAmount.Text = 0
                    TxtDiscountPer.Text = 0
                End If
            End If
            Dim R As DataGridViewRow
            ' Spreads the discount over rows in proportion to each row total; with rows of 150 and
            ' 50 and a discount of 10, they get 7.5 and 2.5. A zero invoice total gives every row
            ' 0 instead of dividing by zero.
            For Each R In DGVINVOICE.Rows

                R.Cells("DiscountDetails").Value = IIf(Val(Clsmain.GetDisNo(TxtTotals.Text)) = 0, 0, Math.Round((Val(TxtDiscountAmount.Text) / Val(Clsmain.GetDisNo(TxtTotals.Text))) * Val(R.Cells("TotalDetails").Value), 3))

                ' Tax is charged on the discounted amount: (150 − 7.5) × 15% = 21.375, giving a
                ' net of 150 − 7.5 + 21.375 = 163.875.
                R.Cells("TaxDetails").Value = Math.Round((Val(R.Cells("TotalDetails").Value) - Val(R.Cells("DiscountDetails").Value)) * Val(R.Cells("TaxPerItem").Value) * 0.01, 3)

                R.Cells("NetDetails").Value = Math.Round(Val(R.Cells("TotalDetails").Value) - Val(R.Cells("DiscountDetails").Value) + Val(R.Cells("TaxDetails").Value), 3)
            Next
            ' Invoice totals are rebuilt from the updated rows; any exception in the method is
            ' swallowed.
            SUMTotal()

        Catch ex As Exception

        End Try
    End Sub


    Private Sub BtnCashier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCashier.Click
        BTNPRINTEDC()

    End Sub
    ''' <summary>
    ''' Does nothing until an invoice id is loaded. The ChprintCashier registry value selects the
    ''' path: "False" previews through FrmMainReport, and any other value prints straight to the
    ''' cashier printer. Both paths query the invoice lines with ProductItem '0' and pick the Arabic
    ''' or English report file and header by current language. Errors are shown in a message box.
    ''' </summary>
    Private Sub BTNPRINTEDC()
        Try

            If TxtID.Text = "" Then
                Exit Sub
            End If

            If Clsmain.GetRegValue(Clsmain.GetApplicationName(), "ChprintCashier") = "False" Then
                Dim sqlst As String = ""
                Dim DSReport As New DSReport
                sqlst = "Select * from ViewAllInvoice_InvoiceDetails where InvoiceCode=" & Val(TxtID.Text) & " and ProductItem='0' Order By ID"
                'Print Cashier
                Dim Rptype As String = ""
                Dim Ha As String = ""
                If currentLanguage = "ar-Sa" Then
                    Rptype = Application.StartupPath & "\SalesInvoicesReturnCash.rpt"
                    Ha = ObInformation(1) & vbNewLine & Clsmain.GetCampanyData()


                ElseIf currentLanguage = "en-Us" Then
                    Rptype = Application.StartupPath & "\SalesInvoicesReturnCashEng.rpt"
                    Ha = ObInformation(4) & vbNewLine & Clsmain.GetCampanyData()


                End If
                Dim ClsReport As New ClsReport
                ClsReport.SetvaluesForReport(sqlst, DSReport, Rptype, "ViewAllInvoice_InvoiceDetails")
                Dim FrmR As New FrmMainReport
                Dim Ha2 As String = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "CashierFooter")
                ' Header Ha and the CashierFooter registry text are passed to the preview form
                ' with mode 11.
                FrmR.GetValue3(11, Ha, Ha2)
                FrmR.Show()
            Else
                Dim sqlst As String = ""
                Dim Sqlconn As New SqlConnection
                Sqlconn.ConnectionString = SqlConstring
                Dim DSReport As New DSReport

                sqlst = "Select * from ViewAllInvoice_InvoiceDetails where InvoiceCode=" & Val(TxtID.Text) & " and ProductItem='0' Order By ID"
                Dim da As New SqlDataAdapter(sqlst, Sqlconn)

                da.Fill(DSReport, "ViewAllInvoice_InvoiceDetails")
                ' Company data for the receipt: phone and fax become the company value, " - ",
                ' then the value of branch BranchID. The branch image replaces the company image
                ' when it is not null, and the company VAT number is used when the branch VAT
                ' number is an empty string.
                Dim da4 As New SqlDataAdapter("SELECT CompanyCode,CountryID,CityID,Phone +' - '+ (Select BWPhone from BranchsAndWarehouse where BWCode=" & BranchID & ") as Phone,Fax +' - ' +(Select BWFax from BranchsAndWarehouse where BWCode=" & BranchID & ") as Fax,Emails,PBox,Case when (Select BWImage from BranchsAndWarehouse where BWCode=" & BranchID & ") IS NOT Null then (Select BWImage from BranchsAndWarehouse where BWCode=" & BranchID & ") else CIImage End  as CIImage,CityNameArb,CityNameEng,CINameArb,CINameEng as CINameEng,CIAddressEng,CConNameEng,CConNameArb,CIAddressArb,Case When (Select BWVatNo from BranchsAndWarehouse where BWCode=" & BranchID & ")='' then CIVATNo else (Select BWVatNo from BranchsAndWarehouse where BWCode=" & BranchID & ") End as CIVATNo FROM ViewCompanyData", Sqlconn)
                da4.Fill(DSReport, "ViewCompanyData")


                Dim Rptype As String = ""
                Dim Ha2 As String = ""
                Dim Ha3 As String = ""
                If currentLanguage = "ar-Sa" Then
                    Rptype = Application.StartupPath & "\SalesInvoicesReturnCash.rpt"
                    Ha2 = ObInformation(1) & vbNewLine & Clsmain.GetCampanyData()


                ElseIf currentLanguage = "en-Us" Then
                    Rptype = Application.StartupPath & "\SalesInvoicesReturnCashEng.rpt"
                    Ha2 = ObInformation(4) & vbNewLine & Clsmain.GetCampanyData()


                End If
                Ha3 = Ha3 & Clsmain.GetRegValue(Clsmain.GetApplicationName(), "CashierFooter")
                Report.Load(Rptype)
                Report.SetDataSource(DSReport)

                ' Per is set to 0, Per1 carries the language header and company data, and Per2
                ' carries the cashier footer.
                paramFields = Report.DataDefinition.ParameterFields
                SetParameter(paramFields, "Per", 0)
                SetParameter(paramFields, "Per1", Ha2)
                SetParameter(paramFields, "Per2", Ha3)
                ' Own Try block, so a failure setting User does not stop the receipt from
                ' printing.
                Try
                    SetParameter(paramFields, "User", UserNameEnter)
                Catch ex As Exception

                End Try
                Report.PrintOptions.PrinterName = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "printcashier")
                ' One collated copy; with start and end pages of 0, every page is printed to the
                ' printer named in the printcashier registry value.
                Report.PrintToPrinter(1, True, 0, 0)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Enter goes to the fund when it is enabled, otherwise to the customer.
    ''' </summary>
    Private Sub CmbTypePay_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbTypePay.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If CmbFund.Enabled = True Then
                    CmbFund.Focus()
                Else
                    CmbNameCustomers.Focus()
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Toggles the tax-number box, but only for invoice type index 0.
    ''' </summary>
    Private Sub BtnBrows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrows.Click
        If CmbTypeInvoice.SelectedIndex = 0 Then
            If TxtTaxNo.Visible = True Then
                TxtTaxNo.Visible = False
                LblTaxNo.Visible = False
            Else
                TxtTaxNo.Visible = True
                LblTaxNo.Visible = True
                TxtTaxNo.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter routing: for invoice type 0 go to fund if enabled, else return type; other types go to
    ''' customer branch.
    ''' </summary>
    Private Sub TxtTaxNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtTaxNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If CmbTypeInvoice.SelectedIndex = 0 Then

                    If CmbFund.Enabled = True Then
                        CmbFund.Focus()
                    Else
                        CmbTypeReturn.Focus()

                    End If
                Else
                    CmbBranchCustomer.Focus()
                End If

        End Select
    End Sub

    ''' <summary>
    ''' The tax-number box is hidden again as soon as focus leaves it.
    ''' </summary>
    Private Sub TxtTaxNo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTaxNo.Leave
        TxtTaxNo.Visible = False
        LblTaxNo.Visible = False
    End Sub

    Private Sub TxtNetItems_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtNetItems.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnAddItem.Focus()

        End Select
    End Sub

    ''' <summary>
    ''' Works price and discount back from a typed tax-inclusive net, only while the net field is
    ''' editable; a quantity of 0 or less just sets the price to 0.
    ''' </summary>
    Private Sub TxtNetItems_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtNetItems.Leave
        If TxtNetItems.ReadOnly = False Then

        
            If Val(TxtQty.Text) > 0 Then

                ShowAmountPercent(TxtDiscountItems.Text)
                

                Dim NetItems As String
                Dim DiscountItems As String
                Dim PriceItems As String
                Dim T2 As String
                Dim TaxAmount As String
                Dim F1 As String

                NetItems = Math.Round(Val(TxtNetItems.Text), 3)
                ' Tax is extracted from the inclusive net: 115 at 15% gives 115 − 115/1.15 = 15.
                TaxAmount = Math.Round(Val(NetItems) - (Val(NetItems) / (Val(TxtTaxPerItem.Text) * 0.01 + 1)), 3)


                DiscountItems = Math.Round(Val(TxtDiscountItems.Text), 3)
                ' Price = (net + discount − tax) / qty; with net 115, discount 0, tax 15 and qty 2
                ' this is 50, and 50 × 2 − 0 + 15 matches 115.
                PriceItems = Math.Round(((Val(NetItems) + Val(DiscountItems) - Val(TaxAmount)) / Val(TxtQty.Text)), 3)
                T2 = "0"
                F1 = "0"

                ' When rounding breaks the match, the discount is dropped and the price is raised
                ' in 0.001 steps until price × qty exceeds net − tax; the surplus becomes the
                ' discount. Net 100, tax 0, qty 3: 33.333 gives −0.001, so 33.334 is used with a
                ' discount of 0.002. Each step adds qty × 0.001, so the loop ends for any positive
                ' qty.
                If Val(NetItems) <> Math.Round(((Val(PriceItems) * Val(TxtQty.Text)) - Val(DiscountItems) + Val(TaxAmount)), 3) Then
                    DiscountItems = 0
                    PriceItems = Math.Round((Val(NetItems) + Val(DiscountItems) - Val(TaxAmount)) / Val(TxtQty.Text), 3)
                    Do
                        F1 = Math.Round(((Val(PriceItems) * Val(TxtQty.Text)) - Val(NetItems) + Val(TaxAmount)), 3)
                        If Val(F1) > 0 Then
                            TxtPrice.Text = Math.Round(Val(PriceItems), 3)
                            TxtDiscountItems.Text = Math.Round(Val(F1), 3)
                            Exit Do
                        End If
                        PriceItems = Math.Round(Val(PriceItems) + 0.001, 3)
                    Loop
                Else
                    TxtPrice.Text = Math.Round(Val(PriceItems), 3)
                End If
            Else
                TxtPrice.Text = 0
            End If
        End If

    End Sub

    ''' <summary>
    ''' Runs on leaving qty or price. Return type index 1 gets no line discount. Otherwise the rate
    ''' from GetPriceReturn for this item, unit, warehouse and sales invoice is applied as a percent
    ''' of qty × price: 10 with qty 2 and price 50 gives 10.
    ''' </summary>
    Private Sub TxtQty_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtQty.Leave, TxtPrice.Leave


        If CmbTypeReturn.SelectedIndex = 1 Then
            TxtDiscountItems.Text = 0

        Else
            TxtDiscountItems.Text = Math.Round(Val(Clsmain.GetPriceReturn(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, BranchID, TxtInvoiceSalesNo.Text, FinancialID, "9", "DR")) * (Val(TxtQty.Text) * Val(TxtPrice.Text) * 0.01), 3)
        End If

    End Sub

    ''' <summary>
    ''' Remembers the salesman before any change, so SelectedIndexChanged can put it back.
    ''' </summary>
    Private Sub CmbNameSalesman_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbNameSalesman.GotFocus
        SaID = CmbNameSalesman.SelectedValue
    End Sub

    ''' <summary>
    ''' In edit mode with lines present, a salesman change is reverted if any line has warehouse 0.
    ''' Otherwise it is kept only when the new salesman's HisWarhouse value is 0.
    ''' </summary>
    Private Sub CmbNameSalesman_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbNameSalesman.SelectedIndexChanged

        If BtnSave.Enabled = True Then
            If DGVINVOICE.Rows.Count > 0 Then
                If GetWareHouseT() = True Then
                    CmbNameSalesman.SelectedValue = CInt(Val(SaID))
                    Exit Sub
                Else
                    If Clsmain.MaxAccount("SELECT HisWarhouse FROM SalesManInfo where  BranchID=" & BranchID & " and SalesManCode=" & CmbNameSalesman.SelectedValue & "") = 0 Then
                        Exit Sub
                    Else
                        CmbNameSalesman.SelectedValue = CInt(Val(SaID))
                    End If
                End If

            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns True as soon as a row has WarehouseID 0. An exception during the scan is swallowed,
    ''' and the function returns False.
    ''' </summary>
    Public Function GetWareHouseT() As Boolean
        Dim Priceitems As Boolean = False
        Try


            Dim R As DataGridViewRow
            For Each R In DGVINVOICE.Rows
                If R.Cells("WarehouseID").Value = 0 Then
                    Priceitems = True
                    Exit For
                End If
            Next

        Catch ex As Exception

        End Try
        Return Priceitems
    End Function

    ''' <summary>
    ''' Choosing salesman 0 disables the salesman number and date; any other salesman enables them,
    ''' only while editing.
    ''' </summary>
    Private Sub CmbNameSalesman_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbNameSalesman.SelectionChangeCommitted
        If BtnSave.Enabled = True Then
            If CmbNameSalesman.SelectedValue = 0 Then
                TxtSalesmanNo.Enabled = False
                DTSalesman.Enabled = False
            Else
                TxtSalesmanNo.Enabled = True
                DTSalesman.Enabled = True
            End If
        End If
    End Sub

    Private Sub CmbBatchNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbBatchNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode

            Case Keys.Enter
                TxtQty.Focus()

        End Select

    End Sub

    ''' <summary>
    ''' Enter skips the batch field when the batch list has exactly one entry, otherwise shows it
    ''' and focuses it; F5 toggles the batch field's visibility.
    ''' </summary>
    Private Sub CmbWarehoseName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbWarehoseName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If CmbBatchNo.Items.Count = 1 Then
                    LblBatchNo.Visible = False
                    CmbBatchNo.Visible = False
                    TxtQty.Focus()
                Else
                    LblBatchNo.Visible = True
                    CmbBatchNo.Visible = True
                    CmbBatchNo.Focus()
                End If
            Case Keys.F5
                If LblBatchNo.Visible = True Then
                    LblBatchNo.Visible = False
                    CmbBatchNo.Visible = False
                Else
                    LblBatchNo.Visible = True
                    CmbBatchNo.Visible = True
                    CmbBatchNo.Focus()
                End If


        End Select

    End Sub

    Private Sub CmbCostCenter_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbCostCenter.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Enter goes to Save; F5 opens search mode "8", and a NOR of "0" keeps the current car.
    ''' </summary>
    Private Sub CmbCarName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCarName.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.Enter

                BtnSave.Focus()

            Case Keys.F5
                Dim newDlg As New FrmSearchData
                newDlg.Frm = "8"

                newDlg.ShowDialog()
                If newDlg.NOR = "0" Then

                Else
                    CmbCarName.SelectedValue = newDlg.NOR

                End If
        End Select

    End Sub


    ''' <summary>
    ''' Switches the keyboard layout to match the interface language so customer names are typed in
    ''' that script.
    ''' </summary>
    Private Sub CmbNameCustomers_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbNameCustomers.GotFocus
        If currentLanguage = "ar-Sa" Then

            SetKeyboardLanguage("ar-SA")

        ElseIf currentLanguage = "en-Us" Then

            SetKeyboardLanguage("en")
        End If
    End Sub
    
    ''' <summary>
    ''' Reuses the label's click handler, so both controls behave the same.
    ''' </summary>
    Private Sub BtnBrowseGaid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrowseGaid.Click
        LblGaidNo_Click(sender, e)
    End Sub

End Class
