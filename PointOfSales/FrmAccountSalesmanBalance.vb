' Builds a per-salesman summary for a date range: sales, receipts, expenses and a computed
' commission, with optional filters for customer, salesman, salesman type, commission type and
' cost center. The flow runs from Load, which fills the combos and sets defaults, to Shown, which
' calls FillGridSearch. FillGridSearch builds one query whose columns are correlated subqueries
' from GetSum and fills the shared DataSet Tb. SumQty then writes CommisAmount, ADDTotal appends a
' separator and a totals row, and MoveRow selects the last row. Tb is the single shared state: the
' grid, the totals and printing all read its "SalesmanMovementSales" table.
Imports Classes
Imports System.Data.SqlClient
Imports BasicData
Imports Accounting
Imports Reports

Public Class FrmAccountSalesmanBalance
    ''' <summary>
    ''' Tb is reused by every search (cleared, not recreated), and Ad and cmd are rebuilt for each
    ''' search.
    ''' </summary>
    Dim Clsmain As New ClsClasses
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    Private Sub FrmAccountSalesmanBalance_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The start date comes from a stored setting read through Clsmain.GetSetting, and DTTo
        ' keeps its designer value.
        DTFrom.Text = Clsmain.GetSetting("D")
        FillComboBoxes()
        ' Index 0 of these combos means "no filter" or "order by code" in FillGridSearch, so these
        ' defaults give an unfiltered report ordered by salesman code.
        CmbTypeSalesman.SelectedIndex = 0
        CmbOrder.SelectedIndex = 0
        CmbTypeComi.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Pressing Ctrl opens the search dialog, and a returned NOR of "0" means nothing was picked,
    ''' so the current selection stays. On Error Resume Next silently skips any failure here.
    ''' </summary>
    Private Sub CmbCostCenter_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim SearchFrm As New FrmSearchData
                SearchFrm.Frm = "1"
                SearchFrm.ShowDialog()
                If SearchFrm.NOR <> "0" Then
                    Me.CmbCostCenter.SelectedValue = SearchFrm.NOR
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Every list is scoped to the current BranchID, and one DataSet Ds is passed to each
    ''' filldataset call. Setting SelectedValue to 0 selects the entry that FillGridSearch reads as
    ''' "0", meaning no filter.
    ''' </summary>
    Sub FillComboBoxes()
        Dim Ds As New DataSet, Str As String
        '----Load Cmb Customer Name
        Str = "SELECT ProviderCustomerID,PCName,PCNameEng FROM ProviderCustomers where BranchID=" & BranchID & " and FrmValueCust=0"
        Clsmain.filldataset(CmbCustomerName, Ds, Str, "1")
        Me.CmbCustomerName.SelectedValue = 0
        '----Load Cmb Name Salesman
        Str = "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo where BranchID=" & BranchID & " "
        Clsmain.filldataset(CmbNameSalesman, Ds, Str, "1")
        Me.CmbNameSalesman.SelectedValue = 0
        ' When a POS salesman is configured, the combo is locked to that salesman, so every search
        ' is restricted to them.
        If SalesmanPosID <> "0" Then
            CmbNameSalesman.Enabled = False
            CmbNameSalesman.SelectedValue = SalesmanPosID
        End If
        '----Load Cmb Cost Center 
        Str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & ""
        Clsmain.filldataset(CmbCostCenter, Ds, Str, "2")
        Me.CmbCostCenter.SelectedValue = 0
        ' The cost center is locked in the same way, and that choice feeds the CostCenterID filter
        ' inside every GetSum subquery.
        If CostCenterPosID <> "0" Then
            CmbCostCenter.Enabled = False
            CmbCostCenter.SelectedValue = CostCenterPosID
        End If
    End Sub
    Private Sub FillGridSearch()
        Dim FrmWait As New FrmPleaseWait
        ' DoEvents lets the wait form paint before the query blocks the UI thread. Errors are
        ' caught and shown, so the wait form is closed after the Try in every case.
        FrmWait.Show()
        System.Windows.Forms.Application.DoEvents()
        Try
            ' Strwhere collects the extra AND conditions and then the ORDER BY, which is appended
            ' last so that it ends the SQL text.
            Dim Strwhere As String = ""
            If CmbCustomerName.SelectedValue = "0" Then
            Else
                ' The customer filter keeps only the salesman whose code is stored as SalemanID on
                ' that customer's record. Its @CustomerID parameter is added further down under
                ' the same condition.
                Strwhere &= " And SalesManCode in (Select SalemanID from ProviderCustomers where BranchID=" & BranchID & " and FrmValueCust=0 and ProviderCustomerID=@CustomerID)"
            End If
            If CmbNameSalesman.SelectedValue = "0" Then
            Else
                Strwhere &= "  And SalesManCode = @SalesManCode"
            End If
            If CmbTypeSalesman.SelectedIndex = "0" Then
            Else
                ' Combo index minus one gives the stored SalType, e.g. index 2 filters SalType =
                ' 1.
                Strwhere &= "  And SalType  = " & CmbTypeSalesman.SelectedIndex - 1 & ""
            End If
            If CmbTypeComi.SelectedIndex = "0" Then
            Else
                ' The same offset applies to CommissionType: index 1 filters type 0, which SumQty
                ' treats as the sales-and-receipts rule.
                Strwhere &= "  And CommissionType  = " & CmbTypeComi.SelectedIndex - 1 & ""
            End If
            ' Index 0 orders by code and index 1 by the name column for the current language. Any
            ' other index or language adds no ORDER BY.
            If CmbOrder.SelectedIndex = "0" Then
                Strwhere &= "  Order by SalesManCode"
            ElseIf CmbOrder.SelectedIndex = "1" Then
                If currentLanguage = "ar-Sa" Then
                    Strwhere &= "  Order by SalName"
                ElseIf currentLanguage = "en-Us" Then
                    Strwhere &= "  Order by SalNameEng"
                End If
            End If
            ' The chosen name column is aliased as SalName, so the grid, MoveRow, ADDTotal and the
            ' report all use one column name in either language.
            Dim StrFildName As String = ""
            If currentLanguage = "ar-Sa" Then
                StrFildName = "SalName"
            ElseIf currentLanguage = "en-Us" Then
                StrFildName = "SalNameEng"
            End If
            ''--------------------------------------------
            Ad = New SqlDataAdapter("Select SalesManCode," & StrFildName & " as SalName," & GetSum("SaleCash", "9") & "-" & GetSum("SaleCash", "10") & " as SalesCash," & GetSum("SaleCredit", "9") & "-" & GetSum("SaleCredit", "10") & " as SalesCredit ," & GetSum("SaleAll", "9") & "-" & GetSum("SaleAll", "10") & " as TotalSales," & GetSum("ReciveVou", "1") & " as TotalRecipt, " & GetSum("ReciveVouDue", "1") & " as TotalReciptDue," & GetSum("SaleCash", "9") & "-" & GetSum("SaleCash", "10") & "+" & GetSum("ReciveVou", "1") & "  as Net," & GetSum("ExpenSales", "") & "+" & GetSum("ComBankSales", "9") & " as ExpAmount, 0.00 as CommisAmount, " & GetSum("ProfitSalesman", "") & " as ProfitSales,CommissionType,TargetIncomeRequired,TargetSalesMonthly,CommissionValue,CommissionOthersValue from SalesManInfo where  BranchID=" & BranchID & " " & Strwhere & "", SqlConstring)
            ' Both date parameters are always needed, because the SaleCash subqueries are always
            ' part of the select and reference them.
            Ad.SelectCommand.Parameters.AddWithValue("@DateFrom", DTFrom.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@DateTo", DTTo.Text)
            ' These parameters are added under the same tests that added @CustomerID and
            ' @SalesManCode to Strwhere, so a parameter exists only when the SQL uses it.
            If CmbCustomerName.SelectedValue <> "0" Then
                Ad.SelectCommand.Parameters.AddWithValue("@CustomerID", CmbCustomerName.SelectedValue)
            End If
            If CmbNameSalesman.SelectedValue <> "0" Then
                Ad.SelectCommand.Parameters.AddWithValue("@SalesManCode", CmbNameSalesman.SelectedValue)
            End If
            ''--------------------
            cmd = New SqlCommandBuilder(Ad)
            ' Clearing removes the previous results, including the old separator and totals rows,
            ' before refilling.
            Tb.Clear()
            Ad.Fill(Tb, "SalesmanMovementSales")
            ' SumQty runs before binding and before ADDTotal, so the totals row sums the computed
            ' commissions and SumQty never sees the added rows.
            SumQty()
            Me.DGVINVOICE.DataSource = Tb.Tables("SalesmanMovementSales")
            Call ADDTotal()
            MoveRow()
        Catch Ex As Exception
            MessageBox.Show(Ex.Message)
        End Try
        ' This call sits after the Try, so it runs whether the search succeeded or failed.
        Clsmain.DBOperation()
        FrmWait.Close()
    End Sub
    ''' <summary>
    ''' Sets CommisAmount for each row by CommissionType, and types other than 0, 1 and 2 keep the
    ''' 0.00 from the query. For type 0 with SalesCash 5000, ExpAmount 500 and CommissionValue 2,
    ''' the sales part is 90. With TotalRecipt 1000 and CommissionOthersValue 1, the receipt part is
    ''' 10, giving 100 in total. Each part is zeroed when its target is above 0 and not reached.
    ''' </summary>
    Sub SumQty()
        For I As Integer = 0 To Tb.Tables("SalesmanMovementSales").Rows.Count - 1
            If Val(Tb.Tables("SalesmanMovementSales").Rows(I)("CommissionType")) = 0 Then
                ' The two parts are held as strings and converted back with Val before they are
                ' added.
                Dim SalesCommission As String = "", ReceiptCommission As String = ""
                '------Cal Case All Sales
                SalesCommission = Math.Round(((Val(Tb.Tables("SalesmanMovementSales").Rows(I)("SalesCash")) - Val(Tb.Tables("SalesmanMovementSales").Rows(I)("ExpAmount"))) * Val(Tb.Tables("SalesmanMovementSales").Rows(I)("CommissionValue"))) / 100, 2)
                If Val(Tb.Tables("SalesmanMovementSales").Rows(I)("TargetIncomeRequired")) > 0 Then
                    If Val(Tb.Tables("SalesmanMovementSales").Rows(I)("SalesCash")) < Val(Tb.Tables("SalesmanMovementSales").Rows(I)("TargetIncomeRequired")) Then
                        SalesCommission = 0
                    End If
                End If
                '-----Cal Case All Recipt 
                ReceiptCommission = Math.Round((Val(Tb.Tables("SalesmanMovementSales").Rows(I)("TotalRecipt")) * Val(Tb.Tables("SalesmanMovementSales").Rows(I)("CommissionOthersValue"))) / 100, 2)
                If Val(Tb.Tables("SalesmanMovementSales").Rows(I)("TargetSalesMonthly")) > 0 Then
                    If Val(Tb.Tables("SalesmanMovementSales").Rows(I)("TotalRecipt")) < Val(Tb.Tables("SalesmanMovementSales").Rows(I)("TargetSalesMonthly")) Then
                        ReceiptCommission = 0
                    End If
                End If
                Tb.Tables("SalesmanMovementSales").Rows(I)("CommisAmount") = Math.Round(Val(SalesCommission) + Val(ReceiptCommission), 2)
            ElseIf Val(Tb.Tables("SalesmanMovementSales").Rows(I)("CommissionType")) = 1 Then
                ' Type 1 pays a percentage of ProfitSales less ExpAmount, e.g. (2000 - 500) * 3 /
                ' 100 = 45. It becomes 0 when TotalSales falls short of a positive
                ' TargetIncomeRequired.
                Tb.Tables("SalesmanMovementSales").Rows(I)("CommisAmount") = Math.Round(((Val(Tb.Tables("SalesmanMovementSales").Rows(I)("ProfitSales")) - Val(Tb.Tables("SalesmanMovementSales").Rows(I)("ExpAmount"))) * Val(Tb.Tables("SalesmanMovementSales").Rows(I)("CommissionValue"))) / 100, 2)
                If Val(Tb.Tables("SalesmanMovementSales").Rows(I)("TargetIncomeRequired")) > 0 Then
                    If Val(Tb.Tables("SalesmanMovementSales").Rows(I)("TotalSales")) < Val(Tb.Tables("SalesmanMovementSales").Rows(I)("TargetIncomeRequired")) Then
                        Tb.Tables("SalesmanMovementSales").Rows(I)("CommisAmount") = 0
                    End If
                End If
            ElseIf Val(Tb.Tables("SalesmanMovementSales").Rows(I)("CommissionType")) = 2 Then
                ' Type 2 uses the type 0 sales part but applies no targets, and its receipt part
                ' is based on TotalReciptDue instead of TotalRecipt.
                Dim SalesCommission As String = "", ReceiptCommission As String = ""
                '------Cal Case All Sales
                SalesCommission = Math.Round(((Val(Tb.Tables("SalesmanMovementSales").Rows(I)("SalesCash")) - Val(Tb.Tables("SalesmanMovementSales").Rows(I)("ExpAmount"))) * Val(Tb.Tables("SalesmanMovementSales").Rows(I)("CommissionValue"))) / 100, 2)
                '-----Cal Case All Recipt 
                ReceiptCommission = Math.Round((Val(Tb.Tables("SalesmanMovementSales").Rows(I)("TotalReciptDue")) * Val(Tb.Tables("SalesmanMovementSales").Rows(I)("CommissionOthersValue"))) / 100, 2)
                Tb.Tables("SalesmanMovementSales").Rows(I)("CommisAmount") = Math.Round(Val(SalesCommission) + Val(ReceiptCommission), 2)
            End If
        Next
    End Sub
    Function GetSum(ByVal Ty As String, ByVal Frm As String)
        Dim WhereCostCenter As String = "", StrS As String, Strr As String
        ' The cost center condition is built once here and appended to whichever subquery is
        ' returned, using the id list from Clsmain.LoadTreeCostCenter.
        If CmbCostCenter.SelectedValue <> "0" Then
            StrS = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
            Strr = " And CostCenterID  in (" & StrS & ") "
            WhereCostCenter &= Strr
        End If
        If Ty = "SaleCash" Then
            ' Amounts exclude tax (NetInv - TaxAmount) and count only rows with BookMark 'False'.
            ' SaleCash takes PayType 0, SaleCredit takes PayType 1, and SaleAll takes both.
            Return "(Select isnull(Sum(NetInv-TaxAmount),0) from  AllInvoices where SalesManCode=SalesManInfo.SalesManCode and BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and  FrmValue =" & Frm & " and DateGr>=@DateFrom and DateGr<=@DateTo and BookMark='False' and PayType=0" & WhereCostCenter & " )"
        ElseIf Ty = "SaleCredit" Then
            Return "(Select isnull(Sum(NetInv-TaxAmount),0) from  AllInvoices where SalesManCode=SalesManInfo.SalesManCode and BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and  FrmValue =" & Frm & " and DateGr>=@DateFrom and DateGr<=@DateTo and BookMark='False' and PayType=1" & WhereCostCenter & " )"
        ElseIf Ty = "SaleAll" Then
            Return "(Select isnull(Sum(NetInv-TaxAmount),0) from  AllInvoices where SalesManCode=SalesManInfo.SalesManCode and BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and  FrmValue =" & Frm & " and DateGr>=@DateFrom and DateGr<=@DateTo and BookMark='False'" & WhereCostCenter & " )"
        ElseIf Ty = "ReciveVou" Then
            Return "(Select isnull(Sum(VoucherAmount),0) from  ViewAllVouchers_VouchersDetails where SalesManCode=SalesManInfo.SalesManCode and BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and  FrmValueVoucher =" & Frm & " and DateGr>=@DateFrom and DateGr<=@DateTo" & WhereCostCenter & " )"
        ElseIf Ty = "ReciveVouDue" Then
            '---------Recipt Due
            Return "(Select isnull(Sum(VoucherAmount),0) from  ViewAllVouchers_VouchersDetails where SalesManCode=SalesManInfo.SalesManCode and BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and  FrmValueVoucher =" & Frm & " and DateGr>=@DateFrom and DateGr<=@DateTo and DateGr<=(Select DueDate from AllInvoices where FrmValue=9 " & " And FinancialID=" & FinancialID & " And BranchID =" & BranchID & " And DateGr BETWEEN @DateFrom AND @DateTo and PayType=1 and InvoiceID=ViewAllVouchers_VouchersDetails.InvoiceNo and SalesManCode=ViewAllVouchers_VouchersDetails.SalesManCode" & WhereCostCenter & ")" & WhereCostCenter & ")"
        ElseIf Ty = "ProfitSalesman" Then
            Return "(Select isnull(Sum(ProfitSalesman),0) from  ViewProfitItems where SalesManCode=SalesManInfo.SalesManCode and BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and DateGr>=@DateFrom and DateGr<=@DateTo" & WhereCostCenter & " )"
        ElseIf Ty = "ExpenSales" Then
            ' When the box is unchecked, the literal 0 is put into the SQL, so ExpAmount then
            ' holds only the card commission part.
            If ChKStartBalance.Checked = True Then
                Return "(Select isnull(Sum(Amount),0) from  View_ExpenssInvoice where SalesManCode=SalesManInfo.SalesManCode and BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and  TypeFrm =9 and DateGr>=@DateFrom and DateGr<=@DateTo" & WhereCostCenter & " )"
            Else
                Return 0
            End If
        ElseIf Ty = "ComBankSales" Then
            ' Card commissions are added to ExpAmount only when ChCom is checked. Otherwise this
            ' term is 0, which also lowers the commission bases in SumQty.
            If ChCom.Checked = True Then
                Return "(Select isnull(Sum(ComissCard),0) from  ViewAllInvoice where SalesManCode=SalesManInfo.SalesManCode and BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and  FrmValue =" & Frm & " and DateGr>=@DateFrom and DateGr<=@DateTo" & WhereCostCenter & " )"
            Else
                Return 0
            End If
        End If
    End Function
    ''' <summary>
    ''' After ADDTotal the last row is the totals row, so this selects and scrolls to it. Failures
    ''' are swallowed.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("SalName", (DGVINVOICE.Rows.Count - 1))
            End If
        Catch Ex As Exception
            Dim ErrMsg As String = Ex.ToString
        End Try
    End Sub
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' DataTable.Compute sums the column and skips the separator row's null. An empty result turns
    ''' into "" and then into 0 through Val, and any error also returns 0.
    ''' </summary>
    Function SumTotal(ByVal T As String)
        Try
            Return Math.Round(Val(Tb.Tables("SalesmanMovementSales").Compute("Sum(" & T & ")", String.Empty).ToString()), 2)
        Catch Ex As Exception
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' The separator row is added first so that the RowsAdded numbering stops at it. Totals are
    ''' computed before the totals row exists, so they do not count themselves. Only the columns
    ''' listed here get totals.
    ''' </summary>
    Private Sub ADDTotal()
        Try
            Dim DRow As DataRow
            DRow = Tb.Tables("SalesmanMovementSales").NewRow()
            DRow("SalName") = "----------"
            Tb.Tables("SalesmanMovementSales").Rows.Add(DRow)
            '----------
            DRow = Tb.Tables("SalesmanMovementSales").NewRow()
            DRow("SalName") = Clsmain.GetMsg("TotalN")
            DRow("SalesCash") = SumTotal("SalesCash")
            DRow("SalesCredit") = SumTotal("SalesCredit")
            DRow("TotalSales") = SumTotal("TotalSales")
            DRow("ExpAmount") = SumTotal("ExpAmount")
            DRow("TotalRecipt") = SumTotal("TotalRecipt")
            DRow("Net") = SumTotal("Net")
            DRow("CommisAmount") = SumTotal("CommisAmount")
            Tb.Tables("SalesmanMovementSales").Rows.Add(DRow)
        Catch Ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' F7 and F4 act only while their buttons are enabled, as if those buttons were clicked. The
    ''' function never sets a return value, so it returns False and normal key handling continues.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.F7 Then
            If Me.BtnShow.Enabled = True Then
                Call FillGridSearch()
            Else
            End If
        End If
        If keyData = Keys.F4 Then
            If Me.BtnPrint.Enabled = True Then
                Call BTNPRINTED()
            Else
            End If
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function

    ''' <summary>
    ''' The detail form reads the salesman and dates from these shared variables, so they must be
    ''' set before Show. The separator and totals rows have no SalesManCode, so double-clicking them
    ''' does nothing.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        If Convert.ToString(DGVINVOICE.Rows(e.RowIndex).Cells("SalesManCode").Value) <> "" Then
            SalesmanID = Convert.ToString(DGVINVOICE.Rows(e.RowIndex).Cells("SalesManCode").Value)
            FromDateSalesman = DTFrom.Text
            TODateSalesman = DTTo.Text
            Dim RecordEdit As New FrmReportOfSalesmanDetails()
            RecordEdit.MdiParent = Me.MdiParent
            RecordEdit.Show()
        End If
    End Sub

    ''' <summary>
    ''' Having a handler stops the grid from showing its default data-error dialog.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try

        Catch Ex As Exception
            Dim Str As String = Ex.ToString
        End Try
    End Sub
    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        Call FillGridSearch()
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        Call BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Prints whatever Tb currently holds, including the separator and totals rows. The report file
    ''' and heading depend on the current language.
    ''' </summary>
    Public Function BTNPRINTED()
        Try
            Dim Rpath As String = ""
            Dim Head As String = ""
            If currentLanguage = "ar-Sa" Then
                Rpath = Application.StartupPath & "\ReportOfSalesmanSalesInvoice.rpt"
                Head = "تقرير مبيعات وإيرادات المندوبين من تاريخ : " & Me.DTFrom.Text & " إلى تاريخ : " & Me.DTTo.Text & ""
            ElseIf currentLanguage = "en-Us" Then
                Rpath = Application.StartupPath & "\ReportOfSalesmanSalesInvoiceEng.rpt"
                Head = "Report Of Sales And Revenue Salesman From Date : " & Me.DTFrom.Text & " To Date : " & Me.DTTo.Text & ""
            End If
            Dim obj As New ClsReport
            obj.SetvaluesForReport("", Tb, Rpath, "SalesmanMovementSales")
            Dim frm As New FrmMainReport
            Call frm.GetValue3(2, Head, Me.CmbOrder.Text)
            frm.Show()
        Catch Ex As Exception
            Dim ErrMsg As String = Ex.ToString
            MessageBox.Show(Ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' The first search runs once the form is visible, so the wait form appears over it.
    ''' </summary>
    Private Sub FrmAccountSalesmanBalance_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Call FillGridSearch()
    End Sub
   
    ''' <summary>
    ''' Renumbers Sr from 1 on every add, skipping the new-row placeholder and stopping at the
    ''' separator, so the separator and totals rows get no number.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Dim indexcount As Integer = 1
        For Each row As DataGridViewRow In DGVINVOICE.Rows
            If row.IsNewRow Then Continue For
            If Convert.ToString(row.Cells("SalName").Value) = "----------" Then Exit For
            row.Cells("Sr").Value = indexcount
            indexcount = indexcount + 1
        Next
    End Sub
    ''' <summary>
    ''' Works like the cost center search: Ctrl opens the dialog, and a result of "0" leaves the
    ''' selection unchanged.
    ''' </summary>
    Private Sub CmbNameSalesman_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbNameSalesman.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim SearchFrm As New FrmSearchData
                SearchFrm.Frm = "26"
                SearchFrm.ShowDialog()
                If SearchFrm.NOR <> "0" Then
                    Me.CmbNameSalesman.SelectedValue = SearchFrm.NOR
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Same Ctrl search pattern, applied to the customer filter used by FillGridSearch.
    ''' </summary>
    Private Sub CmbCustomerName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCustomerName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim SearchFrm As New FrmSearchData
                SearchFrm.Frm = "20"
                SearchFrm.ShowDialog()
                If SearchFrm.NOR <> "0" Then
                    Me.CmbCustomerName.SelectedValue = SearchFrm.NOR
                End If
        End Select
    End Sub

    Private Sub ChAddTax_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
       
    End Sub
End Class
