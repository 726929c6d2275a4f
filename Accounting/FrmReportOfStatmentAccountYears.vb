' Builds an account statement that runs across several yearly databases of the same company on one
' SQL Server, shows it in a grid, and prints it. The form lists sibling databases, then for each
' checked one repoints the shared connection string SqlCon and appends its entries to the single
' table in Tb. One opening-balance row goes first, and four summary rows go last. The Shown
' handler must create the table's schema (FillGridAdju) before any fill. GetDataAccountYear drives
' the sequence: ADDTotalPer, FillGridSearch per database, SerialNo, ADDTotal. Double-clicking an
' entry opens its source document, but only for rows from the current database and branch.
Imports System.Data.SqlClient
Imports Classes
Imports Reports
Public Class FrmReportOfStatmentAccountYears
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Holds one table, "ViewStatmentsBalance". FillGridAdju gives it its columns, every fill
    ''' appends rows to it, and the grid and the printed report both read it.
    ''' </summary>
    Private Tb As New DataSet
    ''' <summary>
    ''' The adapter and command builder are only set up in FillGridAdju, to read the table schema.
    ''' </summary>
    Private Ad As SqlDataAdapter
    Private cmd As SqlCommandBuilder
    Dim G As New UserControl3
    ''' <summary>
    ''' Starts on the global connection string and is rewritten to point at each checked database in
    ''' turn. GetBalance and FillGridSearch both read it, so it must be set before either is called.
    ''' </summary>
    Dim SqlCon As String = SqlConstring
    ''' <summary>
    ''' Account for which the grid was last filled. Printing compares it with the combo text to
    ''' decide whether to reload first.
    ''' </summary>
    Private AccNoPrint As String = ""
    Private Sub FrmReportOfStatmentAccountYears_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Only the start date is seeded from settings. The end date keeps whatever the designer or
        ' user gave it.
        DTFrom.Text = Clsmain.GetSetting("D")
        BindDatabaseNames(CKBFileName)
        FillCostCenter()
        ' Index 1 selects ordering by document date in FillGridSearch.
        CmbOrder.SelectedIndex = 1
    End Sub
    ''' <summary>
    ''' Loads the cost centres (MainData rows with MFrmValue 5) of the branches typed in the branch
    ''' combo. Both Load and leaving the branch combo call it, so the list follows the branch text.
    ''' When the global CostCenterPosID is set, the combo is locked to that centre.
    ''' </summary>
    Public Sub FillCostCenter()
        Dim Ds As New DataSet
        Dim Sql As String = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID in (" & BranchIDList() & ")"
        Clsmain.filldataset(CmbCostCenter, Ds, Sql, "2")
        ' Value 0 means no cost-centre filter. GetBalance and FillGridSearch skip the cost-centre
        ' clause for it.
        CmbCostCenter.SelectedValue = 0
        If CostCenterPosID <> "0" Then
            CmbCostCenter.Enabled = False
            CmbCostCenter.SelectedValue = CostCenterPosID
        End If
    End Sub
    ''' <summary>
    ''' Turns the comma-separated branch combo text into a list for SQL "in (...)" clauses. Only
    ''' tokens made of digits alone are kept. For example, " 1, 2,x,-3" yields "1,2". If no token
    ''' qualifies, the result is an empty string.
    ''' </summary>
    Private Function BranchIDList() As String
        Dim Ids As New System.Collections.Generic.List(Of String)
        For Each Part As String In CmbBranch.Text.Split(","c)
            Dim Id As Long
            ' NumberStyles.None accepts digits only, with no sign, spaces or separators. The
            ' trimmed token is tested and then added as text.
            If Long.TryParse(Part.Trim, System.Globalization.NumberStyles.None, System.Globalization.CultureInfo.InvariantCulture, Id) Then
                Ids.Add(Part.Trim)
            End If
        Next
        Return String.Join(",", Ids)
    End Function
    ''' <summary>
    ''' Fills the checked list with the server's user databases that share the current database's
    ''' name prefix before the first underscore. A candidate is listed when its number after the
    ''' underscore is not above the current one's. For example, with current "Shop_3", the names
    ''' "Shop_1" and "Shop_3" are listed, while "Shop_4" and "Other_2" are not. The parameter is not
    ''' read.
    ''' </summary>
    Private Sub BindDatabaseNames(ByVal cmbDataBase1 As Object)
        CKBFileName.Items.Clear()
        CKBFileName.Items.Remove(CKBFileName.DisplayMember)
        Dim cmd As SqlDataAdapter
        Try
            Dim Conn As New SqlConnection
            Dim da As String = ""
            Dim ds As New DataSet
            Dim NameDb As String = ""
            Dim NameCurrent As String = ""
            If AppTyp = 0 Then
                ' An empty database name in the connection string leaves the login's default
                ' database in use, which is enough to query sys.databases.
                Conn = New SqlConnection("Server=" & DbPath & ";" & "DataBase=" & "" & ";" & "Integrated Security=True;")
            ElseIf AppTyp = 1 Then
                Conn = New SqlConnection("Server=" & DbPath & ";" & "DataBase=" & "" & ";" & "User ID=" & UserIdRemote & ";" & "Password=" & UserPasswordRemote & ";")
            End If
            ' IDs 1 to 4 are SQL Server's system databases. Sorting by name fixes the order in
            ' which the databases are later checked and read.
            Dim strSql As String = "SELECT * FROM sys.databases d WHERE d.database_id > 4 " & " order by name"
            cmd = New SqlDataAdapter(strSql, Conn)
            ds.Clear()
            cmd.Fill(ds, "T")
            For u As Integer = 0 To ds.Tables("T").Rows.Count - 1
                Try
                    NameDb = ds.Tables("T").Rows(u)("name")
                    NameCurrent = DBName
                    ' A name without an underscore makes index 1 fail. The inner Catch then skips
                    ' that database. If the current DBName has no underscore, every database is
                    ' skipped and the list stays empty.
                    Dim S2 As Array = NameDb.Split(New Char() {"_"c})
                    Dim st As Array = NameCurrent.Split(New Char() {"_"c})
                    If st(0) = S2(0) Then
                        If Val(st(1)) >= Val(S2(1)) Then
                            CKBFileName.Items.Add(ds.Tables("T").Rows(u)("name"))
                        End If
                    End If
                Catch ex As Exception
                End Try
            Next
            cmd.Dispose()
            ' Every listed database starts out checked, so a plain Show covers all earlier years
            ' plus the current one.
            For j As Integer = 0 To CKBFileName.Items.Count - 1
                CKBFileName.SetItemCheckState(j, System.Windows.Forms.CheckState.Checked)
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Computes one figure from the rows shown in the grid, not from Tb. CD and CC count entries
    ''' with a nonzero debit or credit. TD and TC sum those amounts. DN and CN sum every row from
    ''' the top until the row labelled NoMovementsN. Entry rows are recognised by a MoveCode that
    ''' compares above "0" as text. Summary and opening rows carry DBNull, whose text is empty, so
    ''' they are excluded.
    ''' </summary>
    Function SUMTotal(ByVal T As String)
        SUMTotal = 0
        If T = "CD" Then
            For Each R As DataGridViewRow In DGVINVOICE.Rows
                ' A row with both a debit and a credit is counted by both CD and CC.
                If R.Cells("MoveCode").Value.ToString > "0" And Val(R.Cells("DebitLocal").Value) <> 0 Then
                    SUMTotal = Val(SUMTotal) + 1
                End If
            Next
        ElseIf T = "CC" Then
            For Each R As DataGridViewRow In DGVINVOICE.Rows
                If R.Cells("MoveCode").Value.ToString > "0" And Val(R.Cells("CreditLocal").Value) <> 0 Then
                    SUMTotal = Val(SUMTotal) + 1
                End If
            Next
        ElseIf T = "TD" Then
            For Each R As DataGridViewRow In DGVINVOICE.Rows
                If R.Cells("MoveCode").Value.ToString > "0" And Val(R.Cells("DebitLocal").Value) <> 0 Then
                    SUMTotal = Val(SUMTotal) + Val(R.Cells("DebitLocal").Value)
                End If
            Next
        ElseIf T = "TC" Then
            For Each R As DataGridViewRow In DGVINVOICE.Rows
                If R.Cells("MoveCode").Value.ToString > "0" And Val(R.Cells("CreditLocal").Value) <> 0 Then
                    SUMTotal = Val(SUMTotal) + Val(R.Cells("CreditLocal").Value)
                End If
            Next
        ElseIf T = "DN" Then
            For Each R As DataGridViewRow In DGVINVOICE.Rows
                ' Stops at the first summary row, so DN and CN cover the opening-balance row plus
                ' all entries. ADDTotal therefore has to add the NoMovementsN row before it asks
                ' for DN or CN.
                If R.Cells("DateGrD").Value.ToString = Clsmain.GetMsg("NoMovementsN") Then
                    Exit For
                End If
                SUMTotal = Val(SUMTotal) + Val(R.Cells("DebitLocal").Value)
            Next
        ElseIf T = "CN" Then
            For Each R As DataGridViewRow In DGVINVOICE.Rows
                If R.Cells("DateGrD").Value.ToString = Clsmain.GetMsg("NoMovementsN") Then
                    Exit For
                End If
                SUMTotal = Val(SUMTotal) + Val(R.Cells("CreditLocal").Value)
            Next
        End If
    End Function
    ''' <summary>
    ''' Returns one opening figure for the account from the database SqlCon currently points at.
    ''' OPDebit and OPCredit read the year's start balance from AccountBalance. PreDebit and
    ''' PreCredit sum posted entries of the same FinancialID dated before the start date. Any other
    ''' F leaves the command text empty, which fails and returns "0".
    ''' </summary>
    Function GetBalance(ByVal F As String)
        Dim Con As SqlConnection = Nothing
        Try
            Dim SqlCom As SqlCommand
            Dim Str As String = ""
            GetBalance = "0"
            Con = New SqlConnection
            Con.ConnectionString = SqlCon
            SqlCom = New SqlCommand()
            SqlCom.Connection = Con
            Con.Open()
            ' The cost-centre restriction covers the chosen centre and whatever LoadTreeCostCenter
            ' returns for it. It is only appended to the Pre queries; the opening-balance queries
            ' ignore it.
            If CmbCostCenter.SelectedValue = "0" Then
            Else
                Dim CostID As String = ""
                CostID = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, CostID)
                Str = " And CostCenterID  in (" & CostID & ") "
            End If
            If F = "PreDebit" Then
                ' Only movements whose header is marked Done and belongs to the selected branches
                ' are counted.
                SqlCom.CommandText = "(Select isnull(Sum(isnull(DebitLocal,0)),0) As D  from MoveGaidDetails where AccID = @AccID  and DateGr <@DateFrom " & "and MovementID in (Select MoveID from MoveGaid where  FinancialID=" & FinancialID & " And Done='True' and BranchID in (" & BranchIDList() & ")) " & Str & ")"
            ElseIf F = "PreCredit" Then
                SqlCom.CommandText = "(Select isnull(Sum(isnull(CreditLocal,0)),0) As D  from MoveGaidDetails where AccID = @AccID  and DateGr <@DateFrom " & "and MovementID in (Select MoveID from MoveGaid where  FinancialID=" & FinancialID & " And Done='True' and BranchID in (" & BranchIDList() & ")) " & Str & ")"
            ElseIf F = "OPDebit" Then
                SqlCom.CommandText = "(select isnull(Sum(isnull(StartDebit,0)),0) As D from AccountBalance where AccID = @AccID  and FinancialID=" & FinancialID & " and BranchID in (" & BranchIDList() & "))"
            ElseIf F = "OPCredit" Then
                SqlCom.CommandText = "(select isnull(Sum(isnull(StartCredit,0)),0) As D from AccountBalance where AccID = @AccID  and FinancialID=" & FinancialID & " and BranchID in (" & BranchIDList() & "))"
            End If
            ' The account combo's text is used as the account ID, and the date box text is passed
            ' as the start date.
            SqlCom.Parameters.AddWithValue("@AccID", CmbAccountName.Text)
            SqlCom.Parameters.AddWithValue("@DateFrom", DTFrom.Text)
            Dim sqlr As SqlDataReader
            sqlr = SqlCom.ExecuteReader
            If sqlr.Read Then
                ' On success the result is a number. If no row is read, or anything throws after
                ' this point, the function keeps the "0" set above.
                GetBalance = Val(sqlr.Item(0).ToString)
            End If
            sqlr.Close()
            Con.Close()
        Catch ex As Exception
            If Con IsNot Nothing Then Con.Close()
        End Try
    End Function
    ''' <summary>
    ''' Adds the single opening-balance row from the first checked database only. That database is
    ''' the earliest by name order, and Exit For stops after it. The loop leaves SqlCon pointing at
    ''' that database, because GetBalance reads it.
    ''' </summary>
    Private Sub ADDTotalPer()
        Try
            Dim drw As DataRow
            For it As Integer = 0 To CKBFileName.Items.Count - 1
                If CKBFileName.GetItemChecked(it) = True Then
                    If AppTyp = 0 Then
                        SqlCon = "Server=" & DbPath & ";" & "DataBase=" & CKBFileName.Items(it) & ";Integrated Security=True;"
                    ElseIf AppTyp = 1 Then
                        SqlCon = "Server=" & DbPath & ";" & "DataBase=" & CKBFileName.Items(it) & ";" & "User ID=" & UserIdRemote & ";" & "Password=" & UserPasswordRemote & ";"
                    End If
                    drw = Tb.Tables("ViewStatmentsBalance").NewRow
                    drw("MoveCode") = DBNull.Value
                    drw("DateGr") = "====="
                    drw("GaneralType") = 0
                    drw("DateGrD") = ""
                    ' Opening debit is the start balance plus debits before the start date. For
                    ' example, a start debit of 100 plus 20 earlier gives 120.
                    drw("DebitLocal") = GetBalance("OPDebit") + GetBalance("PreDebit")
                    drw("CreditLocal") = GetBalance("OPCredit") + GetBalance("PreCredit")
                    drw("TypeNameGaid") = Clsmain.GetMsg("PorBal")
                    drw("BalN") = 0
                    ' This balance is provisional. SumTN recomputes the running balance, BalN, for
                    ' this row once entries are added.
                    drw("Bal") = Math.Round(Val(drw("DebitLocal")) - Val(drw("CreditLocal")), 2)
                    Tb.Tables("ViewStatmentsBalance").Rows.Add(drw)
                    ' Later checked databases contribute no opening figure; their balances are
                    ' assumed to be carried inside the earliest one's totals.
                    Exit For
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Appends four summary rows in a fixed order: entry counts, period totals, totals including
    ''' the opening balance, and the closing balance with a sign label. The order matters because DN
    ''' and CN stop at the counts row. For example, an opening row of 100/40 with entries of 50
    ''' debit and 30 credit gives period totals of 50/30, final totals of 150/70, and a balance of
    ''' 80 labelled BalanceDebit.
    ''' </summary>
    Private Sub ADDTotal()
        Try
            Dim drw As DataRow
            drw = Tb.Tables("ViewStatmentsBalance").NewRow
            drw("MoveCode") = DBNull.Value
            drw("DateGr") = "====="
            drw("GaneralType") = 0
            ' This label is the stop marker that the DN and CN branches of SUMTotal look for.
            drw("DateGrD") = Clsmain.GetMsg("NoMovementsN")
            drw("DebitLocal") = SUMTotal("CD")
            drw("CreditLocal") = SUMTotal("CC")
            drw("Bal") = 0
            drw("BalN") = DBNull.Value
            Tb.Tables("ViewStatmentsBalance").Rows.Add(drw)
            drw = Tb.Tables("ViewStatmentsBalance").NewRow
            drw("MoveCode") = DBNull.Value
            drw("DateGr") = "====="
            drw("GaneralType") = 0
            drw("DateGrD") = Clsmain.GetMsg("TotalPeriodN")
            drw("DebitLocal") = SUMTotal("TD")
            drw("CreditLocal") = SUMTotal("TC")
            drw("Bal") = 0
            drw("BalN") = DBNull.Value
            Tb.Tables("ViewStatmentsBalance").Rows.Add(drw)
            drw = Tb.Tables("ViewStatmentsBalance").NewRow
            drw("MoveCode") = DBNull.Value
            drw("DateGr") = "====="
            drw("GaneralType") = 0
            drw("DateGrD") = Clsmain.GetMsg("TotalFinalN")
            ' The grid reflects rows added to the bound table, so these sums already see the
            ' counts and period rows. The stop marker keeps those rows out of the total.
            drw("DebitLocal") = SUMTotal("DN")
            drw("CreditLocal") = SUMTotal("CN")
            drw("Bal") = 0
            drw("BalN") = DBNull.Value
            Tb.Tables("ViewStatmentsBalance").Rows.Add(drw)
            drw = Tb.Tables("ViewStatmentsBalance").NewRow
            drw("MoveCode") = DBNull.Value
            drw("DateGr") = "====="
            drw("GaneralType") = 0
            drw("DebitLocal") = 0
            drw("CreditLocal") = 0
            drw("Bal") = 0
            ' Positive means a debit balance and negative means a credit balance. The label is
            ' chosen from the rounded value, so any difference under half a cent shows as
            ' balanced.
            drw("BalN") = Math.Round(Val(SUMTotal("DN")) - Val(SUMTotal("CN")), 2)
            If Val(drw("BalN")) = 0 Then
                drw("DateGrD") = Clsmain.GetMsg("BalanceN")
            ElseIf Val(drw("BalN")) > 0 Then
                drw("DateGrD") = Clsmain.GetMsg("BalanceDebit")
            ElseIf Val(drw("BalN")) < 0 Then
                drw("DateGrD") = Clsmain.GetMsg("BalanceCredit")
            End If
            Tb.Tables("ViewStatmentsBalance").Rows.Add(drw)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Colours the running-balance cell pink for debit and yellow for credit. Summary rows carry
    ''' DBNull there; their comparison fails and the Catch leaves them uncoloured.
    ''' </summary>
    Private Sub DGVINVOICE_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try
            If DGVINVOICE.Rows(e.RowIndex).Cells("BalN").Value > 0 Then
                DGVINVOICE(DGVINVOICE.Columns("BalN").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.LightPink
            ElseIf DGVINVOICE.Rows(e.RowIndex).Cells("BalN").Value < 0 Then
                DGVINVOICE(DGVINVOICE.Columns("BalN").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.Yellow
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Each control's availability follows one flag in the permission string loaded in the Shown
    ''' handler. ProcessCmdKey honours the button states too.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        Dim P As New ClsPermissions
        Me.CmbBranch.Enabled = P.HasPermission(PermissionString, Enmpermissions.UserBranches)
        Me.BtnShow.Enabled = P.HasPermission(PermissionString, EnmReports.ReportOfStatmentAccountYears)
        Me.BtnPrint.Enabled = P.HasPermission(PermissionString, EnmReports.ReportOfStatmentAccountYearsPrint)
    End Sub
    ''' <summary>
    ''' Rebuilds the whole statement. It stops early when GetBalanceAcc reports true for the
    ''' account. Otherwise it clears Tb, adds the opening row, appends entries from each checked
    ''' database, numbers the rows, adds the summaries, loads the account note, and moves to the
    ''' last row. Any exception simply ends the run, and the wait form is closed on every path.
    ''' </summary>
    Sub GetDataAccountYear()
        Dim DF As New FrmPleaseWait
        DF.Show()
        ' Lets the wait form paint before the queries block the UI thread.
        Application.DoEvents()
        Try
            If (Clsmain.GetBalanceAcc(CmbAccountName.Text, PermissionStringAcc)) = True Then
                Clsmain.DBOperation()
                DF.Close()
                MessageBox.Show(Clsmain.GetMsg("NotActiveAccount"), Clsmain.GetMsg("HeaderRepN"))
                Exit Sub
            End If
            ' Clear removes the rows but keeps the columns built by FillGridAdju.
            Tb.Clear()
            ADDTotalPer()
            For it As Integer = 0 To Me.CKBFileName.Items.Count - 1
                If Me.CKBFileName.GetItemChecked(it) = True Then
                    If AppTyp = 0 Then
                        SqlCon = "Server=" & DbPath & ";" & "DataBase=" & Me.CKBFileName.Items(it) & ";Integrated Security=True;"
                    ElseIf AppTyp = 1 Then
                        SqlCon = "Server=" & DbPath & ";" & "DataBase=" & Me.CKBFileName.Items(it) & ";" & "User ID=" & UserIdRemote & ";" & "Password=" & UserPasswordRemote & ";"
                    End If
                    ' Each database's entries are appended after the previous ones. The chosen
                    ' sort order therefore applies within each database, while databases follow
                    ' the list order.
                    FillGridSearch(Me.CKBFileName.Items(it))
                End If
            Next
            ' Numbering runs before the summary rows exist, so only the opening row and the
            ' entries get a serial, starting at 0.
            SerialNo()
            ADDTotal()
            TxtNote.Text = Clsmain.GetEnter6("AccountBalance", "NoteAccStat", "AccID", CmbAccountName.Text, "BranchID", CmbBranch.Text)
            MoveRow()
        Catch ex As Exception

        End Try
        Clsmain.DBOperation()
        DF.Close()
    End Sub
    ''' <summary>
    ''' Selecting a cell in the last row scrolls the grid down to the closing-balance row.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                Me.DGVINVOICE.CurrentCell = Me.DGVINVOICE("MoveCode", Me.DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Appends the account's posted entries in the date range from the database SqlCon points at.
    ''' Each row is tagged with NDB, and the running balance is recomputed over the whole table. On
    ''' failure the database name is shown with the error, and the next database still runs.
    ''' </summary>
    Private Sub FillGridSearch(ByVal NDB As String)
        Dim Con As SqlConnection = Nothing
        Try
            Dim StrO As String = ""
            Dim StrTN As String = ""
            If currentLanguage = "ar-Sa" Then
                StrTN = " TypeNameGaid"
            ElseIf currentLanguage = "en-Us" Then
                StrTN = " TypeNameGaidEng"
            End If
            ' With no account typed, the filter matches only account '0', so nothing is listed.
            If Me.CmbAccountName.Text.Trim <> "" Then
                StrO = StrO & " and AccID =@AccID"
            Else
                StrO = StrO & " and AccID ='0'"
            End If
            If CmbCostCenter.SelectedValue = "0" Then
            Else
                Dim CostID As String = ""
                CostID = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, CostID)
                StrO = StrO & " And CostCenterID  in (" & CostID & ") "
            End If
            ' The ORDER BY clause is appended last to StrO, so every filter must be added before
            ' this point.
            If CmbOrder.SelectedIndex = 0 Then
                StrO = StrO & " Order by BranchCode,Cast(DocNo as BIGINT),MoveCode"
            ElseIf CmbOrder.SelectedIndex = 1 Then
                StrO = StrO & " Order by DateGrD,MoveCode"
            ElseIf CmbOrder.SelectedIndex = 2 Then
                StrO = StrO & " Order by GaneralType,MoveCode"
            End If
            Dim SqlCom As SqlCommand
            Con = New SqlConnection
            Con.ConnectionString = SqlCon
            SqlCom = New SqlCommand()
            SqlCom.Connection = Con
            Con.Open()
            ' The amount columns and the description-language column are chosen here. Only
            ' FinancialID and the branch list are concatenated into the text; account and dates go
            ' in as parameters.
            SqlCom.CommandText = "Select EntNo as MoveCode,DateGr,DocNo,DateGrD,GaneralType,DebitLocal,CreditLocal," & StrTN & " as TypeNameGaid, DebitLocal-CreditLocal as Bal ,dbo.GetSplit(Details,'0') as AccTo, Details,BranchID As BraID ,EntDocNo  from ViewMovementsEntry where  DateGrD >= @DateFrom" & " and DateGrD <=  @DateTo" & " And Done='True' and BranchID in (" & BranchIDList() & ") and FinancialID=" & FinancialID & StrO & "  "
            SqlCom.Parameters.AddWithValue("@AccID", Me.CmbAccountName.Text)
            SqlCom.Parameters.AddWithValue("@DateFrom", DTFrom.Text)
            SqlCom.Parameters.AddWithValue("@DateTo", DTTo.Text)
            Dim sqlr As SqlDataReader
            sqlr = SqlCom.ExecuteReader
            While sqlr.Read()
                Dim drw As DataRow
                drw = Tb.Tables("ViewStatmentsBalance").NewRow
                drw("MoveCode") = (sqlr.Item("MoveCode").ToString)
                drw("DateGr") = (sqlr.Item("DateGr").ToString)
                ' For types 0 and 16 the document number comes from DocNo, and for all other types
                ' from EntDocNo. The double-click handler uses this value to find the source
                ' document.
                If Val(sqlr.Item("GaneralType").ToString) = 0 Or Val(sqlr.Item("GaneralType").ToString) = 16 Then
                    drw("DocNo") = (sqlr.Item("DocNo").ToString)
                Else
                    drw("DocNo") = (sqlr.Item("EntDocNo").ToString)
                End If
                drw("DateGrD") = (sqlr.Item("DateGrD").ToString)
                drw("GaneralType") = (sqlr.Item("GaneralType").ToString)
                drw("DebitLocal") = Val(sqlr.Item("DebitLocal").ToString)
                drw("CreditLocal") = Val(sqlr.Item("CreditLocal").ToString)
                drw("TypeNameGaid") = (sqlr.Item("TypeNameGaid").ToString)
                drw("Bal") = Val(sqlr.Item("Bal").ToString)
                ' Set to 0 here and overwritten by SumTN below.
                drw("BalN") = 0
                drw("AccTo") = (sqlr.Item("AccTo").ToString)
                drw("Details") = (sqlr.Item("Details").ToString)
                drw("BraID") = (sqlr.Item("BraID").ToString)
                ' The database tag lets the double-click handler refuse entries from other years'
                ' databases.
                drw("DBN") = NDB
                Tb.Tables("ViewStatmentsBalance").Rows.Add(drw)
            End While
            ' Recomputed after every database, so the running balance always spans all rows added
            ' so far, including the opening row.
            SumTN()
            DGVINVOICE.DataSource = Tb.Tables("ViewStatmentsBalance")
            Con.Close()
            ' Recorded only after a successful read, so printing reloads when the last fill failed
            ' or the account has changed.
            AccNoPrint = CmbAccountName.Text
        Catch ex As Exception
            If Con IsNot Nothing Then Con.Close()
            MessageBox.Show(NDB & ": " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Writes each grid row's index into the unbound Sr column. The opening row therefore gets 0
    ''' and the first entry 1.
    ''' </summary>
    Sub SerialNo()
        For Each R As DataGridViewRow In Me.DGVINVOICE.Rows
            R.Cells("Sr").Value = R.Index
        Next
    End Sub
    ''' <summary>
    ''' Running balance: for each row in table order, BalN equals the sum of debit minus credit over
    ''' that row and all rows above it, rounded to two places. For example, rows of 100/40 then 0/25
    ''' give 60 then 35.
    ''' </summary>
    Function SumTN()
        SumTN = 0
        For j As Integer = 0 To Tb.Tables("ViewStatmentsBalance").Rows.Count - 1
            SumTN = Val(Tb.Tables("ViewStatmentsBalance").Rows(j)("DebitLocal")) - Val(Tb.Tables("ViewStatmentsBalance").Rows(j)("CreditLocal")) + Val(SumTN)
            Tb.Tables("ViewStatmentsBalance").Rows(j)("BalN") = Math.Round(Val(SumTN), 2)
        Next
    End Function
    Private Sub BtnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Reads zero rows (BranchID = 0) from the current database to give the table its columns. The
    ''' extra computed columns BalN and DBN are included so that later code can fill them. This must
    ''' run before any method that calls NewRow on the table.
    ''' </summary>
    Private Sub FillGridAdju()
        Try
            Ad = New SqlDataAdapter("Select EntNo as MoveCode,DateGr,DocNo,DateGrD,GaneralType,DebitLocal,CreditLocal,TypeNameGaid, DebitLocal-CreditLocal as Bal ,dbo.GetSplit(Details,'0') as AccTo,Details,BranchID As BraID,0.00 as BalN,AccID,AccName,BranchName,'' as DBN   from ViewMovementsEntry where BranchID=0", SqlConstring)
            cmd = New SqlCommandBuilder(Ad)
            Tb.Clear()
            Ad.Fill(Tb, "ViewStatmentsBalance")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' F7 shows and F4 prints, but only when the matching button is enabled; Escape closes the
    ''' form. The function returns the Boolean default, False, so every key still goes on to normal
    ''' handling.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.F7 Then
            If BtnShow.Enabled Then
                GetDataAccountYear()
            End If
        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled Then
                BTNPRINTED()
            End If
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function
    ''' <summary>
    ''' Opens the document behind the double-clicked entry in an MDI child form. The form is picked
    ''' by GaneralType, and the document is located through GetInvoiceRef on DocNo, or on MoveCode
    ''' for types 16 and 100 and up. Summary and opening rows have no branch ID, so the first check
    ''' drops them.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            ' Only entries of the logged-in branch can be opened.
            If DGVINVOICE.CurrentRow.Cells("BraID").Value.ToString = BranchID Then
            Else
                Exit Sub
            End If
            ' Only entries of the database the application is connected to can be opened, since
            ' the detail forms read that database.
            If DGVINVOICE.CurrentRow.Cells("DBN").Value.ToString = DBName Then
            Else
                Exit Sub
            End If
            ' Comparing the text with a number converts the text to a number, so "14" matches 14
            ' and a non-numeric value raises an error that the Catch absorbs.
            If DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString() = 14 Then
                ' When GetCount9 returns exactly 1 for the voucher, the simple payment form is
                ' used; any other count opens the composite form. The receipt branch below follows
                ' the same rule with "1".
                If Clsmain.GetCount9("ViewAllVouchers_VouchersDetails", "VoucherCode", Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString()), "FrmValueVoucher", "0", "BranchID", BranchID, "FinancialID", FinancialID) = 1 Then
                    Dim Frm As New FrmPaymentVouchers()
                    If Clsmain.GetSizeWForm("Vou") <> "0" Then
                        Frm.Width = Clsmain.GetSizeWForm("Vou")
                    End If
                    Frm.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString()))
                    Frm.MdiParent = Me.MdiParent
                    Frm.Show()
                Else
                    Dim Frm1 As New FrmPaymentVouchersComposite()
                    If Clsmain.GetSizeWForm("Vou") <> "0" Then
                        Frm1.Width = Clsmain.GetSizeWForm("Vou")
                    End If
                    Frm1.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString()))
                    Frm1.MdiParent = Me.MdiParent
                    Frm1.Show()
                End If
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString() = 15 Then
                If Clsmain.GetCount9("ViewAllVouchers_VouchersDetails", "VoucherCode", Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString()), "FrmValueVoucher", "1", "BranchID", BranchID, "FinancialID", FinancialID) = 1 Then
                    Dim Frm4 As New FrmReceiptVouchers()
                    If Clsmain.GetSizeWForm("Vou") <> "0" Then
                        Frm4.Width = Clsmain.GetSizeWForm("Vou")
                    End If
                    Frm4.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString()))
                    Frm4.MdiParent = Me.MdiParent
                    Frm4.Show()
                Else
                    Dim Frm3 As New FrmReceiptVouchersComposite()
                    If Clsmain.GetSizeWForm("Vou") <> "0" Then
                        Frm3.Width = Clsmain.GetSizeWForm("Vou")
                    End If
                    Frm3.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString()))
                    Frm3.MdiParent = Me.MdiParent
                    Frm3.Show()
                End If
            ElseIf (DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString()) = 16 Then
                Dim Frm3 As New FrmMovementsEntry()
                Frm3.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("MoveCode").Value.ToString()))
                Frm3.MdiParent = Me.MdiParent
                Frm3.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString() >= 100 Then
                Dim Frm4 As New FrmMovementsEntry()
                Frm4.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("MoveCode").Value.ToString()))
                Frm4.MdiParent = Me.MdiParent
                Frm4.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString() = 9 Then
                Dim Form As New PointOfSales.FrmSalesInvoices()
                If Clsmain.GetSizeWForm("Sales") <> "0" Then
                    Form.Width = Clsmain.GetSizeWForm("Sales")
                End If
                Form.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString()))
                Form.MdiParent = Me.MdiParent
                Form.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString() = 10 Then
                Dim Form As New PointOfSales.FrmReturnSalesInvoices()
                If Clsmain.GetSizeWForm("Sales") <> "0" Then
                    Form.Width = Clsmain.GetSizeWForm("Sales")
                End If
                Form.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString()))
                Form.MdiParent = Me.MdiParent
                Form.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString() = 12 Then
                Dim Form As New Purchases.FrmPurchaseInvoices()
                If Clsmain.GetSizeWForm("Purch") <> "0" Then
                    Form.Width = Clsmain.GetSizeWForm("Purch")
                End If
                Form.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString()))
                Form.MdiParent = Me.MdiParent
                Form.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString() = 13 Then
                Dim Form As New Purchases.FrmReturnPurchasesInvoices()
                If Clsmain.GetSizeWForm("RPurch") <> "0" Then
                    Form.Width = Clsmain.GetSizeWForm("RPurch")
                End If
                Form.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString()))
                Form.MdiParent = Me.MdiParent
                Form.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString() = 17 Then
                Dim Form As New FrmDiscountVouchers()
                If Clsmain.GetSizeWForm("Vou") <> "0" Then
                    Form.Width = Clsmain.GetSizeWForm("Vou")
                End If
                Form.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString()))
                Form.MdiParent = Me.MdiParent
                Form.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString() = 18 Then
                Dim Frm3 As New Purchases.FrmExpPurchases_Sales
                Frm3.InExp = Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString())
                Frm3.MdiParent = Me.MdiParent
                Frm3.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString() = 19 Then
                Dim Frm3 As New PointOfSales.FrmExpeesSales
                Frm3.InExp = Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString())
                Frm3.MdiParent = Me.MdiParent
                Frm3.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString() = 5 Then
                Dim Form As New Inventory_Stocks.FrmTransferBranches()
                If Clsmain.GetSizeWForm("TrRe") <> "0" Then
                    Form.Width = Clsmain.GetSizeWForm("TrRe")
                End If
                Form.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString()))
                Form.MdiParent = Me.MdiParent
                Form.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString() = 6 Then
                Dim Form As New Inventory_Stocks.FrmReceivesBranches()
                If Clsmain.GetSizeWForm("TrRe") <> "0" Then
                    Form.Width = Clsmain.GetSizeWForm("TrRe")
                End If
                Form.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString()))
                Form.MdiParent = Me.MdiParent
                Form.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString() = 1 Then
                Dim Form As New Inventory_Stocks.FrmEditAdjustment()
                If Clsmain.GetSizeWForm("SoEd") <> "0" Then
                    Form.Width = Clsmain.GetSizeWForm("SoEd")
                End If
                Form.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString()))
                Form.MdiParent = Me.MdiParent
                Form.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString() = 2 Then
                Dim Form As New Inventory_Stocks.FrmEditAdjustment()
                If Clsmain.GetSizeWForm("SoEd") <> "0" Then
                    Form.Width = Clsmain.GetSizeWForm("SoEd")
                End If
                ' Same form as type 1, but opened with mode 1 instead of 0.
                Form.GetTypeAddj(1, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString()))
                Form.MdiParent = Me.MdiParent
                Form.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString() = 7 Then
                Dim Form As New Inventory_Stocks.FrmInventoryStocks()
                If Clsmain.GetSizeWForm("Dif") <> "0" Then
                    Form.Width = Clsmain.GetSizeWForm("Dif")
                End If
                Form.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString()))
                Form.MdiParent = Me.MdiParent
                Form.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString() = 3 Then
                Dim Form As New Inventory_Stocks.FrmSalemanOutStocks()
                If Clsmain.GetSizeWForm("TrRe") <> "0" Then
                    Form.Width = Clsmain.GetSizeWForm("TrRe")
                End If
                Form.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString()))
                Form.MdiParent = Me.MdiParent
                Form.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString() = 4 Then
                Dim Form As New Inventory_Stocks.FrmSalemanIncomingStocks()
                If Clsmain.GetSizeWForm("TrRe") <> "0" Then
                    Form.Width = Clsmain.GetSizeWForm("TrRe")
                End If
                Form.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString()))
                Form.MdiParent = Me.MdiParent
                Form.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString() = 21 Then
                Dim Frm4 As New FrmFxiedAsset()
                If Clsmain.GetSizeWForm("Ass") <> "0" Then
                    Frm4.Width = Clsmain.GetSizeWForm("Ass")
                End If
                ' Asset forms take an asset ID rather than a document reference. For type 21 the
                ' ID is looked up in FxiedAssetsDetails by AssetNo, and for type 22 in FxiedAssets
                ' by AssetCode, each within the current branch.
                Frm4.GetTypeAddjR(Clsmain.GetEnter6("FxiedAssetsDetails", "AssetID", "AssetNo", Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString()), "BranchID", BranchID))
                Frm4.MdiParent = Me.MdiParent
                Frm4.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString() = 22 Then
                Dim Frm4 As New FrmFxiedAsset()
                If Clsmain.GetSizeWForm("Ass") <> "0" Then
                    Frm4.Width = Clsmain.GetSizeWForm("Ass")
                End If
                Frm4.GetTypeAddjR(Clsmain.GetEnter6("FxiedAssets", "AssetID", "AssetCode", Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString()), "BranchID", BranchID))
                Frm4.MdiParent = Me.MdiParent
                Frm4.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString() = 30 Then
                Dim Form As New PointOfSales.FrmInvoiceJobOrder()
                If Clsmain.GetSizeWForm("Book") <> "0" Then
                    Form.Width = Clsmain.GetSizeWForm("Book")
                End If
                Form.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString()))
                Form.MdiParent = Me.MdiParent
                Form.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString() = 31 Then
                Dim Form As New PointOfSales.FrmReturnInvoiceJobOrder()
                If Clsmain.GetSizeWForm("RBook") <> "0" Then
                    Form.Width = Clsmain.GetSizeWForm("RBook")
                End If
                Form.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString()))
                Form.MdiParent = Me.MdiParent
                Form.Show()
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Handling this event stops the grid from showing its default data-error dialog. The body does
    ''' nothing with the error.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try
        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub
    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        GetDataAccountYear()
    End Sub
    Private Sub BtnPrint_Click(sender As System.Object, e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Prints the data held in Tb. If the account in the combo differs from the one last filled, it
    ''' rebuilds the statement first. The report file, title and account name follow the current
    ''' language, and the header shows one branch's name or the multi-branch message.
    ''' </summary>
    Function BTNPRINTED()
        Try
            ' A change in dates, branches or cost centre alone does not trigger a reload here.
            If AccNoPrint <> CmbAccountName.Text Then
                GetDataAccountYear()
            End If
            Dim Repstr As String = ""
            Dim Substr As String = ""
            Dim Acc As String = ""
            If currentLanguage = "ar-Sa" Then
                Repstr = Application.StartupPath & "\StatmentBalance.rpt"
                Substr = " تقرير كشف حساب  من تاريخ : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
                Acc = Clsmain.GetEnter4("TreeAccount", "AccName", "AccID", CmbAccountName.Text)
            ElseIf currentLanguage = "en-Us" Then
                Repstr = Application.StartupPath & "\StatmentBalanceEng.rpt"
                Substr = " Account Statement  From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""
                Acc = Clsmain.GetEnter4("TreeAccount", "AccNameEng", "AccID", CmbAccountName.Text)
            End If
            Dim Report As New ClsReport()
            ' The report reads the same table the grid shows, including the opening and summary
            ' rows.
            Report.SetvaluesForReport("", Tb, Repstr, "ViewStatmentsBalance")
            Dim Frm As New FrmMainReport()
            Dim BraName As String = ""
            Dim Arrbrach As Array = Me.CmbBranch.Text.Split(","c)
            ' Splitting on commas gives a single entry only when exactly one branch code was
            ' typed.
            If Arrbrach.Length = 1 Then
                If currentLanguage = "ar-Sa" Then
                    BraName = Clsmain.GetEnter6("BranchsAndWarehouse", "BWBrWaName", "BWCode", Arrbrach(0), "BWType", "0")
                ElseIf currentLanguage = "en-Us" Then
                    BraName = Clsmain.GetEnter6("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", Arrbrach(0), "BWType", "0")
                End If
            ElseIf Arrbrach.Length > 1 Then
                BraName = Clsmain.GetMsg("MultiBranch")
            End If
            Frm.GetValue5(9, Substr, Acc & " | " & CmbAccountName.Text, BraName & " - " & CmbCostCenter.Text, TxtNote.Text)
            Frm.Show()
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Loads this user's permission strings for the current branch into the shared globals, then
    ''' applies them. After that it builds the table schema and shows the statement straight away if
    ''' the user may view it.
    ''' </summary>
    Private Sub FrmReportOfStatmentAccountYears_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try
            PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
            PermissionStringAcc = Clsmain.GetEnter6("UserDataPermission", "PermssisonStringAcc", "UserID", UserLoginID, "BranchID", BranchID)
            SetThisFormPermissions()
            ' Must come before GetDataAccountYear, which needs the table's columns.
            FillGridAdju()
            If BtnShow.Enabled Then GetDataAccountYear()
            CmbAccountName.Focus()
            G.GetValType("")
        Catch ex As Exception

        End Try
    End Sub
    Private Sub DGVINVOICE_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick
    End Sub
    ''' <summary>
    ''' Pressing the Ctrl key in the cost-centre combo opens a search dialog. Its result is applied
    ''' unless it is "0". On Error Resume Next keeps any failure here from interrupting the user.
    ''' </summary>
    Private Sub CmbCostCenter_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "1"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then
                    CmbCostCenter.SelectedValue = CInt(Val(Frm.NOR))
                End If
                CmbCostCenter.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' The cost-centre list is filtered by branch, so it is reloaded whenever the branch text may
    ''' have changed.
    ''' </summary>
    Private Sub CmbBranch_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbBranch.Leave
        FillCostCenter()
    End Sub
End Class
