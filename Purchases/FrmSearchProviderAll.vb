' Lets the user search either provider/customer records or customers typed on invoices, then pick
' one and return it to the caller. Load applies the starting mode from TypeCus and reads the
' user's permission strings. Shown runs the first search. Each text change, or each user-committed
' mode change, reruns FillGridSearch, which fills DGVINVOICE. Each row repaint calls
' ShowBalanceAccount, which loads details for the current row into DataGridView1. Enter or a
' double-click copies the selected row into CustSearchNo, CustSearchName and TaxNoPr and closes
' the form, so the caller reads those after closing.
Imports System.Data.Sql
Imports System.Data.SqlClient
Public Class FrmSearchProviderAll
    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Tb, Ad and cmd serve the result grid DGVINVOICE; the B-suffixed trio below serves the detail
    ''' grid DataGridView1, so the two queries keep separate tables.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    Dim TbB As New DataSet
    Dim AdB As SqlDataAdapter
    Dim cmdB As SqlCommandBuilder
    ''' <summary>
    ''' Written only by GetDataSelected; if no row is selected they keep their earlier values, which
    ''' are empty on a new form.
    ''' </summary>
    Public CustSearchName As String = ""
    Public CustSearchNo As String = ""
    ''' <summary>
    ''' Becomes CmbTypeInvoice's index in Load: 1 searches ProviderCustomers, any other index
    ''' searches invoice customers.
    ''' </summary>
    Public TypeCus As String = 0
    Private Sub FrmSearchProviderAll_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Setting SelectedIndex in code raises SelectedIndexChanged, which sets the headers, but
        ' not SelectionChangeCommitted, so the first fill waits for Shown.
        CmbTypeInvoice.SelectedIndex = TypeCus
        CmbTypeSearch.SelectedIndex = 0
        ' PermissionStringAcc is passed to GetBalanceAcc later in ShowBalanceAccount.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        PermissionStringAcc = Clsmain.GetEnter6("UserDataPermission", "PermssisonStringAcc", "UserID", UserLoginID, "BranchID", BranchID)
    End Sub
    ''' <summary>
    ''' Must run before the form loads, because only Load applies TypeCus.
    ''' </summary>
    Function GETTypeNO(ByVal TypeR As String)
        TypeCus = TypeR
    End Function
    ''' <summary>
    ''' If GetDataSelected throws, Close is skipped and the form stays open.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            GetDataSelected()
            Me.Close()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Renumbers Sr from 1 over all non-new rows on every add, so a refill restarts the count;
    ''' three results get 1, 2, 3.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim p As Integer = 1
            For Each r As DataGridViewRow In DGVINVOICE.Rows
                If Not r.IsNewRow Then
                    r.Cells("Sr").Value = p
                    p = p + 1
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Loads a one-row summary for DGVINVOICE's current row. Mode 0 reads card settings from
    ''' SettingSystem and echoes the row's CardNo. Other modes read the account's period and limit
    ''' from ViewChartOfAccount, adding CurrentBalance only when GetBalanceAcc returns False. All
    ''' modes use the aliases AccPeriod and MaxBalance, so the header handler only relabels columns.
    ''' Errors, including having no current row, are swallowed.
    ''' </summary>
    Function ShowBalanceAccount()
        Try
            If CmbTypeInvoice.SelectedIndex = 0 Then
                ' StatsCardNo 0 gives the NoActive message and TypeCardNo 0 a percent label, e.g.
                ' DisPercent 10 yields ' <DisPer text> : 10 % '.
                AdB = New SqlDataAdapter("Select @CardNo AS CardNoCustomer,Case when StatsCardNo=0 then N'" & Clsmain.GetMsg("NoActive") & "' else N'" & Clsmain.GetMsg("Active") & "' end as AccPeriod,Case when TypeCardNo=0 then N' " & Clsmain.GetMsg("DisPer") & " : ' + Cast(DisPercent as nvarchar(50)) +' % ' else N'" & Clsmain.GetMsg("DisPoint") & "' end as MaxBalance,MinAmount as CurrentBalance from SettingSystem", SqlConstring)
                AdB.SelectCommand.Parameters.AddWithValue("@CardNo", Convert.ToString(DGVINVOICE.CurrentRow.Cells("CardNo").Value))
            ElseIf Clsmain.GetBalanceAcc(DGVINVOICE.CurrentRow.Cells("AccID").Value, PermissionStringAcc) = True Then
                AdB = New SqlDataAdapter("Select '" & "---" & "' AS CardNoCustomer,AccPeriod,MaxBalance from ViewChartOfAccount where AccID =@AccID and BranchID=" & BranchID & " and FinancialID=" & FinancialID & "", SqlConstring)
                AdB.SelectCommand.Parameters.AddWithValue("@AccID", Convert.ToString(DGVINVOICE.CurrentRow.Cells("AccID").Value))
            Else
                ' Opening net plus movement net; for example, start 500/200 and movement 300/100
                ' gives 300 + 200 = 500.
                AdB = New SqlDataAdapter("Select '" & "---" & "' AS CardNoCustomer,AccPeriod,MaxBalance,(StartDebit-StartCredit)+(BalanceDebit-BalanceCredit) as CurrentBalance from ViewChartOfAccount where AccID =@AccID and BranchID=" & BranchID & " and FinancialID=" & FinancialID & "", SqlConstring)
                AdB.SelectCommand.Parameters.AddWithValue("@AccID", Convert.ToString(DGVINVOICE.CurrentRow.Cells("AccID").Value))
            End If
            cmdB = New SqlCommandBuilder(AdB)
            ' Fill appends to an existing table, so the old table must be reset first or results
            ' would pile up and keep the previous column types.
            TbB.Reset()
            Me.AdB.Fill(TbB, "Balance")
            Me.DataGridView1.DataSource = TbB.Tables("Balance")
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Both branches alias their columns to the same names (ProviderCustomerID, PCName, TaxNo and
    ''' so on), so GetDataSelected reads them the same way in either mode. The display name column
    ''' follows currentLanguage.
    ''' </summary>
    Private Sub FillGridSearch()
        Try
            Dim GetWhere As String = ""
            Dim namecolume As String = ""
            If currentLanguage = "ar-Sa" Then
                namecolume = "PCName"
            ElseIf currentLanguage = "en-Us" Then
                namecolume = "PCNameEng"
            End If
            ' Provider mode limits rows to the branch and FrmValueCust=1, ordered by code; search
            ' index 3 adds no condition here.
            If CmbTypeInvoice.SelectedIndex = 1 Then
                If CmbTypeSearch.SelectedIndex = 0 Then
                    ' Name search matches either language's column, so Arabic or English input
                    ' finds the same record.
                    GetWhere &= " and (PCName  LIKE N'%' + @Search + N'%' Or PCNameEng  LIKE N'%' + @Search + N'%')"
                ElseIf CmbTypeSearch.SelectedIndex = 1 Then
                    GetWhere &= " and Mobile  LIKE N'%' + @Search + N'%' "
                ElseIf CmbTypeSearch.SelectedIndex = 2 Then
                    GetWhere &= " and PCAddress  LIKE N'%' + @Search + N'%' "
                ElseIf CmbTypeSearch.SelectedIndex = 4 Then
                    GetWhere &= " and TaxNo  LIKE N'%' + @Search + N'%' "
                ElseIf CmbTypeSearch.SelectedIndex = 5 Then
                    GetWhere &= " and AccID  LIKE N'%' + @Search + N'%' "
                ElseIf CmbTypeSearch.SelectedIndex = 6 Then
                    ' Code search is an exact match, unlike the substring matches above.
                    GetWhere &= " and ProviderCustomerCode=@Search"
                End If
                Ad = New SqlDataAdapter("SELECT ProviderCustomerID," & namecolume & " as PCName,Mobile,PCAddress,AccID,'---' as CardNo,TaxNo FROM    ProviderCustomers   where  BranchID=" & BranchID & " and  FrmValueCust=1 " & GetWhere & " order by ProviderCustomerCode ", SqlConstring)
            Else
                If CmbTypeSearch.SelectedIndex = 0 Then
                    GetWhere &= " and CustomerName  LIKE N'%' + @Search + N'%'"
                ElseIf CmbTypeSearch.SelectedIndex = 1 Then
                    GetWhere &= " and MobileCustomer  LIKE N'%' + @Search + N'%'"
                ElseIf CmbTypeSearch.SelectedIndex = 2 Then
                    GetWhere &= " and AddressCustomer  LIKE N'%' + @Search + N'%'"
                ElseIf CmbTypeSearch.SelectedIndex = 3 Then
                    GetWhere &= " and CardNoCustomer  LIKE N'%' + @Search + N'%'"
                ElseIf CmbTypeSearch.SelectedIndex = 4 Then
                    GetWhere &= " and PCTaxNo  LIKE N'%' + @Search + N'%' "
                End If
                Ad = New SqlDataAdapter("SELECT Distinct 0 as ProviderCustomerID,CustomerName as PCName,MobileCustomer as Mobile,AddressCustomer as PCAddress,0 as AccID,CardNoCustomer as CardNo,PCTaxNo as TaxNo FROM    ViewAllInvoice   where  BranchID=" & BranchID & " and  FrmValue=12  and PayType=0 and CustomerName<>''" & GetWhere & "", SqlConstring)
            End If
            ' Typing "ali" makes each LIKE pattern '%ali%'; when no fragment refers to @Search,
            ' the parameter is sent unused.
            Ad.SelectCommand.Parameters.AddWithValue("@Search", TxtSearch.Text)
            cmd = New SqlCommandBuilder(Ad)
            ' Clear keeps Tb's table and columns. Both branches return the same aliases, so
            ' refills reuse that schema, whereas TbB is Reset because its queries return different
            ' column sets.
            Tb.Clear()
            Me.Ad.Fill(Tb, "T")
            Me.DGVINVOICE.DataSource = Tb.Tables("T")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Escape closes the form from any control. The function returns the default False for every
    ''' key, so normal key handling continues.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = (Keys.Escape) Then
            Me.Close()
        End If
    End Function
    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try
        Catch ex As Exception
            ex.ToString()

        End Try
    End Sub
    Private Sub DGVINVOICE_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVINVOICE.KeyDown
        ' Suppressing Enter on KeyDown stops the grid moving down a row, so KeyUp picks the row
        ' the user was on.
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub DGVINVOICE_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVINVOICE.KeyUp
        If e.KeyData = (Keys.Enter) Then
            GetDataSelected()
            Me.Close()
        End If
    End Sub
    Private Sub GetDataSelected()
        ' Reads SelectedRows rather than CurrentRow, so nothing is copied unless a row is actually
        ' selected. TaxNoPr is a variable outside this form.
        If DGVINVOICE.Rows.Count > 0 And DGVINVOICE.SelectedRows.Count > 0 Then
            CustSearchNo = DGVINVOICE.SelectedRows(0).Cells("ProviderCustomerID").Value.ToString
            CustSearchName = DGVINVOICE.SelectedRows(0).Cells("PCName").Value.ToString
            TaxNoPr = DGVINVOICE.SelectedRows(0).Cells("TaxNo").Value.ToString
        End If
    End Sub
    Private Sub TxtSearch_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSearch.GotFocus
        ' Matches the keyboard layout to the interface language while typing the search text.
        If currentLanguage = "ar-Sa" Then
            SetKeyboardLanguage("ar-SA")
        ElseIf currentLanguage = "en-Us" Then
            SetKeyboardLanguage("en")
        End If
    End Sub

    Private Sub TxtSearch_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSearch.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            ' Focus moves on key release, so the grid does not get this same Enter as a KeyUp and
            ' close the form.
            Case Keys.Enter
                DGVINVOICE.Focus()
        End Select
    End Sub
    Private Sub TxtSearch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSearch.TextChanged

        ' Re-queries the database on every keystroke.
        FillGridSearch()
    End Sub
    Private Sub CmbTypeInvoice_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbTypeInvoice.SelectedIndexChanged
        ' Mode 0's aliases hold card status, card type and minimum amount; other modes hold debt
        ' limit, payment period and balance.
        If currentLanguage = "ar-Sa" Then
            If CmbTypeInvoice.SelectedIndex = 0 Then
                DataGridView1.Columns("MaxBalance").HeaderText = "حالة الاشتراك"
                DataGridView1.Columns("AccPeriod").HeaderText = "نوع الاشتراك"
                DataGridView1.Columns("CurrentBalance").HeaderText = "أقل مبلغ فاتورة"
            Else
                DataGridView1.Columns("MaxBalance").HeaderText = "حد المديونية"
                DataGridView1.Columns("AccPeriod").HeaderText = "فترة السداد / يوم"
                DataGridView1.Columns("CurrentBalance").HeaderText = "الرصيد الحالي"
            End If
        ElseIf currentLanguage = "en-Us" Then
            If CmbTypeInvoice.SelectedIndex = 0 Then
                DataGridView1.Columns("MaxBalance").HeaderText = "Subscribe Stats"
                DataGridView1.Columns("AccPeriod").HeaderText = "Subscribe Type"
                DataGridView1.Columns("CurrentBalance").HeaderText = "Less Amount"
            Else
                DataGridView1.Columns("MaxBalance").HeaderText = "Debt Limit"
                DataGridView1.Columns("AccPeriod").HeaderText = "Payment Period / Day"
                DataGridView1.Columns("CurrentBalance").HeaderText = "Current Balance"
            End If
        End If
    End Sub

    Private Sub CmbTypeInvoice_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbTypeInvoice.SelectionChangeCommitted
        ' Only user-committed changes refill the grid; the index set in Load does not trigger
        ' this.
        FillGridSearch()
    End Sub

    Private Sub CmbTypeSearch_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbTypeSearch.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' Enter on the search-type list moves the user on to the text box.
                TxtSearch.Focus()
        End Select
    End Sub

    Private Sub CmbTypeSearch_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbTypeSearch.SelectedIndexChanged

    End Sub

    Private Sub FrmSearchProviderAll_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The first fill runs here, after Load has set both combos, so it uses TypeCus.
        TxtSearch.Focus()
        FillGridSearch()
    End Sub

    Private Sub DGVINVOICE_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    Private Sub CmbTypeSearch_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbTypeSearch.SelectionChangeCommitted
        ' Changing the search type only refocuses the box; results refresh on the next text
        ' change.
        TxtSearch.Focus()
    End Sub
    Private Sub DGVINVOICE_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGVINVOICE.RowPostPaint
        ' Runs for every painted row, keeping DataGridView1 in step with whichever row is current.
        ShowBalanceAccount()
    End Sub

End Class
