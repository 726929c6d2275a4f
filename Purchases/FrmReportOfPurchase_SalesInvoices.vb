' Lists purchase or sales invoices that carry extra expense records, filtered by invoice number,
' date, customer or provider name, fund, cost center, payment type and amount. It also totals and
' prints them. Load sets the defaults and fills the combo boxes. Shown, the Show button or F7 then
' runs FillGridSearch, which builds a WHERE fragment and its parameters, refills the shared
' dataset Tb, and appends a separator row and a total row. Printing hands that same Tb to the
' report, so it reflects the last search. Double-clicking an invoice row opens its purchase or
' sales invoice form.
Imports System.Data.SqlClient
Imports BasicData
Imports Classes
Imports Reports
Imports System.Windows.Forms.DataGridViewRow
Public Class FrmReportOfPurchase_SalesInvoices
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Shared by FillGridSearch, SumTotal, ADDTotal and BTNPRINTED, which all address the table by
    ''' the name "ViewAllInvoice", so that name must stay identical in each of them.
    ''' </summary>
    Dim Tb As New DataSet
    ''' <summary>
    ''' Ad and cmd are recreated on every search; only the latest query is kept.
    ''' </summary>
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    ''' <summary>
    ''' Set by the caller before the form loads: "0" selects the first document type (purchases) and
    ''' "1" the second (sales); any other value leaves CmbTypeDoc unselected.
    ''' </summary>
    Public adjuR As String = "0"

    ''' <summary>
    ''' Runs before Shown, so every combo has a selection when Shown triggers the first search;
    ''' DUOrder index 0 makes that search sort by TotalInv descending.
    ''' </summary>
    Private Sub FrmReportOfPurchase_SalesInvoices_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        DTFrom.Text = Clsmain.GetSetting("D")
        CmbTypeInvoice.SelectedIndex = 0
        FillComboBoxes()
        DUOrder.SelectedIndex = 0
        If adjuR = "0" Then
            CmbTypeDoc.SelectedIndex = 0
        ElseIf adjuR = "1" Then
            CmbTypeDoc.SelectedIndex = 1
        End If
    End Sub

    ''' <summary>
    ''' Both lists go through Clsmain.filldataset with one dataset; SelectedValue 0 is the "no
    ''' filter" value that FillGridSearch compares against "0".
    ''' </summary>
    Public Sub FillComboBoxes()
        Dim Ds As New DataSet
        Dim Sql As String = "SELECT MDCode,MName,MNameEng FROM MainData where MBranchID=" & BranchID & " AND MFrmValue=0"
        Clsmain.filldataset(CmbFund, Ds, Sql, "1")
        CmbFund.SelectedValue = 0
        Sql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & ""
        Clsmain.filldataset(CmbCostCenter, Ds, Sql, "1")

        CmbCostCenter.SelectedValue = 0
        ' A non-zero CostCenterPosID locks the cost center, so every search is restricted to that
        ' center's tree.
        If CostCenterPosID <> "0" Then
            CmbCostCenter.Enabled = False
            CmbCostCenter.SelectedValue = CostCenterPosID

        End If
    End Sub

    ''' <summary>
    ''' Every filter is appended to Search as an "And ..." fragment after the fixed WHERE clause,
    ''' with ORDER BY last. User text goes in as parameters, while combo values and amounts are
    ''' concatenated directly.
    ''' </summary>
    Private Sub FillGridSearch()
        Dim MyFrm As New FrmPleaseWait : MyFrm.Show() : Application.DoEvents()
        Try
            Dim Search As String = ""
            Dim SearchCost As String = ""
            Dim SearchR As String = ""
            Dim SearchX As String = ""
            Dim CostTree As String
            Dim SrchTree As String
            Dim SNam As String = ""
            Dim SearchParams As New List(Of SqlParameter)
            ' SNam picks the name column returned as PCName, so the grid and report show the name
            ' in the current language.
            If currentLanguage = "ar-Sa" Then
                SNam = "PCName"
            ElseIf currentLanguage = "en-Us" Then
                SNam = "PCNameEng"
            End If

            ' Both numbers give a range, only From gives an exact match, and only To adds no
            ' filter at all.
            If TxtFromNo.Text <> "" And TxtToNo.Text <> "" Then
                Search = "And InvoiceID  BETWEEN @FromNo AND @ToNo"
                SearchParams.Add(New SqlParameter("@FromNo", TxtFromNo.Text))
                SearchParams.Add(New SqlParameter("@ToNo", TxtToNo.Text))
            ElseIf TxtFromNo.Text <> "" Then
                Search = "And InvoiceID  =@FromNo"
                SearchParams.Add(New SqlParameter("@FromNo", SqlDbType.Int) With {.Value = TxtFromNo.Text})
            End If
            ' A date box showing only its separators counts as empty; the date filter applies only
            ' when both dates are filled.
            If DTFrom.Text.Trim <> "/  /" And DTTo.Text.Trim <> "/  /" Then
                Search = Search & " And DateGr  BETWEEN @DateFrom AND @DateTo"
                SearchParams.Add(New SqlParameter("@DateFrom", DTFrom.Text))
                SearchParams.Add(New SqlParameter("@DateTo", DTTo.Text))
            End If
            If CmbTypeDoc.SelectedIndex = 0 Then
                Search = Search & "  And FrmValue=12"
            Else
                Search = Search & "  And FrmValue=9"

            End If
            ' The name is matched as a substring of either the Arabic or the English column,
            ' whatever the current language.
            If TxtCustProvName.Text.Trim = "" Then
            Else
                Search = Search & "  And (PCName like N'%' + @CustProv + N'%' Or PCNameEng like N'%' + @CustProv + N'%')"
                SearchParams.Add(New SqlParameter("@CustProv", TxtCustProvName.Text))
            End If
            If CmbFund.SelectedValue = "0" Then
            Else
                Search = Search & "  And CashierID =" & CmbFund.SelectedValue & ""
            End If

            ' The selected center is expanded by LoadTreeCostCenter into an IN list. The same
            ' fragment is kept in SearchCost and injected into the expense subqueries, so TotalInv
            ' sums only expenses of those centers.
            If (CmbCostCenter.SelectedValue = "0") Then
            Else
                CostTree = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
                SrchTree = " And CostCenterID  in (" & CostTree & ") "
                Search = Search & SrchTree
                SearchCost = SrchTree
            End If
            ' Index 0 leaves payment type open; 1 keeps PayType 0 (shown as cash) and 2 keeps
            ' PayType 1 (shown as credit).
            If CmbTypeInvoice.SelectedIndex = 1 Then
                Search = Search & "  And PayType=0"
            ElseIf CmbTypeInvoice.SelectedIndex = 2 Then
                Search = Search & "  And PayType=1"
            End If
            ' Val turns empty or non-numeric text into 0, so the range applies only when both
            ' bounds are non-zero; From 100 and To 500 give "Amount BETWEEN 100 AND 500".
            If Val(TxtBalanceFrom.Text) <> 0 And Val(TxtBalanceTo.Text) <> 0 Then
                Search = Search & "  And Amount BETWEEN " & Val(TxtBalanceFrom.Text) & " AND " & Val(TxtBalanceTo.Text) & ""
            End If
            ' The ORDER BY must stay the last fragment, because everything in Search is appended
            ' after the WHERE conditions.
            If DUOrder.SelectedIndex = 0 Then
                Search = Search & " ORDER BY TotalInv  DESC "
            ElseIf DUOrder.SelectedIndex = 1 Then
                Search = Search & " Order By TotalInv ASC"
            ElseIf DUOrder.SelectedIndex = 2 Then
                Search = Search & " Order By Cast(InvoiceID as int)  "
            ElseIf DUOrder.SelectedIndex = 3 Then
                Search = Search & " Order By DateGr"
            End If
            ' With ChAddTax checked, TotalInv adds TaxAmountExp to each expense Amount. The
            ' repeated subquery with "> 0" drops invoices whose matching expenses total zero.
            ' DiscountInv here is the summed (Quantity+QuantityBouns)*QuantityFull of the invoice
            ' details.
            If ChAddTax.Checked = True Then
                Ad = New SqlDataAdapter("Select  InvoiceCode,InvNo as InvoiceID," & SNam & " as PCName, case when PayType =0 then N'" & Clsmain.GetMsg("Cash") & "'else N'" & Clsmain.GetMsg("Credit") & "' End Type,DateGr,NetInv ,isnull((Select sum((Quantity+QuantityBouns)*QuantityFull) from ViewAllInvoice_InvoiceDetails where ViewAllInvoice_InvoiceDetails.InvoiceCode=ViewAllInvoice.InvoiceCode),0) as DiscountInv,isnull((Select sum(Amount+TaxAmountExp) from ExpensesPurchase_Sales where ExpensesPurchase_Sales.InvoiceID=ViewAllInvoice.InvoiceCode " & SearchCost & "),0) as TotalInv,PayType from dbo.ViewAllInvoice where BranchID =" & BranchID & " And FinancialID= " & FinancialID & "  and isnull((Select sum(Amount+TaxAmountExp) from ExpensesPurchase_Sales where ExpensesPurchase_Sales.InvoiceID=ViewAllInvoice.InvoiceCode  " & SearchCost & "),0)>0 " & Search & " ", SqlConstring)

            Else
                Ad = New SqlDataAdapter("Select  InvoiceCode,InvNo as InvoiceID," & SNam & " as PCName, case when PayType =0 then N'" & Clsmain.GetMsg("Cash") & "'else N'" & Clsmain.GetMsg("Credit") & "' End Type,DateGr,NetInv ,isnull((Select sum((Quantity+QuantityBouns)*QuantityFull) from ViewAllInvoice_InvoiceDetails where ViewAllInvoice_InvoiceDetails.InvoiceCode=ViewAllInvoice.InvoiceCode),0) as DiscountInv,isnull((Select sum(Amount) from ExpensesPurchase_Sales where ExpensesPurchase_Sales.InvoiceID=ViewAllInvoice.InvoiceCode  " & SearchCost & "),0) as TotalInv,PayType from dbo.ViewAllInvoice where BranchID =" & BranchID & " And FinancialID= " & FinancialID & "  and isnull((Select sum(Amount) from ExpensesPurchase_Sales where ExpensesPurchase_Sales.InvoiceID=ViewAllInvoice.InvoiceCode  " & SearchCost & "),0)>0 " & Search & " ", SqlConstring)

            End If
            ' Parameters are attached only after the adapter exists, because the query text
            ' depends on every filter chosen above.
            For Each Prm As SqlParameter In SearchParams
                Ad.SelectCommand.Parameters.Add(Prm)
            Next
            cmd = New SqlCommandBuilder(Ad)

            ' Clearing first removes the previous rows and the previously appended total rows
            ' before the refill.
            Tb.Clear()
            Ad.Fill(Tb, "ViewAllInvoice")
            DGVINVOICE.DataSource = Tb.Tables("ViewAllInvoice")
            ' ADDTotal runs before MoveRow, so the cursor lands on the appended total row.
            ADDTotal()
            MoveRow()

        Catch ex As Exception
        End Try
        Clsmain.DBOperation()
        MyFrm.Close()
    End Sub

    ''' <summary>
    ''' Renumbers every row from 1 on each addition, skipping only the new-row placeholder; 3
    ''' invoices plus the two appended rows are numbered 1 to 5.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim c As Integer = 1
            For Each r As Windows.Forms.DataGridViewRow In DGVINVOICE.Rows
                If Not r.IsNewRow Then
                    r.Cells("Sr").Value = c
                    c += 1
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE("InvoiceID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Sums column T with DataTable.Compute, converts it through Val and rounds to 2 places, so
    ''' 10.126 + 5 gives 15.13. An empty table yields DBNull, whose text gives 0 through Val, and
    ''' any exception also returns 0.
    ''' </summary>
    Public Function SumTotal(ByVal T As String)
        Try
            SumTotal = Math.Round(Val(Tb.Tables("ViewAllInvoice").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            SumTotal = 0
        End Try
    End Function

    ''' <summary>
    ''' The separator row carries zeros, so the later sums are unchanged by it. The total row is
    ''' built after the separator and before being added, so it is never counted in its own sums.
    ''' Both rows leave InvoiceID null, which the double-click handler skips.
    ''' </summary>
    Private Sub ADDTotal()
        Try
            Dim myRow As DataRow
            myRow = Tb.Tables("ViewAllInvoice").NewRow
            myRow("PCName") = "======================="
            myRow("DateGr") = "========"
            myRow("Type") = "======="
            myRow("DiscountInv") = 0
            myRow("TotalInv") = 0
            myRow("NetInv") = 0
            myRow("InvoiceID") = DBNull.Value

            Tb.Tables("ViewAllInvoice").Rows.Add(myRow)

            myRow = Tb.Tables("ViewAllInvoice").NewRow
            myRow("PCName") = Clsmain.GetMsg("TotalN")
            myRow("TotalInv") = SumTotal("TotalInv")
            myRow("DiscountInv") = SumTotal("DiscountInv")
            myRow("NetInv") = SumTotal("NetInv")

            Tb.Tables("ViewAllInvoice").Rows.Add(myRow)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Close()
    End Sub

    ''' <summary>
    ''' The function falls through without a return value and so returns False, letting every key
    ''' continue to normal processing after F7, F4 or Escape is handled.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If keyData = Keys.F7 Then
            If BtnShow.Enabled Then
                FillGridSearch()
            Else
            End If
        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled Then
                BTNPRINTED()
            Else
            End If
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If

    End Function

    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            ' A null InvoiceID turns into empty text, so the separator and total rows never open a
            ' form.
            If DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString <> "" Then


                ' The document type chosen at search time decides which form opens; changing the
                ' combo afterwards without searching again opens the wrong form for the listed
                ' rows.
                If CmbTypeDoc.SelectedIndex = 0 Then
                    Dim FrmDoc As New FrmPurchaseInvoices
                    If Clsmain.GetSizeWForm("Purch") <> "0" Then
                        FrmDoc.Width = Clsmain.GetSizeWForm("Purch")
                    End If
                    ' The grid's InvoiceID column holds InvNo, which GetInvoiceRef resolves before
                    ' the invoice form is loaded.
                    FrmDoc.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                    FrmDoc.MdiParent = MdiParent
                    FrmDoc.Show()
                Else

                    Dim FrmDoc As New PointOfSales.FrmSalesInvoices

                    If Clsmain.GetSizeWForm("Sales") <> "0" Then
                        FrmDoc.Width = Clsmain.GetSizeWForm("Sales")
                    End If
                    FrmDoc.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                    FrmDoc.MdiParent = MdiParent
                    FrmDoc.Show()
                End If
            Else
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Handling this event at all stops the grid from showing its default error dialog.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try
        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub

    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        FillGridSearch()
    End Sub

    Private Sub DGVINVOICE_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Chooses the report file and heading by language and document type, then passes Tb unchanged
    ''' with an empty Search. The printout therefore holds the last search's rows, including the
    ''' separator and total rows. The heading takes the date boxes as they read at print time.
    ''' </summary>
    Function BTNPRINTED()
        Try
            Dim Search As String = ""
            Dim RepName As String = ""
            Dim head As String = ""
            If currentLanguage = "ar-Sa" Then
                If CmbTypeDoc.SelectedIndex = 0 Then
                    RepName = Application.StartupPath & "\ReportOfPurchasesExpree.rpt"
                    head = " كشف مصروفات المشتريات من تاريخ : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
                Else
                    RepName = Application.StartupPath & "\ReportOfSalesExpree.rpt"
                    head = " كشف مصروفات المبيعات من تاريخ : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
                End If

            ElseIf currentLanguage = "en-Us" Then
                If CmbTypeDoc.SelectedIndex = 0 Then
                    RepName = Application.StartupPath & "\ReportOfPurchasesExpreeEng.rpt"
                    head = " Report Of Purchases Expenses From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""
                Else
                    RepName = Application.StartupPath & "\ReportOfSalesExpreeEng.rpt"
                    head = " Report Of Sales Expenses From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""
                End If
            End If

            Dim objRpt As New ClsReport
            objRpt.SetvaluesForReport(Search, Tb, RepName, "ViewAllInvoice")
            Dim RptFrm As New FrmMainReport
            RptFrm.GetValue(2, head)
            RptFrm.Show()
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Allows Enter (13), character 0, backspace (8) and digits only.
    ''' </summary>
    Private Sub TxtFromNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtFromNo.KeyPress, TxtToNo.KeyPress
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub TxtFromNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtFromNo.TextChanged

    End Sub

    ''' <summary>
    ''' The Ctrl key opens the lookup dialog; NOR "0" means nothing was picked, and any other value
    ''' is converted to an integer and selected.
    ''' </summary>
    Private Sub CmbCostCenter_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim SearchFrm As New FrmSearchData()
                SearchFrm.Frm = "1"
                SearchFrm.ShowDialog()
                If SearchFrm.NOR <> "0" Then
                    CmbCostCenter.SelectedValue = CInt(Val(SearchFrm.NOR))
                End If
                CmbCostCenter.Focus()
        End Select

    End Sub

    ''' <summary>
    ''' Shown runs the search once with the defaults that Load set, so the grid is filled on open.
    ''' </summary>
    Private Sub FrmReportOfPurchase_SalesInvoices_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        FillGridSearch()
    End Sub

    Private Sub CmbCostCenter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCostCenter.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Allows digits 48–57, the period (46) and backspace (8), and rejects everything else;
    ''' TxtBalanceFrom_KeyPress applies the same rule to this box.
    ''' </summary>
    Private Sub TxtBalanceTo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtBalanceTo.KeyPress
        If Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then
            Exit Sub
        End If
        If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
            Exit Sub
        End If
        e.Handled = True

    End Sub

    Private Sub TxtBalanceTo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtBalanceTo.TextChanged

    End Sub

    ''' <summary>
    ''' Lets the period through without checking it, so "1.2.3" can be typed; Val then reads it as
    ''' 1.2.
    ''' </summary>
    Private Sub TxtBalanceFrom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtBalanceFrom.KeyPress, TxtBalanceTo.KeyPress
        If Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then
            Exit Sub
        End If
        If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
            Exit Sub
        End If
        e.Handled = True

    End Sub

    Private Sub TxtBalanceFrom_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtBalanceFrom.TextChanged

    End Sub
End Class
