' Handles the discount, fund, customer, item-browse, salesman and cashier-receipt parts of the
' sales invoice form. Both discount routines spread one header discount across the DGVINVOICE rows
' in proportion to each row's TotalDetails. They then recompute each row's tax and net at three
' decimals and call SUMTotal to refresh the totals. Lookup forms are shown modally and their
' results are read back after they close, partly through form-level fields such as ItemsNo and
' NewCusName. The cashier routine either hands a report to the preview form or loads the .rpt file
' itself and prints straight to one or two printers named in application settings.
Imports System.Data.SqlClient
Imports BasicData
Imports PointOfSales.Classes
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Printing
Imports Reports

Partial Public Class FrmSalesInvoices
    Inherits System.Windows.Forms.Form

#Region "Discount"
    ''' <summary>
    ''' Turns the discount percentage into an amount and spreads it over the rows. Example: total
    ''' 200 at 5% gives 200 * 5 * 0.01 = 10. A row totalling 50 then gets 10 / 200 * 50 = 2.5
    ''' discount. At 15% tax its tax is (50 - 2.5) * 15 * 0.01 = 7.125 and its net is 50 - 2.5 +
    ''' 7.125 = 54.625.
    ''' </summary>
    Public Sub GetDiscountPer()
        Try
            TxtDiscountAmount.Text = Math.Round(Val(Clsmain.GetDisNo(TxtTotals.Text)) * Val(TxtDiscountPer.Text) * 0.01, 3)
            ' The over-total check runs only while BtnSave is enabled; otherwise a discount larger
            ' than the total is kept. A percentage above 100 always yields such an amount.
            If BtnSave.Enabled = True Then
                If Val(TxtDiscountAmount.Text) > Val(Clsmain.GetDisNo(TxtTotals.Text)) Then
                    MessageBox.Show(Clsmain.GetMsg("MaxDiscN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtDiscountAmount.Text = 0
                    TxtDiscountPer.Text = 0
                End If
            End If

            For Each row As DataGridViewRow In DGVINVOICE.Rows
                ' With a zero total there is no base for a share, so every row's discount is set
                ' to 0 rather than dividing by zero.
                If Val(Clsmain.GetDisNo(TxtTotals.Text)) = 0 Then
                    row.Cells("DiscountDetails").Value = 0
                Else
                    ' Each row's share is rounded on its own, so the row discounts can add up to
                    ' slightly more or less than TxtDiscountAmount.
                    row.Cells("DiscountDetails").Value = Math.Round((Val(TxtDiscountAmount.Text) / Val(Clsmain.GetDisNo(TxtTotals.Text))) * Val(row.Cells("TotalDetails").Value), 3)
                End If
                ' Tax is charged on the row total after its discount share, using the row's own
                ' TaxPerItem percentage.
                row.Cells("TaxDetails").Value = Math.Round((Val(row.Cells("TotalDetails").Value) - Val(row.Cells("DiscountDetails").Value)) * Val(row.Cells("TaxPerItem").Value) * (0.01), 3)
                row.Cells("NetDetails").Value = Math.Round(Val(row.Cells("TotalDetails").Value) - Val(row.Cells("DiscountDetails").Value) + Val(row.Cells("TaxDetails").Value), 3)
            Next
            ' Must follow the loop so the totals are built from the recalculated rows.
            SUMTotal()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub TxtDiscountAmount_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtDiscountAmount.Leave
        GetDiscountAmount()
    End Sub
    ''' <summary>
    ''' Same distribution as GetDiscountPer but takes the amount as typed; TxtDiscountPer is not
    ''' recalculated and only changes when it is reset to 0 by the over-total check.
    ''' </summary>
    Private Sub GetDiscountAmount()
        Try
            If BtnSave.Enabled = True Then
                If Val(TxtDiscountAmount.Text) > Val(Clsmain.GetDisNo(TxtTotals.Text)) Then
                    MessageBox.Show(Clsmain.GetMsg("MaxDiscN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtDiscountAmount.Text = 0
                    TxtDiscountPer.Text = 0
                End If
            End If
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If Val(Clsmain.GetDisNo(TxtTotals.Text)) = 0 Then
                    row.Cells("DiscountDetails").Value = 0
                Else
                    row.Cells("DiscountDetails").Value = Math.Round((Val(TxtDiscountAmount.Text) / Val(Clsmain.GetDisNo(TxtTotals.Text))) * Val(row.Cells("TotalDetails").Value), 3)
                End If
                row.Cells("TaxDetails").Value = Math.Round((Val(row.Cells("TotalDetails").Value) - Val(row.Cells("DiscountDetails").Value)) * Val(row.Cells("TaxPerItem").Value) * (0.01), 3)
                row.Cells("NetDetails").Value = Math.Round(Val(row.Cells("TotalDetails").Value) - Val(row.Cells("DiscountDetails").Value) + Val(row.Cells("TaxDetails").Value), 3)
            Next
            SUMTotal()
        Catch ex As Exception

        End Try

    End Sub
#End Region
#Region "Fund"

    ''' <summary>
    ''' Enter moves focus to the price combo, or to the salesman when price is disabled. Delete
    ''' reloads the fund list from MainData in the current language.
    ''' </summary>
    Private Sub CmbFund_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbFund.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If Not CmbPrice.Enabled Then
                    CmbNameSalesman.Focus()
                Else
                    CmbPrice.Focus()
                End If
            Case Keys.Delete
                ' The current selection is saved so it can be restored once the list has been
                ' refilled.
                Dim SV As Integer = CmbFund.SelectedValue
                ' Only "ar-Sa" and "en-Us" reload the list; any other language leaves it
                ' unchanged.
                If currentLanguage = "ar-Sa" Then
                    Clsmain.FILLCOMBOBOX8("MainData", "MName", "MDCode", "MFrmValue", "0", "MBranchID", BranchID, CmbFund)
                ElseIf currentLanguage = "en-Us" Then
                    Clsmain.FILLCOMBOBOX8("MainData", "MNameEng", "MDCode", "MFrmValue", "0", "MBranchID", BranchID, CmbFund)
                End If
                CmbFund.SelectedValue = SV
        End Select
    End Sub
    Private Sub CmbFund_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbFund.SelectionChangeCommitted
        ' With no fund selected, the balance shows 0 and the fund account is not looked up.
        If CmbFund.SelectedValue Is Nothing Then
            LblCustomerBalance.Text = 0
            Exit Sub
        End If
        ' The fund's account ID comes from MainData. Its balance is then read from
        ' ViewChartOfAccount for the current branch and financial period.
        Dim GCustomerAdd As String = Clsmain.GetEnter4("MainData", "MAccID", "MDCode", CmbFund.SelectedValue)
        LblCustomerBalance.Text = Clsmain.GetDis(Val(Clsmain.GetEnter8("ViewChartOfAccount", "Balance", "AccID", GCustomerAdd, "BranchID", BranchID, "FinancialID", FinancialID)))
        ' The label colour follows GetBalanceAcc for that account and PermissionStringAcc.
        If Clsmain.GetBalanceAcc(GCustomerAdd, PermissionStringAcc) Then
            LblCustomerBalance.ForeColor = Color.White
        Else
            LblCustomerBalance.ForeColor = Color.Navy
        End If
    End Sub
#End Region
#Region "Customer"
    ''' <summary>
    ''' Delete opens FrmSearchData in mode "7" for the selected customer and takes its NOR result as
    ''' the customer branch.
    ''' </summary>
    Private Sub CmbBranchCustomer_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbBranchCustomer.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If Not CmbPrice.Enabled Then
                    TxtSalesmanNo.Focus()
                Else
                    CmbPrice.Focus()
                End If
            Case Keys.Delete
                Dim Procus As New FrmSearchData
                Procus.Frm = "7"
                Procus.CutID = CmbNameCustomers.SelectedValue
                Procus.ShowDialog()
                CmbBranchCustomer.SelectedValue = Procus.NOR

        End Select
    End Sub
#End Region
#Region "Items"
    ''' <summary>
    ''' GetOrderID and GetItemR only store their argument in the form fields PurchNo and ItemsNo and
    ''' return nothing.
    ''' </summary>
    Function GetOrderID(ByVal IDR As String)
        PurchNo = IDR
    End Function
    Function GetItemR(ByVal ItemNoR As String)
        ItemsNo = ItemNoR
    End Function
    ''' <summary>
    ''' ItemsNo is read after the dialog closes; an empty value means nothing was picked. It is
    ''' cleared afterwards so a later cancelled browse does not reuse the old item.
    ''' </summary>
    Private Sub BtnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrowse.Click
        Dim PurQsearch As New FrmSearchItems
        PurQsearch.GETITEMSNO("SIn", CmbItemNo.Text)
        PurQsearch.ShowDialog()
        If ItemsNo <> "" Then
            CmbItemNo.Text = ItemsNo
            ' Runs the item combo's leave logic so the picked number is processed as if typed.
            CmbItemNo_Leave(sender, e)
            ItemsNo = ""
            CmbUnitName.Focus()
        End If
    End Sub
    Private Sub BtnBrowse_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BtnBrowse.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbUnitName.Focus()
        End Select
    End Sub
#End Region
#Region "Salesman"
    Private Sub CmbNameSalesman_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbNameSalesman.GotFocus
        ' Remembers the salesman before any change so SelectedIndexChanged can put it back.
        SaID = CmbNameSalesman.SelectedValue
    End Sub
    ''' <summary>
    ''' While saving is possible and the grid has rows, a salesman change is reverted if any row has
    ''' WarehouseID 0. It is also reverted if the new salesman's HisWarhouse is not 0, so it stands
    ''' only when both checks pass.
    ''' </summary>
    Private Sub CmbNameSalesman_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbNameSalesman.SelectedIndexChanged
        If BtnSave.Enabled = True Then
            If DGVINVOICE.Rows.Count > 0 Then
                If GetWareHouseT() = True Then
                    ' Setting SelectedValue back to the remembered salesman may raise this handler
                    ' again.
                    CmbNameSalesman.SelectedValue = CInt(Val(SaID))
                Else
                    If Clsmain.MaxAccount("SELECT HisWarhouse FROM SalesManInfo where  BranchID=" & BranchID & " and SalesManCode=" & CmbNameSalesman.SelectedValue & "") = 0 Then
                    Else
                        CmbNameSalesman.SelectedValue = CInt(Val(SaID))
                    End If
                End If
            End If
            SalesmanEnalb()
            ' The salesman date is reset to today as yyyy/MM/dd whenever the selection changes
            ' while saving is possible.
            DTSalesman.Text = Format(Now(), "yyyy/MM/dd")
        End If
    End Sub
    ''' <summary>
    ''' Returns True at the first row whose WarehouseID is 0, and False for an empty grid. If an
    ''' exception occurs, the value found so far is returned.
    ''' </summary>
    Function GetWareHouseT() As Boolean
        Dim SS As Boolean = False
        Try
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If row.Cells("WarehouseID").Value = 0 Then
                    SS = True
                    Exit For
                End If
            Next
        Catch ex As Exception

        End Try
        Return SS
    End Function
    Sub SalesmanEnalb()
        ' A selected value of 0 means no salesman, so the salesman number and date are disabled.
        If CmbNameSalesman.SelectedValue = 0 Then
            TxtSalesmanNo.Enabled = False
            DTSalesman.Enabled = False
        Else
            TxtSalesmanNo.Enabled = True
            DTSalesman.Enabled = True
        End If
    End Sub
#End Region
#Region "ShowCustomer"
    Private Sub BtnBrows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrows.Click
        ShowCustomer()
    End Sub
    Sub ShowCustomer()
        ' Index 1 opens the customer master for editing, reloads the customer list and restores
        ' the previous customer by its displayed text. Any other type opens FrmDetailCustomer for
        ' this invoice instead.
        If CmbTypeInvoice.SelectedIndex = 1 Then
            Dim DName As String = ""
            Dim CustomersF As New FrmCustomers
            CustomersF.GetC(CmbNameCustomers.SelectedValue)
            DName = CmbNameCustomers.Text
            CustomersF.ShowDialog()
            If currentLanguage = "ar-Sa" Then
                Clsmain.FILLCOMBOBOX8("ProviderCustomers", "PCName", "ProviderCustomerID", "BranchID", BranchID, "FrmValueCust", 0, CmbNameCustomers)

            ElseIf currentLanguage = "en-Us" Then
                Clsmain.FILLCOMBOBOX8("ProviderCustomers", "PCNameEng", "ProviderCustomerID", "BranchID", BranchID, "FrmValueCust", 0, CmbNameCustomers)
            End If
            CmbNameCustomers.Text = DName
            CmbNameCustomers.Focus()
        Else
            Dim Customers As New FrmDetailCustomer
            Customers.BooKNo = Val(TxtTypePOS.Text)
            Customers.InvoiceNo = TxtID.Text
            If BtnSave.Enabled = True Then
                ' TSave is the inverse of BtnSave.Enabled, so the detail form receives True only
                ' when the invoice cannot be saved.
                Customers.TSave = False
            Else
                Customers.TSave = True
            End If
            Customers.ShowDialog()
            ' The combo value is cleared and the name taken from NewCusName, which the detail form
            ' is expected to fill; the car selection is copied from that form.
            CmbNameCustomers.SelectedValue = 0
            CmbNameCustomers.Text = NewCusName
            CmbCarName.SelectedValue = Customers.CmbCarName.SelectedValue
            CmbFund.Focus()
        End If

    End Sub
#End Region
#Region "Price"
    Private Sub CmbItemName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbItemName.SelectedIndexChanged

    End Sub
#End Region
    Private Sub BtnCashier_Click(sender As Object, e As EventArgs) Handles BtnCashier.Click
        BTNPRINTEDC()
    End Sub
    ''' <summary>
    ''' Does nothing without an invoice code. The "ChprintCashier" setting chooses the route:
    ''' "False" opens a preview, and any other value prints directly.
    ''' </summary>
    Private Sub BTNPRINTEDC()
        Try
            If TxtID.Text = "" Then
                Exit Sub
            End If
            If Clsmain.GetRegValue(Clsmain.GetApplicationName(), "ChprintCashier") = "False" Then
                Dim RptSql As String = ""
                Dim DsReports As New DSReport
                ' Single quotes are doubled so the invoice code stays inside the SQL string
                ' literal; only rows with ProductItem '0' are included.
                RptSql = "Select * from ViewAllInvoice_InvoiceDetails where InvoiceCode=N'" & TxtID.Text.Replace("'", "''") & "' and ProductItem='0' Order By ID"

                Dim BarSql As String = ""
                Dim ReportTitle As String = ""
                If currentLanguage = "ar-Sa" Then
                    BarSql = Application.StartupPath & "\SalesInvoicesCash.rpt"
                    ' ObInformation(1) is the Arabic title and ObInformation(4) the English one;
                    ' each is followed by the company data line.
                    ReportTitle = ObInformation(1) & vbCrLf & Clsmain.GetCampanyData()
                ElseIf currentLanguage = "en-Us" Then
                    BarSql = Application.StartupPath & "\SalesInvoicesCashEng.rpt"
                    ReportTitle = ObInformation(4) & vbCrLf & Clsmain.GetCampanyData()
                End If
                Dim ClsRep As New ClsReport
                ClsRep.SetvaluesForReport(RptSql, DsReports, BarSql, "ViewAllInvoice_InvoiceDetails")

                Dim Re As New FrmMainReport
                Re.GetValue3(11, ReportTitle, Clsmain.GetRegValue(Clsmain.GetApplicationName(), "CashierFooter"))
                Re.Show()
            Else
                Dim RptSql As String = ""
                Dim cnstring1 As New SqlConnection
                cnstring1.ConnectionString = SqlConstring
                Dim reportds As New DSReport
                ' The direct route passes the invoice code as a parameter instead of building it
                ' into the SQL text.
                RptSql = "Select * from ViewAllInvoice_InvoiceDetails where InvoiceCode=@InvoiceCode and ProductItem='0' Order By ID"
                Dim cmd As New SqlDataAdapter(RptSql, cnstring1)
                cmd.SelectCommand.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
                cmd.Fill(reportds, "ViewAllInvoice_InvoiceDetails")
                ' Branch phone and fax are appended to the company ones. The branch image replaces
                ' the company image when it is not null. The branch VAT number is used unless it
                ' is an empty string.
                RptSql = "SELECT CompanyCode,CountryID,CityID,Phone +' - '+ (Select BWPhone from BranchsAndWarehouse where BWCode=@BranchID) as Phone,Fax +' - ' +(Select BWFax from BranchsAndWarehouse where BWCode=@BranchID) as Fax,Emails,PBox,Case when (Select BWImage from BranchsAndWarehouse where BWCode=@BranchID) IS NOT Null then (Select BWImage from BranchsAndWarehouse where BWCode=@BranchID) else CIImage End  as CIImage,CityNameArb,CityNameEng,CINameArb,CINameEng as CINameEng,CIAddressEng,CConNameEng,CConNameArb,CIAddressArb,Case When (Select BWVatNo from BranchsAndWarehouse where BWCode=@BranchID)='' then CIVATNo else (Select BWVatNo from BranchsAndWarehouse where BWCode=@BranchID) End as CIVATNo FROM ViewCompanyData"
                Dim cmd1 As New SqlDataAdapter(RptSql, cnstring1)
                cmd1.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
                cmd1.Fill(reportds, "ViewCompanyData")
                Dim BarSql As String = ""
                Dim ReportTitle As String = ""
                Dim FooterStr As String = ""
                If currentLanguage = "ar-Sa" Then
                    BarSql = Application.StartupPath & "\SalesInvoicesCash.rpt"
                    ReportTitle = ObInformation(1) & vbCrLf & Clsmain.GetCampanyData()
                ElseIf currentLanguage = "en-Us" Then
                    BarSql = Application.StartupPath & "\SalesInvoicesCashEng.rpt"
                    ReportTitle = ObInformation(4) & vbCrLf & Clsmain.GetCampanyData()
                End If
                FooterStr += Clsmain.GetRegValue(Clsmain.GetApplicationName(), "CashierFooter")
                Report.Load(BarSql)
                Report.SetDataSource(reportds)
                paramFields = Report.DataDefinition.ParameterFields
                ' The report parameters Per, Per1 and Per2 receive 0, the title and the cashier
                ' footer text.
                SetParameter(paramFields, "Per", 0)
                SetParameter(paramFields, "Per1", ReportTitle)
                SetParameter(paramFields, "Per2", FooterStr)
                ' User is set in its own Try so a report layout without that parameter still
                ' prints.
                Try
                    SetParameter(paramFields, "User", UserNameEnter)
                Catch ex As Exception

                End Try
                Report.PrintOptions.PrinterName = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "printcashier")
                ' One collated copy; start and end page 0 print every page.
                Report.PrintToPrinter(1, True, 0, 0)
                ' A second copy goes to "printcashier1" only when it is set, is not the no-printer
                ' entry, and the language is Arabic.
                If Clsmain.GetRegValue(Clsmain.GetApplicationName(), "printcashier1") <> "" Then
                    If Clsmain.GetRegValue(Clsmain.GetApplicationName(), "printcashier1") <> "No Printer- بدون طابعه" Then
                        If currentLanguage = "ar-Sa" Then
                            Report.PrintOptions.PrinterName = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "printcashier1")
                            Report.PrintToPrinter(1, True, 0, 0)
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            ' Any failure in either route is shown to the user as the exception message.
            MessageBox.Show(ex.Message)
        End Try
    End Sub
End Class
