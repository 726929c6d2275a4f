' Lists unpaid or partly paid sales invoices from the ViewDueDate view. It filters them by invoice
' number range, due date range, customer name, cost center subtree, salesman and remaining
' balance. Load sets default dates and combos, and Shown loads permissions before the first
' search. FillGridSearch builds the query and fills the shared DataSet Tb, then appends a
' separator row and a total row. The grid and BTNPRINTED both read Tb, so printing shows whatever
' the last search produced. F7, F4 and Escape run search, print and close.
Imports System.Data.SqlClient

Public Class FrmReportOfDueDateCustomer
    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Holds the single "ViewDueDate" table that is refilled by each search and is also handed to
    ''' the report.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    Dim adjuR As String = ""

    Private Sub FrmReportOfDueDateCustomer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Starts the due date range at the beginning of the current financial year; if the
            ' lookup fails, the control keeps its designer value.
            DTFrom.Text = Clsmain.GetEnter4("FinancialYear", "BeginingFYGr", "FinancialID", FinancialID)
        Catch ex As Exception
        End Try
        FillComboBoxes()
        ' Index 2 sorts by invoice number.
        DUOrder.SelectedIndex = 2
        Dim SDays As String = Clsmain.GetEnter2("SettingSystem", "WarningDays")
        ' Ends the range WarningDays days after today, so a setting of 7 covers the coming week;
        ' an empty or non-numeric setting gives Val 0, which means today.
        DTTo.Text = Format(DateAdd("d", Val(SDays), Format(Now, "yyyy/MM/dd")), "yyyy/MM/dd")
    End Sub
    Public Sub FillComboBoxes()
        Dim Dt1 As New DataSet
        Dim stQuery As String = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & ""
        Clsmain.filldataset(CmbCostCenter, Dt1, stQuery, "1")
        CmbCostCenter.SelectedValue = 0
        ' A nonzero point-of-sale cost center locks the combo to that value, so the report cannot
        ' be widened beyond it.
        If CostCenterPosID <> "0" Then
            CmbCostCenter.Enabled = False
            CmbCostCenter.SelectedValue = CostCenterPosID
        End If
        stQuery = "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo where BranchID=" & BranchID & ""

        Clsmain.filldataset(CmbNameSalesman, Dt1, stQuery, "1")
        CmbNameSalesman.SelectedValue = 0
        If SalesmanPosID <> "0" Then
            CmbNameSalesman.Enabled = False
            CmbNameSalesman.SelectedValue = SalesmanPosID
        End If
    End Sub
    Private Sub CmbCostCenter_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyUp
        ' Errors from the search dialog are ignored; NOR of "0" means nothing was picked.
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "1"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then
                    CmbCostCenter.SelectedValue = Frm.NOR
                End If
                CmbCostCenter.Focus()
        End Select
    End Sub
    Private Sub CmbNameSalesman_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbNameSalesman.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "26"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then
                    CmbNameSalesman.SelectedValue = Frm.NOR
                End If
        End Select
    End Sub
    Private Sub SetThisFormPermissions()
        Dim userPerm As New Classes.ClsPermissions
        ' Printing is gated by the sales invoice report permission, not a permission specific to
        ' this form.
        BtnShow.Enabled = userPerm.HasPermission(PermissionString, PermissionsEnumInterface.ShowScreen)
        BtnPrint.Enabled = userPerm.HasPermission(PermissionString, PermissionsEnumInterface.ReportSalesInvoice)
    End Sub

    Function GetTypeAddjR(ByVal Addj As String)
        adjuR = Addj
    End Function
    Private Sub FillGridSearch()
        Dim Frm As New Classes.FrmPleaseWait : Frm.Show()
        Application.DoEvents()
        Try
            ' Correlated subquery that sums matching vouchers for the same invoice, branch and
            ' financial year; isnull makes an invoice with no vouchers count as 0 paid, so its
            ' balance is its full NetTotal.
            Dim SumP As String = "isnull((Select sum(VoucherAmount) from ViewAllVouchers_VouchersDetails where  ViewAllVouchers_VouchersDetails.InvoiceNo=ViewDueDate.InvoiceID and FrmValueVoucher=2  and TypeDoc=1 and ViewAllVouchers_VouchersDetails.BranchID=ViewDueDate.BranchID and ViewAllVouchers_VouchersDetails.FinancialID=ViewDueDate.FinancialID),0)"
            Dim Str As String = ""
            Dim Str2 As String = ""
            ' Both numbers give a range and only From gives an exact match; a To number without a
            ' From number is ignored.
            If TxtFromNo.Text <> "" And TxtToNo.Text <> "" Then
                Str = "And InvoiceID  BETWEEN @FromNo AND @ToNo"
            ElseIf TxtFromNo.Text <> "" Then
                Str = "And InvoiceID  =@FromNo"
            End If
            ' "/  /" is the text of an empty masked date box; both dates must be filled for the
            ' due date filter to apply.
            If DTFrom.Text.Trim <> "/  /" And DTTo.Text.Trim <> "/  /" Then
                Str = Str & " And DueDate  BETWEEN @FromDate AND @ToDate"
            End If
            Str = Str & "  And FrmValue=9"
            If TxtCustomerName.Text.Trim = "" Then
            Else
                Str = Str & "  And (PCName like @CustomerName OR PCNameEng like @CustomerName)"
            End If

            If CmbCostCenter.SelectedValue = "0" Then
            Else
                ' Expands the chosen cost center into a comma list of itself and its descendants
                ' for the IN clause.
                Dim CUrentValue As String = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
                Str = Str & " And CostCenterID  in (" & CUrentValue & ") "
            End If

            ' Balance is NetTotal minus paid vouchers, rounded to 2 places. Example: NetTotal 500
            ' with 200 paid gives 300. Entering 300 shows only such invoices, while an empty or
            ' zero box shows every invoice whose balance is not 0, which hides fully paid ones.
            If Val(TxtBalance.Text) <> 0 Then
                Str = Str & "  And Round((NetTotal-" & SumP & "),2) =" & Val(TxtBalance.Text) & ""
            Else
                Str = Str & "  And Round((NetTotal-" & SumP & "),2) <>" & Val(TxtBalance.Text) & ""

            End If

            If CmbNameSalesman.SelectedValue = 0 Then

            Else
                Str = Str & "  And SalesManCode= " & CmbNameSalesman.SelectedValue & ""
            End If

            ' Str receives the outer ORDER BY and Str2 the ordering used to number rows in Sr.
            ' Index 2 casts InvoiceID to int in the outer sort so that 10 follows 9.
            If DUOrder.SelectedIndex = 0 Then
                Str = Str & " ORDER BY NetTotal  DESC "
                Str2 = " ORDER BY NetTotal  DESC "
            ElseIf DUOrder.SelectedIndex = 1 Then
                Str = Str & " Order By NetTotal ASC"
                Str2 = " Order By NetTotal ASC"
            ElseIf DUOrder.SelectedIndex = 2 Then
                Str = Str & " Order By Cast(InvoiceID as int)"
                Str2 = " Order By InvoiceID"
            ElseIf DUOrder.SelectedIndex = 3 Then
                Str = Str & " Order By DateGr"
                Str2 = " Order By DateGr"
            End If
            Dim PCName As String = ""
            If currentLanguage = "ar-Sa" Then
                PCName = "PCName"
            ElseIf currentLanguage = "en-Us" Then
                PCName = "PCNameEng"
            End If

            ' NetTotal in the result is the outstanding balance, not the invoice total, so the
            ' grid, SumTotal and the report all show amounts still due.
            Ad = New SqlClient.SqlDataAdapter("Select  ROW_NUMBER() OVER(" & Str2 & ") as Sr,InvNo as InvoiceID,DateGr," & PCName & " as PCName, DueDate,Round((NetTotal-" & SumP & "),2) as NetTotal from dbo.ViewDueDate where BranchID =" & BranchID & " And FinancialID= " & FinancialID & " " & Str & "  ", Sqlconstring)
            ' All five parameters are supplied every time; the query text references only those
            ' added by the fragments above. The customer name is wrapped in % for a contains
            ' match.
            Ad.SelectCommand.Parameters.AddWithValue("@FromNo", TxtFromNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ToNo", TxtToNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@CustomerName", "%" & TxtCustomerName.Text & "%")
            Ad.SelectCommand.Parameters.AddWithValue("@FromDate", DTFrom.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ToDate", DTTo.Text)

            cmd = New SqlClient.SqlCommandBuilder(Ad)
            ' Clearing first removes the previous results and their separator and total rows.
            Tb.Clear()
            Ad.Fill(Tb, "ViewDueDate")
            DGVINVOICE.DataSource = Tb.Tables("ViewDueDate")
            ' The totals must be added before MoveRow so that the cursor lands on the total line.
            ADDTotal()
            MoveRow()
        Catch ex As Exception
        End Try
        ' Runs after success or a swallowed error, and the wait form is closed either way.
        Clsmain.DBOperation()
        Frm.Close()
    End Sub
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                ' After ADDTotal the last row is the total line.
                DGVINVOICE.CurrentCell = DGVINVOICE("InvoiceID", DGVINVOICE.Rows.Count - 1)

            End If
        Catch ex As Exception

        End Try
    End Sub
    Function SumTotal(ByVal T As String)
        Try
            ' DataTable.Compute sums column T across all rows. It is called after the separator
            ' row (NetTotal 0) is added, so the separator does not change the sum. Any failure
            ' returns 0.
            Return Math.Round(Val(Tb.Tables("ViewDueDate").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            Return 0
        End Try
    End Function
    Private Sub ADDTotal()
        Try
            Dim NewRow As DataRow
            NewRow = Tb.Tables("ViewDueDate").NewRow
            ' A null InvoiceID makes Value.ToString return "", so double-clicking the separator or
            ' total row opens nothing.
            NewRow("InvoiceID") = System.DBNull.Value
            NewRow("DateGr") = "========" : NewRow("DueDate") = "========" : NewRow("PCName") = "================" : NewRow("NetTotal") = 0
            Tb.Tables("ViewDueDate").Rows.Add(NewRow)

            NewRow = Tb.Tables("ViewDueDate").NewRow
            ' The total row carries only a localized caption and the rounded sum of balances.
            NewRow("PCName") = Clsmain.GetMsg("TotalN") : NewRow("NetTotal") = SumTotal("NetTotal")
            Tb.Tables("ViewDueDate").Rows.Add(NewRow)
        Catch ex As Exception
        End Try

    End Sub
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' The function never sets a return value, so it yields False and the keys are still passed on
    ''' to normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If keyData = Keys.F7 Then
            If BtnShow.Enabled = True Then FillGridSearch()
        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then BTNPRINTED()
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function
    Private Function NOtOpen(ByVal frm As String) As Boolean
        NOtOpen = False
        ' Matches child form names case-insensitively; the first match is shown and brought to
        ' front, and True is returned.
        For Each ChildForm As Form In Me.MdiChildren
            If UCase(ChildForm.Name) = UCase(frm) Then
                NOtOpen = True
                ChildForm.Show()
                ChildForm.BringToFront()
                Exit For
            End If
        Next
    End Function
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            If DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString <> "" Then
                Dim Frm As New FrmSalesInvoices
                If Clsmain.GetSizeWForm("Sales") <> "0" Then
                    Frm.Width = Clsmain.GetSizeWForm("Sales")
                End If
                ' The displayed invoice number is converted through GetInvoiceRef before the sales
                ' invoice form opens on it as a child of the same MDI parent.
                Frm.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                Frm.MdiParent = Me.MdiParent
                Frm.Show()
            End If
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Handling this event suppresses the grid's default error dialog for bad cell values.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try
        Catch ex As Exception
            Dim t As String = ex.ToString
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
    ''' Prints the current contents of Tb, including the separator and total rows, without
    ''' re-running the search; the layout file and title language follow currentLanguage.
    ''' </summary>
    Public Function BTNPRINTED()
        Try
            Dim SubTitle As String = ""
            Dim strReportPath As String = ""
            Dim stTitle As String = ""
            If currentLanguage = "ar-Sa" Then
                strReportPath = System.Windows.Forms.Application.StartupPath & "\SalesDueDateCustomers.rpt"
                stTitle = "كشف فواتير المبيعات المستحقة من تاريخ : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
            ElseIf currentLanguage = "en-Us" Then
                strReportPath = System.Windows.Forms.Application.StartupPath & "\SalesDueDateCustomersEng.rpt"
                stTitle = " Report Of Sales Invoice Due From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""
            End If

            Dim RPT As New Reports.ClsReport
            RPT.SetvaluesForReport(SubTitle, Tb, strReportPath, "ViewDueDate")
            Dim FrmMain As New Reports.FrmMainReport
            FrmMain.GetValue(2, stTitle)
            FrmMain.Show()
        Catch ex As Exception

        End Try
    End Function
    Private Sub TxtFromNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtFromNo.KeyPress, TxtToNo.KeyPress
        ' Allows digits, Enter (13), NUL (0) and Backspace (8).
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    Private Sub TxtFromNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtFromNo.TextChanged

    End Sub
    ''' <summary>
    ''' PermissionString is loaded before the first fill, which runs only with permission 244.
    ''' </summary>
    Private Sub FrmReportOfDueDateCustomer_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
        If BtnShow.Enabled = True Then FillGridSearch()
    End Sub
    Private Sub TxtBalance_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtBalance.KeyPress
        ' Keys.D0 to D9 equal the character codes of '0' to '9'.
        If Asc(e.KeyChar) >= Keys.D0 And Asc(e.KeyChar) <= Keys.D9 Then
            Exit Sub
        End If
        ' Keys.Delete is 46, which is the '.' character code, so a decimal point is accepted,
        ' while a minus sign is rejected.
        If Asc(e.KeyChar) = Keys.Delete Or Asc(e.KeyChar) = Keys.Back Then
            Exit Sub
        End If
        e.Handled = True
    End Sub
    Private Sub TxtBalance_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBalance.KeyUp

    End Sub

    Private Sub TxtBalance_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtBalance.TextChanged

    End Sub

    Private Sub CmbNameSalesman_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbNameSalesman.SelectedIndexChanged

    End Sub
End Class
