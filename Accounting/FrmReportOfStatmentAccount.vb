' Builds an account statement for the account typed in CmbAccountName, across the branches listed
' in CmbBranch, for a date range and an optional cost center. It shows the statement in DGVINVOICE
' and hands the same rows to a printed report. FillGridAdju runs first, from the Shown event, to
' give the ViewStatmentsBalance table its columns; the later steps assume that table exists.
' FillGridSearch then clears the rows, lets ADDTotalPer add an opening row, appends one row per
' posted movement and lets ADDTotal append the summary rows. SumTN and SerialNo then fill the
' running balance and serial numbers by counting back from the end of the table. Every total comes
' from GetBalance, so the number of summary rows ADDTotal adds (two or four, set by ChShowCount)
' is what SumTN and SerialNo rely on.
Imports System.Data.SqlClient
Imports System.Windows.Forms.Form
Imports Classes
Imports Reports
Imports Reports.ClsReport
Public Class FrmReportOfStatmentAccount
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Holds the ViewStatmentsBalance table that both the grid and the report use. FillGridAdju
    ''' gives the table its columns, and each FillGridSearch rebuilds its rows.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    Dim g As New UserControl3
    Private Br As New UserBranches

    ''' <summary>
    ''' Account text of the last search that ran to its end. BTNPRINTED compares it with
    ''' CmbAccountName to decide between saving the note and re-running the search before printing.
    ''' </summary>
    Private AccNoPrint As String = ""
    ''' <summary>
    ''' Set by the caller before the form loads to preselect an account and a branch; an empty
    ''' AccNID leaves the form on its defaults.
    ''' </summary>
    Public AccNID As String = ""
    Public BrID As String = ""
    ''' <summary>
    ''' Defaults to "0", the same value GetBalance and FillGridSearch test for as "no cost-center
    ''' filter".
    ''' </summary>
    Public CoID As String = "0"

    ''' <summary>
    ''' Fills the cost-center list once for the branch text the combo starts with. When a caller
    ''' preselected values, it fills the list again after the branch is set, because the list
    ''' depends on CmbBranch.Text.
    ''' </summary>
    Private Sub FrmReportOfStatmentAccount_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DTFrom.Text = Clsmain.GetSetting("D")
        FillCostCenter()
        ' Index 1 is the "Order by DateGrD,MoveCode" choice in FillGridSearch, so results are
        ' date-ordered by default.
        CmbOrder.SelectedIndex = 1
        If AccNID = "" Then
        Else
            CmbAccountName.Text = AccNID
            CmbBranch.Text = BrID
            ' Must follow the branch assignment: the first fill used the old branch text, so the
            ' preselected cost center might not be in that list.
            FillCostCenter()
            ' Done after the refill so that the value exists among the list items when it is
            ' selected.
            CmbCostCenter.SelectedValue = CoID
            g.GetValType("NS")
        End If
    End Sub
    ''' <summary>
    ''' Loads the MainData rows with MFrmValue=5 for the branches in CmbBranch into the cost-center
    ''' combo and resets the selection to 0. A non-"0" CostCenterPosID overrides this: the combo is
    ''' locked on that cost center, and every refill locks it again.
    ''' </summary>
    Sub FillCostCenter()
        Dim Dv As New DataSet
        ' Branch IDs are built by BranchNumbers, which keeps only numeric pieces. For example, "1,
        ' 3,x" becomes IN (1,3). Text with no numbers becomes IN (NULL), which matches no row, so
        ' the list is left empty.
        Dim StrSql As String = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID in (" & BranchNumbers() & ")"
        Clsmain.filldataset(CmbCostCenter, Dv, StrSql, "2")
        ' 0 is the "all cost centers" choice that the later "0" checks recognise.
        CmbCostCenter.SelectedValue = 0
        If CostCenterPosID = "0" Then
        Else
            CmbCostCenter.Enabled = False
            CmbCostCenter.SelectedValue = CostCenterPosID
        End If
    End Sub

    ''' <summary>
    ''' Splits the branch text on commas, trims each piece and keeps only the pieces that parse as
    ''' Long, re-rendered by ToString. For example, " 007, 2" gives "7,2". It returns the literal
    ''' NULL when nothing parses, so that an IN list built from it is still valid SQL.
    ''' </summary>
    Private Function BranchNumbers() As String
        Dim Ids As New List(Of String)
        For Each B As String In CmbBranch.Text.Split(","c)
            Dim N As Long
            If Long.TryParse(B.Trim, N) Then Ids.Add(N.ToString)
        Next
        If Ids.Count = 0 Then Return "NULL"
        Return String.Join(",", Ids)
    End Function

    Private Function AddBranchParameters(ByVal SqlCmd As SqlCommand) As String
        Dim Names As New List(Of String)
        For Each B As String In CmbBranch.Text.Split(","c)
            Dim N As String = "@Br" & Names.Count
            SqlCmd.Parameters.AddWithValue(N, B.Trim)
            Names.Add(N)
        Next
        Return String.Join(",", Names)
    End Function

    ''' <summary>
    ''' Runs one scalar query selected by F and returns its first column through Val, for the
    ''' account in CmbAccountName, the branches in CmbBranch and the current FinancialID. There are
    ''' 11 kinds: DCo/CCo count lines, Trans* cover the date range, Pre* cover earlier dates and OP*
    ''' read opening balances; each *DC kind gives debit minus credit. The result is "0" when no row
    ''' is read or when the query fails before a value is read. An unrecognised F leaves the command
    ''' text empty, so the call ends in the catch.
    ''' </summary>
    Function GetBalance(ByVal F As String)
        Dim Con As New SqlConnection
        Try
            Dim CostCenterID As String = ""
            GetBalance = "0"
            Con.ConnectionString = SqlConstring
            Dim SqlCmd As New SqlCommand
            SqlCmd.Connection = Con
            Con.Open()
            Dim Brs As String = AddBranchParameters(SqlCmd)
            ' "0" means no cost-center filter. Otherwise the IN list returned by
            ' LoadTreeCostCenter for the selected value filters MoveGaidDetails.CostCenterID; it
            ' is placed after the MoveGaid subquery, so it applies to the detail lines and not to
            ' the headers.
            If CmbCostCenter.SelectedValue = "0" Then

            Else
                Dim Grt As String = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
                CostCenterID = " And CostCenterID  in (" & Grt & ") "
            End If
            ' DCo and CCo count the lines in the inclusive date range that have a non-zero debit
            ' or credit. Only lines whose MoveGaid header has Done='True' in the chosen branches
            ' and financial period are counted.
            If F = "DCo" Then
                SqlCmd.CommandText = "(Select COUNT(*) As D from MoveGaidDetails where AccID = @AccID and DateGr >= @DateFrom and DateGr <=@DateTo and  DebitLocal<>0  and MovementID in (Select MoveID from MoveGaid where  FinancialID=" & FinancialID & " and BranchID in (" & Brs & ") And Done='True')" & CostCenterID & ")"
            ElseIf F = "CCo" Then
                SqlCmd.CommandText = "(Select COUNT(*) As D from MoveGaidDetails where AccID = @AccID and DateGr >= @DateFrom and DateGr <=@DateTo and  CreditLocal<>0 and MovementID in (Select MoveID from MoveGaid where  FinancialID=" & FinancialID & " and BranchID in (" & Brs & ") And Done='True')" & CostCenterID & ")"
            ElseIf F = "TransDebit" Then
                ' The inner isnull treats a null amount as 0. The outer one turns the NULL that
                ' SUM gives over no rows into 0, so an account with no movements returns 0.
                SqlCmd.CommandText = "(Select isnull(Sum(isnull(DebitLocal,0)),0)  As D from MoveGaidDetails where AccID = @AccID and DateGr >= @DateFrom and DateGr <=@DateTo and MovementID in (Select MoveID from MoveGaid where  FinancialID=" & FinancialID & " and BranchID in (" & Brs & ") And Done='True')" & CostCenterID & ")"
            ElseIf F = "TransCredit" Then
                SqlCmd.CommandText = "(Select isnull(Sum(isnull(CreditLocal,0)),0) As D from MoveGaidDetails where AccID = @AccID and DateGr >= @DateFrom and DateGr <=@DateTo and MovementID in (Select MoveID from MoveGaid where  FinancialID=" & FinancialID & " and BranchID in (" & Brs & ") And Done='True')" & CostCenterID & ")"
            ElseIf F = "TransDC" Then
                SqlCmd.CommandText = "(Select isnull(Sum(isnull(DebitLocal,0)),0)-isnull(Sum(isnull(CreditLocal,0)),0) As D from MoveGaidDetails where AccID = @AccID and DateGr >= @DateFrom and DateGr <=@DateTo and MovementID in (Select MoveID from MoveGaid where  FinancialID=" & FinancialID & " and BranchID in (" & Brs & ") And Done='True')" & CostCenterID & ")"
            ElseIf F = "PreDebit" Then
                ' Pre* uses a strict DateGr < @DateFrom, so a line dated exactly on the start date
                ' falls in the period and not in the prior balance. The filter is still limited to
                ' the current FinancialID.
                SqlCmd.CommandText = "(Select isnull(Sum(isnull(DebitLocal,0)),0) As D   from MoveGaidDetails where AccID = @AccID  and DateGr <@DateFrom and MovementID in (Select MoveID from MoveGaid where  FinancialID=" & FinancialID & " and BranchID in (" & Brs & ") And Done='True')" & CostCenterID & ")"
            ElseIf F = "PreCredit" Then
                SqlCmd.CommandText = "(Select isnull(Sum(isnull(CreditLocal,0)),0) As D  from MoveGaidDetails where AccID = @AccID  and DateGr <@DateFrom and MovementID in (Select MoveID from MoveGaid where  FinancialID=" & FinancialID & " and BranchID in (" & Brs & ") And Done='True')" & CostCenterID & ")"
            ElseIf F = "PreDC" Then
                SqlCmd.CommandText = "(Select isnull(Sum(isnull(DebitLocal,0)),0)-isnull(Sum(isnull(CreditLocal,0)),0) As D from MoveGaidDetails where AccID = @AccID  and DateGr <@DateFrom and MovementID in (Select MoveID from MoveGaid where  FinancialID=" & FinancialID & " and BranchID in (" & Brs & ") And Done='True')" & CostCenterID & ")"
            ElseIf F = "OPDebit" Then
                ' OP* sums StartDebit/StartCredit from AccountBalance for the chosen branches and
                ' financial period, with no date or cost-center filter.
                SqlCmd.CommandText = "(select isnull(Sum(isnull(StartDebit,0)),0) As D from AccountBalance where AccID = @AccID  and FinancialID=" & FinancialID & " and BranchID in (" & Brs & "))"
            ElseIf F = "OPCredit" Then
                SqlCmd.CommandText = "(select isnull(Sum(isnull(StartCredit,0)),0) As D from AccountBalance where AccID = @AccID  and FinancialID=" & FinancialID & " and BranchID in (" & Brs & "))"
            ElseIf F = "OPDC" Then
                SqlCmd.CommandText = "(select isnull(Sum(isnull(StartDebit,0)),0)-isnull(Sum(isnull(StartCredit,0)),0) As D from AccountBalance where AccID = @AccID  and FinancialID=" & FinancialID & " and BranchID in (" & Brs & "))"
            End If
            ' The account and both dates are passed as the controls' text; SQL Server converts the
            ' date strings when it compares them with DateGr.
            SqlCmd.Parameters.AddWithValue("@AccID", CmbAccountName.Text)
            SqlCmd.Parameters.AddWithValue("@DateFrom", DTFrom.Text)
            SqlCmd.Parameters.AddWithValue("@DateTo", DTTo.Text)
            Dim Dr As SqlDataReader
            Dr = SqlCmd.ExecuteReader
            If Dr.Read Then
                ' Val reads the leading number of the text, so a count of 3 or a sum of 1250.5
                ' comes back as a Double.
                GetBalance = Val(Dr(0).ToString)
            End If
            Dr.Close()
            Con.Close()
        Catch ex As Exception
            ' Only the connection is closed here; the function keeps whatever result it held when
            ' the failure happened.
            Con.Close()

        End Try
    End Function

    ''' <summary>
    ''' Appends the trailing summary rows after the movement rows. When ChShowCount is unchecked it
    ''' adds two extra rows, the line counts and the period totals. It always adds the final-total
    ''' row and the balance-caption row. So it adds two rows when ChShowCount is checked and four
    ''' when unchecked, and SumTN and SerialNo count back by exactly that many.
    ''' </summary>
    Private Sub ADDTotal()
        Try
            Dim BalTransCC As String = GetBalance("DCo")
            Dim BalTransCD As String = GetBalance("CCo")

            Dim TransDebit As String = GetBalance("TransDebit")
            Dim TransCredit As String = GetBalance("TransCredit")
            ' Period net is debit minus credit; for example, 500 debit and 200 credit give 300.
            Dim TransTotal As String = Val(GetBalance("TransDebit")) - Val(GetBalance("TransCredit"))

            Dim BalDebitOP As String = GetBalance("OPDebit")
            Dim BalCreditOP As String = GetBalance("OPCredit")
            Dim BalTotalOP As String = Val(GetBalance("OPDebit")) - Val(GetBalance("OPCredit"))

            Dim BalDebitPre As String = GetBalance("PreDebit")
            Dim BalCreditPre As String = GetBalance("PreCredit")
            Dim BalTotalPre As String = Val(GetBalance("PreDebit")) - Val(GetBalance("PreCredit"))

            If ChShowCount.Checked = False Then
                Dim rCON3 As DataRow = Tb.Tables("ViewStatmentsBalance").NewRow
                rCON3("MoveCode") = DBNull.Value
                ' Summary rows carry "=====" in DateGr, a null MoveCode and GaneralType 0, which
                ' the double-click handler matches to no form. Their caption goes in DateGrD.
                rCON3("DateGr") = "====="
                rCON3("GaneralType") = 0
                rCON3("DateGrD") = Clsmain.GetMsg("NoMovementsN")
                ' This row reuses the debit and credit columns to show the number of lines with a
                ' debit and a credit, not amounts.
                rCON3("DebitLocal") = Val(BalTransCC)
                rCON3("CreditLocal") = Val(BalTransCD)
                rCON3("Bal") = 0
                rCON3("BalN") = 0
                Tb.Tables("ViewStatmentsBalance").Rows.Add(rCON3)

                Dim rCON5 As DataRow = Tb.Tables("ViewStatmentsBalance").NewRow
                rCON5("MoveCode") = DBNull.Value
                rCON5("DateGr") = "====="
                rCON5("GaneralType") = 0
                rCON5("DateGrD") = Clsmain.GetMsg("TotalPeriodN")
                rCON5("DebitLocal") = Val(TransDebit)
                rCON5("CreditLocal") = Val(TransCredit)
                rCON5("Bal") = Val(TransTotal)
                rCON5("BalN") = 0
                Tb.Tables("ViewStatmentsBalance").Rows.Add(rCON5)
            End If
            Dim rCON As DataRow = Tb.Tables("ViewStatmentsBalance").NewRow
            rCON("MoveCode") = DBNull.Value
            rCON("DateGr") = "====="
            rCON("GaneralType") = 0
            rCON("DateGrD") = Clsmain.GetMsg("TotalFinalN")
            ' Final totals add opening, prior and period amounts. For example, opening debit 1000,
            ' prior debit 200 and period debit 500 give 1700.
            rCON("DebitLocal") = Val(BalDebitOP) + Val(BalDebitPre) + Val(TransDebit)
            rCON("CreditLocal") = Val(BalCreditOP) + Val(BalCreditPre) + Val(TransCredit)
            rCON("Bal") = Val(BalTotalOP) + Val(BalTotalPre) + Val(TransTotal)
            rCON("BalN") = 0
            Tb.Tables("ViewStatmentsBalance").Rows.Add(rCON)


            Dim rCON2 As DataRow = Tb.Tables("ViewStatmentsBalance").NewRow
            rCON2("MoveCode") = DBNull.Value
            rCON2("DateGr") = "====="
            rCON2("GaneralType") = 0
            rCON2("DebitLocal") = 0
            rCON2("CreditLocal") = 0
            ' Rounded to 2 decimals before the sign test, so a leftover such as 0.001 counts as
            ' zero and gets the BalanceN caption. A positive net such as 300 gets BalanceDebit and
            ' a negative one such as -50 gets BalanceCredit.
            rCON2("Bal") = Math.Round(Val(BalTotalOP) + Val(BalTotalPre) + Val(TransTotal), 2)
            If Val(rCON2("Bal")) = 0 Then
                rCON2("DateGrD") = Clsmain.GetMsg("BalanceN")
            ElseIf Val(rCON2("Bal")) > 0 Then
                rCON2("DateGrD") = Clsmain.GetMsg("BalanceDebit")
            ElseIf Val(rCON2("Bal")) < 0 Then
                rCON2("DateGrD") = Clsmain.GetMsg("BalanceCredit")
            End If
            rCON2("BalN") = 0
            Tb.Tables("ViewStatmentsBalance").Rows.Add(rCON2)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Colours the BalN cell pink when the running balance is positive and yellow when it is
    ''' negative. A zero balance leaves the style as it was.
    ''' </summary>
    Private Sub DGVINVOICE_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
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
    ''' Reads the permission flags from PermissionString, which the Shown event loads just before
    ''' calling this.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        Dim P As New ClsPermissions
        ''Branch
        CmbBranch.Enabled = P.HasPermission(PermissionString, 473)
        '' Show 
        BtnShow.Enabled = P.HasPermission(PermissionString, 258)
        '' Print
        BtnPrint.Enabled = P.HasPermission(PermissionString, 259)

    End Sub

    ''' <summary>
    ''' Drives a full refresh. It checks the account, clears the rows, adds the opening row and
    ''' loads the movement rows in the chosen order. It then adds the summary rows, computes running
    ''' balances, binds the grid, numbers the rows, selects the last row and loads the stored note.
    ''' The wait form is shown and DoEvents lets it paint before the blocking queries start.
    ''' </summary>
    Private Sub FillGridSearch()
        Dim FrmWait As New FrmPleaseWait
        Dim Con As New SqlConnection
        FrmWait.Show()
        Application.DoEvents()
        Try
            Dim StrType As String = ""
            Dim strSearch As String = ""

            ' The language picks which type-name column the query aliases as TypeNameGaid.
            If currentLanguage = "ar-Sa" Then
                StrType = " TypeNameGaid"
            ElseIf currentLanguage = "en-Us" Then
                StrType = " TypeNameGaidEng"
            End If
            ' When GetBalanceAcc returns True, the search stops with the NotActiveAccount message
            ' before any rows are cleared, so the grid keeps its previous result. This path closes
            ' the wait form itself because it leaves early.
            If Clsmain.GetBalanceAcc(CmbAccountName.Text, PermissionStringAcc) = True Then
                Clsmain.DBOperation()
                FrmWait.Close()
                MessageBox.Show(Clsmain.GetMsg("NotActiveAccount"), Clsmain.GetMsg("HeaderRepN"))
                Exit Sub
            End If
            ' Clear drops rows but keeps the columns created by FillGridAdju. ADDTotalPer runs
            ' right after it so the opening row is row 0, where SumTN starts its running total.
            Tb.Clear()
            ADDTotalPer()


            ' Uses the same cost-center expansion as GetBalance, so the listed movements and the
            ' totals cover the same lines.
            If CmbCostCenter.SelectedValue = "0" Then
            Else
                Dim Grt As String = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
                strSearch = strSearch & " And CostCenterID  in (" & Grt & ") "
            End If
            ' Index 0 orders by branch and then by DocNo cast to BIGINT, so document 10 sorts
            ' after 9 rather than after 1. Index 2 orders by movement type. Any other index adds
            ' no ORDER BY.
            If CmbOrder.SelectedIndex = 0 Then
                strSearch = strSearch & " Order by BranchCode,Cast(DocNo as BIGINT),MoveCode"
            ElseIf CmbOrder.SelectedIndex = 1 Then
                strSearch = strSearch & " Order by DateGrD,MoveCode"
            ElseIf CmbOrder.SelectedIndex = 2 Then
                strSearch = strSearch & " Order by GaneralType,MoveCode"
            End If
            Con.ConnectionString = SqlConstring
            Dim SqlCmd As New SqlCommand
            SqlCmd.Connection = Con
            Con.Open()
            Dim Brs As String = AddBranchParameters(SqlCmd)
            ' The cost-center filter and ORDER BY in strSearch come last, so the ORDER BY ends the
            ' statement. Unlike GetBalance, the date range here is applied to DateGrD.
            SqlCmd.CommandText = "Select EntNo as MoveCode,DateGr,DocNo,DateGrD,GaneralType,DebitLocal,CreditLocal," & StrType & " as TypeNameGaid, DebitLocal-CreditLocal as Bal ,dbo.GetSplit(Details,'0') as AccTo,Details,BranchID As BraID,AccID,AccName,AccNameEng,BranchName,EntDocNo   from ViewMovementsEntry where  DateGrD >= @DateFrom and DateGrD <=  @DateTo And Done='True' and BranchID in (" & Brs & ") and AccID =@AccID and FinancialID=" & FinancialID & strSearch & "  "
            SqlCmd.Parameters.AddWithValue("@AccID", CmbAccountName.Text)
            SqlCmd.Parameters.AddWithValue("@DateFrom", DTFrom.Text)
            SqlCmd.Parameters.AddWithValue("@DateTo", DTTo.Text)
            Dim Dr2 As SqlDataReader
            Dr2 = SqlCmd.ExecuteReader
            While Dr2.Read
                Dim JDr As DataRow = Tb.Tables("ViewStatmentsBalance").NewRow
                JDr("MoveCode") = Dr2("MoveCode").ToString
                JDr("DateGr") = Dr2("DateGr").ToString
                ' Types 0 and 16 show DocNo and the other types show EntDocNo. The double-click
                ' handler later reads this DocNo column for most types, but reads MoveCode for
                ' type 16 and for types of 100 and above.
                If Val(Dr2("GaneralType").ToString) = 0 Or Val(Dr2("GaneralType").ToString) = 16 Then
                    JDr("DocNo") = Dr2("DocNo").ToString
                Else
                    JDr("DocNo") = Dr2("EntDocNo").ToString
                End If
                JDr("DateGrD") = Dr2("DateGrD").ToString
                JDr("GaneralType") = Dr2("GaneralType").ToString
                JDr("DebitLocal") = Val(Dr2("DebitLocal").ToString)
                JDr("CreditLocal") = Val(Dr2("CreditLocal").ToString)
                JDr("TypeNameGaid") = Dr2("TypeNameGaid").ToString
                JDr("Bal") = Val(Dr2("Bal").ToString)
                ' Left at 0 here; SumTN fills the running balance after all rows, including the
                ' totals, are in place.
                JDr("BalN") = 0
                JDr("AccTo") = Dr2("AccTo").ToString
                JDr("Details") = Dr2("Details").ToString
                JDr("BraID") = Dr2("BraID").ToString
                JDr("AccID") = Dr2("AccID").ToString
                If currentLanguage = "ar-Sa" Then
                    JDr("AccName") = Dr2("AccName").ToString
                ElseIf currentLanguage = "en-Us" Then
                    JDr("AccName") = Dr2("AccNameEng").ToString
                End If
                JDr("BranchName") = Dr2("BranchName").ToString
                Tb.Tables("ViewStatmentsBalance").Rows.Add(JDr)

            End While
            ' ADDTotal must run after the loop so its rows land at the end of the table, where
            ' SumTN and SerialNo look for them.
            SqlCmd.Dispose()
            Dr2.Close()
            Con.Close()
            ADDTotal()
            SumTN()
            DGVINVOICE.DataSource = Tb.Tables("ViewStatmentsBalance")
            ' Runs after binding because it writes into grid rows, not into the table.
            SerialNo()
            ' Recorded only after the rows and totals are built, so BTNPRINTED re-runs the search
            ' whenever the last attempt did not finish.
            AccNoPrint = CmbAccountName.Text
            MoveRow()
            ' The note is looked up by account and by the raw branch text, the same pair
            ' SaveNotesAcc writes with when a single branch is chosen.
            TxtNote.Text = Clsmain.GetEnter6("AccountBalance", "NoteAccStat", "AccID", CmbAccountName.Text, "BranchID", CmbBranch.Text)
        Catch ex As Exception
            ' After a failure the grid keeps whatever DataSource it had. The lines below still
            ' close the wait form on every path that reaches them.
            Con.Close()
        End Try
        Clsmain.DBOperation()
        FrmWait.Close()
    End Sub
    ''' <summary>
    ''' Adds the opening row: the opening balance plus all movements dated before the start date.
    ''' For example, opening 1000 debit and 300 credit plus prior 200 debit and 100 credit give
    ''' DebitLocal 1200, CreditLocal 400 and Bal 800.
    ''' </summary>
    Private Sub ADDTotalPer()
        Try
            Dim BalDebitOP As String = GetBalance("OPDebit")
            Dim BalCreditOP As String = GetBalance("OPCredit")
            Dim BalTotalOP As String = Val(GetBalance("OPDebit")) - Val(GetBalance("OPCredit"))

            Dim BalDebitPre As String = GetBalance("PreDebit")
            Dim BalCreditPre As String = GetBalance("PreCredit")
            Dim BalTotalPre As String = Val(GetBalance("PreDebit")) - Val(GetBalance("PreCredit"))

            Dim rCON As DataRow = Tb.Tables("ViewStatmentsBalance").NewRow
            rCON("MoveCode") = DBNull.Value
            rCON("DateGr") = "====="
            rCON("GaneralType") = 0
            rCON("DateGrD") = ""
            rCON("DebitLocal") = Val(BalDebitOP) + Val(BalDebitPre)
            rCON("CreditLocal") = Val(BalCreditOP) + Val(BalCreditPre)
            rCON("TypeNameGaid") = Clsmain.GetMsg("PorBal")
            rCON("BalN") = 0
            rCON("Bal") = Val(BalTotalOP) + Val(BalTotalPre)
            Tb.Tables("ViewStatmentsBalance").Rows.Add(rCON)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Moves the current cell to the last grid row, so the final balance is in view after a search.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE("MoveCode", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Writes each row's index into the Sr cell and stops at the first summary row. That row sits
    ''' at Count-2 when ChShowCount is checked and at Count-4 when unchecked. For example, with 8
    ''' rows unchecked (opening, 3 movements, 4 summaries), rows 0 to 3 get 0 to 3, so the opening
    ''' row is numbered 0.
    ''' </summary>
    Sub SerialNo()
        For Each r As DataGridViewRow In DGVINVOICE.Rows
            If ChShowCount.Checked Then
                If (DGVINVOICE.Rows.Count - 2) = r.Index Then
                    Exit For
                Else
                    r.Cells("Sr").Value = r.Index
                End If
            Else
                If (DGVINVOICE.Rows.Count - 4) = r.Index Then
                    Exit For
                Else
                    r.Cells("Sr").Value = r.Index
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Computes a running debit-minus-credit over the opening and movement rows and stores each
    ''' rounded step in BalN. At the last movement row it copies the total into the last row of the
    ''' table: two rows on when ChShowCount is checked, four when unchecked. For example, an opening
    ''' row 1200/400 followed by debit 100 and credit 50 gives BalN values 800, 900 and 850, and 850
    ''' on the last row.
    ''' </summary>
    Function SumTN()
        If ChShowCount.Checked Then
            SumTN = 0
            For I As Integer = 0 To Tb.Tables("ViewStatmentsBalance").Rows.Count - 3
                SumTN = Val(Tb.Tables("ViewStatmentsBalance").Rows(I)("DebitLocal")) - Val(Tb.Tables("ViewStatmentsBalance").Rows(I)("CreditLocal")) + Val(SumTN)
                Tb.Tables("ViewStatmentsBalance").Rows(I)("BalN") = Math.Round(Val(SumTN), 2)
                If I = Tb.Tables("ViewStatmentsBalance").Rows.Count - 3 Then
                    Tb.Tables("ViewStatmentsBalance").Rows(I + 2)("BalN") = Math.Round(Val(SumTN), 2)
                End If
            Next
        Else
            SumTN = 0
            ' With no movements the loop still runs once, for the opening row, and copies its
            ' balance to the last row.
            For I As Integer = 0 To Tb.Tables("ViewStatmentsBalance").Rows.Count - 5
                SumTN = Val(Tb.Tables("ViewStatmentsBalance").Rows(I)("DebitLocal")) - Val(Tb.Tables("ViewStatmentsBalance").Rows(I)("CreditLocal")) + Val(SumTN)
                Tb.Tables("ViewStatmentsBalance").Rows(I)("BalN") = Math.Round(Val(SumTN), 2)
                If I = Tb.Tables("ViewStatmentsBalance").Rows.Count - 5 Then
                    Tb.Tables("ViewStatmentsBalance").Rows(I + 4)("BalN") = Math.Round(Val(SumTN), 2)
                End If
            Next
        End If
    End Function

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' F7 searches and F4 prints, each only when its button is enabled, and Escape closes the form.
    ''' The function never assigns a result, so it returns False and the base ProcessCmdKey is not
    ''' called.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean

        If keyData = Keys.F7 Then

            If BtnShow.Enabled Then
                FillGridSearch()
            Else

            End If


        End If

        If keyData = Keys.F4 Then
            If Me.BtnPrint.Enabled Then
                BTNPRINTED()
            Else

            End If


        End If

        If keyData = (Keys.Escape) Then
            Me.Close()
        End If

    End Function

    ''' <summary>
    ''' Opens the source document of the double-clicked row, but only for rows whose BraID equals
    ''' the current BranchID. It dispatches on GaneralType. The cell text is compared with numbers,
    ''' so it is converted numerically, and type 16 is tested before the "&gt;= 100" case. Summary
    ''' rows have type 0, which no branch handles, so they open nothing.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            If Not DGVINVOICE.CurrentRow.Cells("BraID").Value.ToString = BranchID Then
                Exit Sub
            End If

            If DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 14 Then

                ' For type 14, the plain FrmPaymentVouchers opens when GetCount9 returns 1 for
                ' this voucher with FrmValueVoucher 0 in the current branch and financial period.
                ' Any other count opens the composite form.
                If Clsmain.GetCount9("ViewAllVouchers_VouchersDetails", "VoucherCode", Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString), "FrmValueVoucher", "0", "BranchID", BranchID, "FinancialID", FinancialID) = 1 Then
                    Dim FrmVou As New FrmPaymentVouchers
                    ' A stored width of "0" keeps the form's own width.
                    If Not Clsmain.GetSizeWForm("Vou") = "0" Then
                        FrmVou.Width = CInt(Clsmain.GetSizeWForm("Vou"))
                    End If
                    FrmVou.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString))
                    FrmVou.MdiParent = MdiParent
                    FrmVou.Show()
                Else
                    Dim FrmVou2 As New FrmPaymentVouchersComposite
                    If Not Clsmain.GetSizeWForm("Vou") = "0" Then
                        FrmVou2.Width = CInt(Clsmain.GetSizeWForm("Vou"))
                    End If
                    FrmVou2.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString))
                    FrmVou2.MdiParent = MdiParent
                    FrmVou2.Show()

                End If
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 15 Then
                ' Same test for type 15 with FrmValueVoucher 1, choosing between the receipt
                ' forms.
                If Clsmain.GetCount9("ViewAllVouchers_VouchersDetails", "VoucherCode", Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString), "FrmValueVoucher", "1", "BranchID", BranchID, "FinancialID", FinancialID) = 1 Then
                    Dim FrmVou As New FrmReceiptVouchers
                    If Not Clsmain.GetSizeWForm("Vou") = "0" Then
                        FrmVou.Width = CInt(Clsmain.GetSizeWForm("Vou"))
                    End If
                    FrmVou.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString))
                    FrmVou.MdiParent = MdiParent
                    FrmVou.Show()
                Else
                    Dim FrmVou2 As New FrmReceiptVouchersComposite
                    If Not Clsmain.GetSizeWForm("Vou") = "0" Then
                        FrmVou2.Width = CInt(Clsmain.GetSizeWForm("Vou"))
                    End If
                    FrmVou2.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString))
                    FrmVou2.MdiParent = MdiParent
                    FrmVou2.Show()

                End If
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 16 Then
                ' Type 16 and types of 100 and above open the movement entry by MoveCode instead
                ' of DocNo.
                Dim FrmVou As New FrmMovementsEntry

                FrmVou.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("MoveCode").Value.ToString))
                FrmVou.MdiParent = MdiParent
                FrmVou.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString >= 100 Then
                Dim FrmVou As New FrmMovementsEntry

                FrmVou.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("MoveCode").Value.ToString))
                FrmVou.MdiParent = MdiParent
                FrmVou.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 9 Then
                Dim FrmInv As New PointOfSales.FrmSalesInvoices
                If Not Clsmain.GetSizeWForm("Sales") = "0" Then FrmInv.Width = CInt(Clsmain.GetSizeWForm("Sales"))
                FrmInv.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString))
                FrmInv.MdiParent = MdiParent
                FrmInv.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 10 Then
                Dim FrmRI As New PointOfSales.FrmReturnSalesInvoices
                If Not Clsmain.GetSizeWForm("Sales") = "0" Then FrmRI.Width = CInt(Clsmain.GetSizeWForm("Sales"))
                FrmRI.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString))
                FrmRI.MdiParent = MdiParent
                FrmRI.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 12 Then
                Dim FrmInv As New Purchases.FrmPurchaseInvoices
                If Not Clsmain.GetSizeWForm("Purch") = "0" Then FrmInv.Width = CInt(Clsmain.GetSizeWForm("Purch"))
                FrmInv.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString))
                FrmInv.MdiParent = MdiParent
                FrmInv.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 13 Then
                Dim FrmInv As New Purchases.FrmReturnPurchasesInvoices
                If Not Clsmain.GetSizeWForm("RPurch") = "0" Then FrmInv.Width = CInt(Clsmain.GetSizeWForm("RPurch"))
                FrmInv.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString))
                FrmInv.MdiParent = MdiParent
                FrmInv.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 17 Then
                Dim FrmVou As New FrmDiscountVouchers
                If Not Clsmain.GetSizeWForm("Vou") = "0" Then FrmVou.Width = CInt(Clsmain.GetSizeWForm("Vou"))
                FrmVou.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString))
                FrmVou.MdiParent = MdiParent
                FrmVou.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 18 Then
                Dim FrmInv As New Purchases.FrmExpPurchases_Sales
                FrmInv.InExp = Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString)
                FrmInv.MdiParent = MdiParent
                FrmInv.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 19 Then
                Dim FrmInv As New PointOfSales.FrmExpeesSales
                FrmInv.InExp = Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString)
                FrmInv.MdiParent = MdiParent
                FrmInv.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 5 Then
                Dim FrmInv As New Inventory_Stocks.FrmTransferBranches
                If Not Clsmain.GetSizeWForm("TrRe") = "0" Then FrmInv.Width = CInt(Clsmain.GetSizeWForm("TrRe"))
                FrmInv.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString))
                FrmInv.MdiParent = MdiParent
                FrmInv.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 6 Then
                Dim FrmInv As New Inventory_Stocks.FrmReceivesBranches
                If Not Clsmain.GetSizeWForm("TrRe") = "0" Then FrmInv.Width = CInt(Clsmain.GetSizeWForm("TrRe"))
                FrmInv.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString))
                FrmInv.MdiParent = MdiParent
                FrmInv.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 1 Then
                Dim FrmVou As New Inventory_Stocks.FrmEditAdjustment
                If Not Clsmain.GetSizeWForm("SoEd") = "0" Then FrmVou.Width = CInt(Clsmain.GetSizeWForm("SoEd"))
                FrmVou.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString))
                FrmVou.MdiParent = MdiParent
                FrmVou.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 2 Then
                ' Type 2 opens the same adjustment form as type 1 but passes 1 as the first
                ' argument.
                Dim FrmVou As New Inventory_Stocks.FrmEditAdjustment
                If Not Clsmain.GetSizeWForm("SoEd") = "0" Then FrmVou.Width = CInt(Clsmain.GetSizeWForm("SoEd"))
                FrmVou.GetTypeAddj(1, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString))
                FrmVou.MdiParent = MdiParent
                FrmVou.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 7 Then
                Dim Frm As New Inventory_Stocks.FrmInventoryStocks
                If Not Clsmain.GetSizeWForm("Dif") = "0" Then Frm.Width = CInt(Clsmain.GetSizeWForm("Dif"))
                Frm.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString))
                Frm.MdiParent = MdiParent
                Frm.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 3 Then
                Dim FrmInv As New Inventory_Stocks.FrmSalemanOutStocks
                If Not Clsmain.GetSizeWForm("TrRe") = "0" Then FrmInv.Width = CInt(Clsmain.GetSizeWForm("TrRe"))
                FrmInv.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString))
                FrmInv.MdiParent = MdiParent
                FrmInv.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 4 Then
                Dim FrmInv As New Inventory_Stocks.FrmSalemanIncomingStocks
                If Not Clsmain.GetSizeWForm("TrRe") = "0" Then FrmInv.Width = CInt(Clsmain.GetSizeWForm("TrRe"))
                FrmInv.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString))
                FrmInv.MdiParent = MdiParent
                FrmInv.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 21 Then
                ''Case MoveGaten Asset
                Dim FrmAss As New FrmFxiedAsset
                If Not Clsmain.GetSizeWForm("Ass") = "0" Then FrmAss.Width = CInt(Clsmain.GetSizeWForm("Ass"))
                ' Types 21 and 22 both open the fixed-asset form. 21 looks up the AssetID by
                ' AssetNo in FxiedAssetsDetails, and 22 looks it up by AssetCode in FxiedAssets.
                FrmAss.GetTypeAddjR(Clsmain.GetEnter6("FxiedAssetsDetails", "AssetID", "AssetNo", Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString), "BranchID", BranchID))
                FrmAss.MdiParent = MdiParent
                FrmAss.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 22 Then
                ''Case MoveGaten Asset
                Dim FrmAss As New FrmFxiedAsset
                If Not Clsmain.GetSizeWForm("Ass") = "0" Then FrmAss.Width = CInt(Clsmain.GetSizeWForm("Ass"))
                FrmAss.GetTypeAddjR(Clsmain.GetEnter6("FxiedAssets", "AssetID", "AssetCode", Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString), "BranchID", BranchID))
                FrmAss.MdiParent = MdiParent
                FrmAss.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 30 Then
                ''Case Book
                Dim FrmInv As New PointOfSales.FrmInvoiceJobOrder
                If Not Clsmain.GetSizeWForm("Book") = "0" Then FrmInv.Width = CInt(Clsmain.GetSizeWForm("Book"))
                FrmInv.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString))
                FrmInv.MdiParent = MdiParent
                FrmInv.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 31 Then
                ''Case Book
                Dim FrmInv As New PointOfSales.FrmReturnInvoiceJobOrder
                If Not Clsmain.GetSizeWForm("RBook") = "0" Then FrmInv.Width = CInt(Clsmain.GetSizeWForm("RBook"))
                FrmInv.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString))
                FrmInv.MdiParent = MdiParent
                FrmInv.Show()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Handling this event stops the grid from showing its default error dialog when a cell value
    ''' cannot be displayed.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try

        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub

    Private Sub BtnShow_Click(sender As Object, e As EventArgs) Handles BtnShow.Click

        FillGridSearch()
    End Sub

    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        BTNPRINTED()

    End Sub
    ''' <summary>
    ''' Writes TxtNote into AccountBalance.NoteAccStat only when CmbBranch names a single branch and
    ''' the note is not blank. A blank note is never written, so a stored note stays as it was.
    ''' </summary>
    Sub SaveNotesAcc()
        Dim Con As New SqlConnection
        Try
            Dim CountBranch() As String
            CountBranch = CmbBranch.Text.Split(",")
            If CountBranch.Length > 1 Then
                Exit Sub
            End If
            If TxtNote.Text.Trim = "" Then
                Exit Sub
            End If

            Con.ConnectionString = SqlConstring
            Con.Open()
            Dim SqlCmd As New SqlCommand
            SqlCmd.Connection = Con
            SqlCmd.CommandType = CommandType.Text
            SqlCmd.Parameters.Clear()
            ' Rows are matched by branch and account only, so each matching AccountBalance row for
            ' that pair gets the note.
            SqlCmd.CommandText = "Update AccountBalance set NoteAccStat=@Note Where BranchID=@BranchID and AccID=@AccID"
            SqlCmd.Parameters.AddWithValue("@Note", TxtNote.Text)
            SqlCmd.Parameters.AddWithValue("@BranchID", CountBranch(0).Trim)
            SqlCmd.Parameters.AddWithValue("@AccID", CmbAccountName.Text)
            SqlCmd.ExecuteNonQuery()
            SqlCmd.Dispose()
            Con.Close()
        Catch ex As Exception
            Con.Close()

        End Try


    End Sub
    ''' <summary>
    ''' Saves the note first if the account is still the one last displayed. Otherwise it re-runs the
    ''' search. This keeps the printed rows in line with the account being printed. The report file
    ''' is chosen by language and by whether branch names are shown.
    ''' </summary>
    Function BTNPRINTED()
        Try
            If AccNoPrint = CmbAccountName.Text Then
                SaveNotesAcc()
            Else
                FillGridSearch()
            End If
            Dim SName As String = ""
            Dim SName2 As String = ""
            Dim SName3 As String = ""
            If currentLanguage = "ar-Sa" Then
                If ShowBranchPrint.Checked Then
                    SName = Application.StartupPath & "\StatmentBalanceAll.rpt"
                Else
                    SName = Application.StartupPath & "\StatmentBalance.rpt"
                End If

                SName2 = " تقرير كشف حساب  من تاريخ : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
                SName3 = Clsmain.GetEnter4("TreeAccount", "AccName", "AccID", CmbAccountName.Text)
            ElseIf currentLanguage = "en-Us" Then
                If ShowBranchPrint.Checked Then
                    SName = Application.StartupPath & "\StatmentBalanceAllEng.rpt"
                Else
                    SName = Application.StartupPath & "\StatmentBalanceEng.rpt"
                End If

                SName2 = " Account Statement  From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""
                SName3 = Clsmain.GetEnter4("TreeAccount", "AccNameEng", "AccID", CmbAccountName.Text)
            End If
            Dim RP As New ClsReport
            ' The report receives the same table the grid shows, including the opening and summary
            ' rows.
            RP.SetvaluesForReport("", Tb, SName, "ViewStatmentsBalance")
            Dim RFR As New FrmMainReport
            Dim VarBranch As String = ""
            Dim CountBranch() As String
            CountBranch = CmbBranch.Text.Split(",")
            ' One branch prints its name looked up in BranchsAndWarehouse with BWType 0; several
            ' branches print the MultiBranch message. Empty text still splits into one element, so
            ' the lookup runs with "".
            If CountBranch.Length = 1 Then

                If currentLanguage = "ar-Sa" Then
                    VarBranch = Clsmain.GetEnter6("BranchsAndWarehouse", "BWBrWaName", "BWCode", CountBranch(0), "BWType", "0")
                ElseIf currentLanguage = "en-Us" Then
                    VarBranch = Clsmain.GetEnter6("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", CountBranch(0), "BWType", "0")
                End If
            ElseIf CountBranch.Length > 1 Then
                VarBranch = Clsmain.GetMsg("MultiBranch")
            End If
            ' The header lines are the title with the dates, the account name with its ID, the
            ' branch label with the cost-center text, and the note.
            RFR.GetValue5(9, SName2, SName3 & " | " & CmbAccountName.Text, VarBranch & " - " & CmbCostCenter.Text, TxtNote.Text)
            RFR.Show()
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Creates the ViewStatmentsBalance table by filling it from ViewMovementsEntry limited to
    ''' BranchID=0. The 0.00 alias adds a numeric BalN column that the view does not supply. The
    ''' next FillGridSearch clears any rows this brings in.
    ''' </summary>
    Private Sub FillGridAdju()
        Try

            Ad = New SqlClient.SqlDataAdapter("Select EntNo as MoveCode,DateGr,DocNo,DateGrD,GaneralType,DebitLocal,CreditLocal,TypeNameGaid, DebitLocal-CreditLocal as Bal ,dbo.GetSplit(Details,'0') as AccTo,Details,BranchID As BraID,0.00 as BalN,AccID,AccName,BranchName   from ViewMovementsEntry where BranchID=0", SqlConstring)
            cmd = New SqlClient.SqlCommandBuilder(Ad)
            ' Clearing first keeps a repeated call from stacking rows on top of earlier ones.
            Tb.Clear()
            Ad.Fill(Tb, "ViewStatmentsBalance")

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Loads the user's permission strings for this branch and applies them before building the
    ''' table. It then runs a search at once when Show is allowed, so an account preselected in Load
    ''' is displayed immediately.
    ''' </summary>
    Private Sub FrmReportOfStatmentAccount_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Try
            PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
            PermissionStringAcc = Clsmain.GetEnter6("UserDataPermission", "PermssisonStringAcc", "UserID", UserLoginID, "BranchID", BranchID)
            SetThisFormPermissions()
            FillGridAdju()
            If BtnShow.Enabled Then FillGridSearch()
            CmbAccountName.Focus()
            g.GetValType("")

        Catch ex As Exception

        End Try
    End Sub

    Private Sub CmbBranchName_SelectionChangeCommitted(sender As Object, e As EventArgs)
        FillCostCenter()
    End Sub


    Private Sub CmbCostCenter_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCostCenter.KeyUp
        ' Errors in this handler skip to the next statement instead of stopping.
        On Error Resume Next

        Select Case e.KeyCode
            ' Releasing Ctrl opens the search dialog. A result other than "0" is converted to an
            ' integer and selected as the cost center.
            Case Keys.ControlKey
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "1"

                Frm.ShowDialog()
                If Not Frm.NOR = "0" Then CmbCostCenter.SelectedValue = CInt(Val(Frm.NOR))
                CmbCostCenter.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Only the grid column changes here; BTNPRINTED reads the same checkbox to pick the report
    ''' file that includes branch names.
    ''' </summary>
    Private Sub ShowBranchPrint_CheckedChanged(sender As Object, e As EventArgs) Handles ShowBranchPrint.CheckedChanged
        If ShowBranchPrint.Checked Then
            DGVINVOICE.Columns("BranchName").Visible = True
        Else
            DGVINVOICE.Columns("BranchName").Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The cost-center list depends on the branch text, so it is rebuilt on leaving the box, and
    ''' the selection resets to 0 unless CostCenterPosID locks it.
    ''' </summary>
    Private Sub CmbBranch_Leave(sender As Object, e As EventArgs) Handles CmbBranch.Leave
        FillCostCenter()
    End Sub

    Private Sub DGVINVOICE_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub
End Class
