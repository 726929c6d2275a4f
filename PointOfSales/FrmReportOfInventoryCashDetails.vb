' Builds a per-user cash inventory report for the current branch, with the summed amount and count
' of ChecksInventory records for each user, filtered by date range, user and salesman. Load reads
' the user's permission string and fills the pickers, which may lock the user or salesman filter.
' Shown, F7 and the Show button all run FillGridSearch. It fills the form-level Tb, marks each
' user as closed or not, binds the grid and colours it. Printing sends that same Tb to the report,
' so it prints whatever the last search produced.
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports Classes
Public Class FrmReportOfInventoryCashDetails
    Dim Clsmain As New ClsClasses

    Private Sub FrmReportOfInventoryCashDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' PermissionString must be loaded before FillComboBoxes, which checks it to decide whether
        ' the user picker stays editable.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        FillComboBoxes()
    End Sub
    Dim ClsPer As New ClsPermissions
    Sub FillComboBoxes()
        Dim Tb As New DataSet
        Dim sql As String
        ' A selected value of 0 means no filter, because FillGridSearch skips the user and
        ' salesman conditions when SelectedValue is 0.
        sql = "SELECT UserID,UserName,UserName FROM ViewUsersBranch where BranchID= " & BranchID & ""
        Call Clsmain.filldataset(CmbUserName, Tb, sql, 1)
        CmbUserName.SelectedValue = 0

        sql = "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo where BranchID=" & BranchID & ""
        Call Clsmain.filldataset(CmbNameSalesman, Tb, sql, 1)
        CmbNameSalesman.SelectedValue = 0
        ' Without the permission, the picker is disabled and set to the logged-in user, so every
        ' search is limited to that user.
        If ClsPer.HasPermission(PermissionString, Permissions.AllowViewUsersAllUsers) = False Then
            CmbUserName.Enabled = False
            CmbUserName.SelectedValue = CInt(UserLoginID)
        End If

        ' A salesman tied to this session locks the salesman filter the same way.
        If SalesmanPosID <> "0" Then
            CmbNameSalesman.Enabled = False
            CmbNameSalesman.SelectedValue = SalesmanPosID

        End If

    End Sub
    ''' <summary>
    ''' Shared by FillGridSearch, ADDLine, ADDTotal and BTNPRINTED; the table inside is named
    ''' "UsersDataCash".
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    Private Sub FillGridSearch()
        Dim tim As New Classes.FrmPleaseWait
        tim.Show()
        Application.DoEvents()
        Try
            ' WW narrows the ChecksInventory subqueries, while WW1 narrows the outer list of users
            ' from UsersData.
            Dim WW, WW1 As String
            WW = ""
            WW1 = ""
            Dim SelectCmd As New SqlCommand
            ' The date parameters are always added but are only referenced when both pickers hold
            ' a date.
            SelectCmd.Parameters.AddWithValue("@BranchID", BranchID)
            SelectCmd.Parameters.AddWithValue("@DateFrom", DTFrom.Text)
            SelectCmd.Parameters.AddWithValue("@DateTo", DTTo.Text)

            ' "/  /" is the text of an empty date picker; if either one is empty, no date filter
            ' is applied.
            If DTFrom.Text.Trim <> "/  /" And DTTo.Text.Trim <> "/  /" Then
                WW &= " And DateDayin   BETWEEN @DateFrom AND @DateTo"
            End If
            If CmbUserName.SelectedValue = 0 Then
            Else
                WW &= "  And UserID = @UserID"
                ' The user condition goes into both strings, so the user list and that user's sums
                ' narrow together.
                WW1 &= "  And UserID = @UserID"
                SelectCmd.Parameters.AddWithValue("@UserID", CmbUserName.SelectedValue)
            End If
            ' This is always added. It limits the list to users with matching invoices in
            ' AllInvoices, dated by DateGr and not DateDayin when neither picker is blank.
            WW1 &= " and UserID in (Select UserID from AllInvoices where BranchID= @BranchID " & If(DTFrom.Text.Trim <> "/  /" And DTTo.Text.Trim <> "/  /", " And DateGr   BETWEEN @DateFrom AND @DateTo", "") & " and FrmValue In (9,10,30,31) And PayType=0)"
            ' The salesman condition goes only into WW, so it changes the sums and counts but not
            ' which users are listed.
            If CmbNameSalesman.SelectedValue = 0 Then
            Else
                WW &= "  And SalesManCode= @SalesManCode"
                SelectCmd.Parameters.AddWithValue("@SalesManCode", CmbNameSalesman.SelectedValue)
            End If
            ' Sr numbers rows by UserID. AmounFund sums only records whose Details match the fixed
            ' text, and C counts all matching records. Isnull turns a user with no records into 0,
            ' and StatsClose is an empty placeholder filled in below. For example, a user with two
            ' records, one of them the matching line of 150, gets AmounFund 150 and C 2.
            SelectCmd.CommandText = "Select  ROW_NUMBER() OVER(ORDER BY UserID) as Sr,UserName,Isnull((select sum(Amount) from ChecksInventory where UserID=UsersData.UserID and BranchID= @BranchID and Details like N'إجمالي صافي المبيعات / البائع' " & WW & "),0) as AmounFund,Isnull((Select count(*) from ChecksInventory where UserID=UsersData.UserID and BranchID= @BranchID " & WW & "),0) as C,'' as StatsClose from UsersData where UserID<>0 " & WW1 & ""
            SelectCmd.Connection = New SqlConnection(SqlConstring)
            Ad = New SqlDataAdapter(SelectCmd)
            cmd = New SqlCommandBuilder(Ad)
            ' Clearing first stops a repeated search from adding rows on top of the previous
            ' results.
            Tb.Clear()
            Ad.Fill(Tb, "UsersDataCash")
            For i As Integer = 0 To Tb.Tables("UsersDataCash").Rows.Count - 1 Step +1
                ' Any counted record, such as C = 2, marks the user with the DoneClose message; C
                ' = 0 gives DoneNotClose.
                If Val(Tb.Tables("UsersDataCash").Rows(i)("C")) > 0 Then
                    Tb.Tables("UsersDataCash").Rows(i)("StatsClose") = Clsmain.GetMsg("DoneClose")
                Else

                    Tb.Tables("UsersDataCash").Rows(i)("StatsClose") = Clsmain.GetMsg("DoneNotClose")
                End If
            Next
            DGVINVOICE.DataSource = Tb.Tables("UsersDataCash")

            ' FillData and MoveRow read the grid, so they must run after the DataSource is bound.
            FillData()
            MoveRow()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' Runs after both the success path and the error path, before the wait form closes.
        Clsmain.DBOperation()
        tim.Close()
    End Sub
    Private Sub DGVINVOICE_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try
            ' Paints the Sr cell of each formatted row; any error, such as a missing Sr column, is
            ' ignored.
            DGVINVOICE.Item(DGVINVOICE.Columns("Sr").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(11, 67, 123)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                ' Selects the UserName cell of the last row so the view ends on the bottom of the
                ' list.
                Me.DGVINVOICE.CurrentCell = Me.DGVINVOICE("UserName", Me.DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub FillData()
        For Each row As DataGridViewRow In DGVINVOICE.Rows
            If Not row.IsNewRow Then
                ' C is compared as text. Users with records get the first image in the Im column
                ' and a green row, and users without records get a pink row.
                If row.Cells("C").Value <> "0" Then
                    row.Cells("Im").Value = Me.ImageList1.Images.Item(0)

                    row.DefaultCellStyle.BackColor = Color.LightGreen
                Else
                    row.DefaultCellStyle.BackColor = Color.Pink
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Appends a separator row to the shared table that shows only "========" under UserName.
    ''' </summary>
    Private Sub ADDLine()
        Try
            Dim row As DataRow
            row = Tb.Tables("UsersDataCash").NewRow()
            row("UserName") = "========"
            Tb.Tables("UsersDataCash").Rows.Add(row)
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Appends a total row whose AmounFund is the grid's column sum, starting from 0.
    ''' </summary>
    Private Sub ADDTotal()
        Try

            Dim row As DataRow
            row = Tb.Tables("UsersDataCash").NewRow()
            row("UserName") = Clsmain.GetMsg("TotalN")
            row("AmounFund") = SUMTotal(0, "AmounFund")
            Tb.Tables("UsersDataCash").Rows.Add(row)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' TN is the starting value and G the column name. Null cells are skipped and the others are
    ''' added with Val, then the total is rounded to two decimals. For example, 100.5 and 49.25 give
    ''' 149.75.
    ''' </summary>
    Public Function SUMTotal(ByVal TN As String, ByVal G As String)
        For Each row As DataGridViewRow In DGVINVOICE.Rows
            If IsDBNull(row.Cells("" & G & "").Value) Then
            Else
                TN = Val(row.Cells("" & G & "").Value) + Val(TN)
            End If

        Next
        Return Math.Round(Val(TN), 2)
    End Function

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' F7 and F4 act only while their buttons are enabled, so locked buttons can't be bypassed from
    ''' the keyboard; Escape closes the form.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.F7 Then
            If BtnShow.Enabled = True Then
                FillGridSearch()
            Else
            End If
        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then
                BTNPRINTED()
            Else
            End If
        End If

        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function

    ''' <summary>
    ''' Compares names without regard to case. A matching MDI child is shown and brought to the
    ''' front, and the result is True; otherwise it is False.
    ''' </summary>
    Private Function NOtOpen(ByVal frm As String) As Boolean
        Dim k As Form
        NOtOpen = False
        For Each k In Me.MdiChildren
            If UCase(k.Name) = UCase(frm) Then
                NOtOpen = True
                k.Show()
                k.BringToFront()
                Exit For
            End If
        Next
    End Function

    ''' <summary>
    ''' Handling this event stops the grid from showing its default error dialog for bad cell
    ''' values.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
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
    Public Function BTNPRINTED()
        Try
            Dim M1, M2 As String
            M1 = ""
            M2 = ""
            If IsDate(DTFrom.Text) Then M1 = Format(CDate(DTFrom.Text), "yyyy/MM/dd")
            If IsDate(DTTo.Text) Then M2 = Format(CDate(DTTo.Text), "yyyy/MM/dd")
            Dim Wh, ReportName, stitle As String
            Wh = ""
            ReportName = ""
            stitle = ""
            ' Only the two listed cultures choose a report file and title; any other leaves both
            ' empty.
            If currentLanguage = "ar-Sa" Then
                ReportName = Application.StartupPath & "\ReportOfInventoryCash.rpt"
                stitle = "كشف جـرد النقدية في الصندوق من تاريخ : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
            ElseIf currentLanguage = "en-Us" Then
                ReportName = Application.StartupPath & "\ReportOfInventoryCashEng.rpt"
                stitle = "Report Of Inventory Cash In Fund From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""
            End If
            Dim cls As New Reports.ClsReport
            ' Passes the form's Tb under "UsersDataCash", so the report prints the rows of the
            ' last search; the filter string Wh stays empty.
            cls.SetvaluesForReport(Wh, Tb, ReportName, "UsersDataCash")
            Dim FRmReport As New Reports.FrmMainReport
            FRmReport.GetValue(2, stitle)
            FRmReport.Show()
        Catch ex As Exception

        End Try
    End Function


    Private Sub TxtFromNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Lets through Enter (13), 0, Backspace (8) and digits, and blocks every other key.
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub TxtFromNo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub FrmReportOfInventoryCashDetails_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Runs the first search once Load has set the pickers, so the form opens with data already
        ' shown.
        FillGridSearch()
    End Sub
    Private WithEvents SmtpServer As New Net.Mail.SmtpClient()
    ''' <summary>
    ''' Pressing Ctrl opens the search dialog in mode "26"; a returned NOR other than "0" becomes
    ''' the selected salesman, and errors are ignored.
    ''' </summary>
    Private Sub CmbNameSalesman_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbNameSalesman.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Str As New BasicData.FrmSearchData
                Str.Frm = "26"
                Str.ShowDialog()
                If Str.NOR <> "0" Then
                    CmbNameSalesman.SelectedValue = Str.NOR
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Works the same way for users, with search mode "24".
    ''' </summary>
    Private Sub CmbUserName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbUserName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Str As New BasicData.FrmSearchData
                Str.Frm = "24"
                Str.ShowDialog()
                If Str.NOR <> "0" Then
                    CmbUserName.SelectedValue = Str.NOR

                End If
        End Select

    End Sub
End Class
