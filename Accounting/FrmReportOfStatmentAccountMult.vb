Imports System.Data.SqlClient
Imports Classes
''' <summary>
''' Builds a statement for one or more accounts in the "ViewStatmentsBalance" table of Tb. The first
''' row holds the opening and earlier-period figures, then come the movement rows, then four trailer
''' rows. The table is shown in DGVINVOICE and handed to a report on print. Several methods find
''' rows by their position, so that row layout must be kept.
''' </summary>
Public Class FrmReportOfStatmentAccountMult
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Holds the single "ViewStatmentsBalance" table. FillGridAdju creates it, FillGridSearch,
    ''' ADDTotalPer and ADDTotal fill it, and SumTN, the grid and the printed report all read it.
    ''' </summary>
    Dim Tb As New DataSet
    ''' <summary>
    ''' Adapter used only by FillGridAdju to create the table's columns.
    ''' </summary>
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    Dim g As New UserControl3
    ''' <summary>
    ''' Defaults are applied before the Shown handler runs the first search. Order index 1 sorts by
    ''' DateGrD, and type index 0 gives the flat layout rather than the one grouped by account.
    ''' </summary>
    Private Sub FrmReportOfStatmentAccountMult_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        DTFrom.Text = Clsmain.GetSetting("D")
        FillCostCenter()
        CmbOrder.SelectedIndex = 1
        CmbTypeAcc.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Reloads the cost-center list for the branch codes in CmbBranch.Text, which is placed inside
    ''' the IN list as typed. It runs on load and whenever the branch box loses focus, so the list
    ''' follows the branch selection.
    ''' </summary>
    Public Sub FillCostCenter()
        Dim dsc As New DataSet
        Dim Str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID in (" & CmbBranch.Text & ")"
        Clsmain.filldataset(CmbCostCenter, dsc, Str, "2")
        ' A value of 0 means "no cost-center filter". GetBalance and FillGridSearch both test for
        ' "0" before adding a CostCenterID condition.
        CmbCostCenter.SelectedValue = 0
        ' When CostCenterPosID is set, the box is fixed to that cost center and disabled, so every
        ' query is limited to it.
        If CostCenterPosID <> "0" Then
            CmbCostCenter.Enabled = False
            CmbCostCenter.SelectedValue = CostCenterPosID
        End If
    End Sub
    ''' <summary>
    ''' Returns one number chosen by key F, read from the first column of a one-row query. DCo and
    ''' CCo count debit or credit lines in the period. Trans* sums lines dated From through To. Pre*
    ''' sums lines dated before From. OP* sums opening amounts from AccountBalance. The *DC keys
    ''' return debit minus credit. Each call opens and closes its own connection.
    ''' </summary>
    Function GetBalance(ByVal F As String)
        Dim consql As New SqlConnection
        Try
            Dim Str = ""
            ' Stays "0" when the reader returns no row. The return type is Object, so callers wrap
            ' the result in Val.
            GetBalance = "0"
            consql.ConnectionString = SqlConstring()
            Dim CMDsql As New SqlCommand
            CMDsql.Connection = consql
            consql.Open()
            Dim ReadStsql As SqlDataReader
            Dim outPut As String
            ' When a cost center is chosen, its subtree from LoadTreeCostCenter goes into an IN
            ' list.
            If CmbCostCenter.SelectedValue = "0" Then
            Else
                outPut = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
                ' Str is spliced in after the MoveGaid subquery closes. It therefore filters
                ' CostCenterID on the MoveGaidDetails lines, not on the movement header.
                Str = " And CostCenterID  in (" & outPut & ") "
            End If

            ' Distinct prefixes ("a" for accounts, "b" for branches) keep the parameter names on
            ' this one command from colliding.
            Dim AccIn As String = ParamList(CMDsql, "a", CmbAccountName.Text)
            Dim BrIn As String = ParamList(CMDsql, "b", CmbBranch.Text)
            CMDsql.Parameters.AddWithValue("@From", DTFrom.Text)
            CMDsql.Parameters.AddWithValue("@To", DTTo.Text)
            ' The counting keys need DebitLocal or CreditLocal to be non-zero. A line with both
            ' sides non-zero is counted once in each.
            If F = "DCo" Then
                CMDsql.CommandText = "(Select COUNT(*) As D from MoveGaidDetails where AccID  in (" & AccIn & ") and DateGr >= @From and DateGr <= @To and  DebitLocal<>0  and MovementID in (Select MoveID from MoveGaid where  FinancialID=" & FinancialID & " and BranchID in (" & BrIn & ") And Done='True')" & Str & ")"
            ElseIf F = "CCo" Then
                CMDsql.CommandText = "(Select COUNT(*) As D from MoveGaidDetails where AccID  in (" & AccIn & ") and DateGr >= @From and DateGr <= @To and  CreditLocal<>0 and MovementID in (Select MoveID from MoveGaid where  FinancialID=" & FinancialID & " and BranchID in (" & BrIn & ") And Done='True')" & Str & ")"
            ElseIf F = "TransDebit" Then
                ' Both date bounds are inclusive and test DateGr. Only movements marked
                ' Done='True' in the current FinancialID and the selected branches are included.
                CMDsql.CommandText = "(Select isnull(Sum(isnull(DebitLocal,0)),0) As D from MoveGaidDetails where AccID  in (" & AccIn & ") and DateGr >= @From and DateGr <= @To and MovementID in (Select MoveID from MoveGaid where  FinancialID=" & FinancialID & " and BranchID in (" & BrIn & ") And Done='True')" & Str & ")"
            ElseIf F = "TransCredit" Then
                CMDsql.CommandText = "(Select isnull(Sum(isnull(CreditLocal,0)),0) As D from MoveGaidDetails where AccID  in (" & AccIn & ") and DateGr >= @From and DateGr <= @To and MovementID in (Select MoveID from MoveGaid where  FinancialID=" & FinancialID & " and BranchID in (" & BrIn & ") And Done='True')" & Str & ")"
            ElseIf F = "TransDC" Then
                CMDsql.CommandText = "(Select isnull(Sum(isnull(DebitLocal,0)),0)-isnull(Sum(isnull(CreditLocal,0)),0) As D from MoveGaidDetails where AccID  in (" & AccIn & ") and DateGr >= @From and DateGr <= @To and MovementID in (Select MoveID from MoveGaid where  FinancialID=" & FinancialID & " and BranchID in (" & BrIn & ") And Done='True')" & Str & ")"
            ElseIf F = "PreDebit" Then
                ' The "Pre" keys use DateGr strictly before From, so From itself falls into the
                ' period sums and is never counted twice.
                CMDsql.CommandText = "(Select isnull(Sum(isnull(DebitLocal,0)),0) As D  from MoveGaidDetails where AccID  in (" & AccIn & ")  and DateGr < @From and MovementID in (Select MoveID from MoveGaid where  FinancialID=" & FinancialID & " and BranchID in (" & BrIn & ") And Done='True')" & Str & ")"
            ElseIf F = "PreCredit" Then
                CMDsql.CommandText = "(Select isnull(Sum(isnull(CreditLocal,0)),0) As D  from MoveGaidDetails where AccID  in (" & AccIn & ")  and DateGr < @From and MovementID in (Select MoveID from MoveGaid where  FinancialID=" & FinancialID & " and BranchID in (" & BrIn & ") And Done='True')" & Str & ")"
            ElseIf F = "PreDC" Then
                CMDsql.CommandText = "(Select isnull(Sum(isnull(DebitLocal,0)),0)-isnull(Sum(isnull(CreditLocal,0)),0) As D from MoveGaidDetails where AccID  in (" & AccIn & ")  and DateGr < @From and MovementID in (Select MoveID from MoveGaid where  FinancialID=" & FinancialID & " and BranchID in (" & BrIn & ") And Done='True')" & Str & ")"
            ElseIf F = "OPDebit" Then
                ' The opening keys read AccountBalance with no date or cost-center condition. Str
                ' is built but not used for them.
                CMDsql.CommandText = "(select isnull(Sum(isnull(StartDebit,0)),0) As D from AccountBalance where AccID  in (" & AccIn & ")  and FinancialID=" & FinancialID & " and BranchID in (" & BrIn & "))"
            ElseIf F = "OPCredit" Then
                CMDsql.CommandText = "(select isnull(Sum(isnull(StartCredit,0)),0) As D from AccountBalance where AccID  in (" & AccIn & ")  and FinancialID=" & FinancialID & " and BranchID in (" & BrIn & "))"
            ElseIf F = "OPDC" Then
                CMDsql.CommandText = "(select isnull(Sum(isnull(StartDebit,0)),0)-isnull(Sum(isnull(StartCredit,0)),0) As D from AccountBalance where AccID  in (" & AccIn & ")  and FinancialID=" & FinancialID & " and BranchID in (" & BrIn & "))"
            End If
            ReadStsql = CMDsql.ExecuteReader
            If ReadStsql.Read Then
                ' Val turns the text of the first column into a Double, so a found row returns a
                ' number while the default stays the string "0".
                GetBalance = Val(ReadStsql.Item(0).ToString)
            End If
            ReadStsql.Close()
            consql.Close()

        Catch ex As Exception
            ' The error goes back to the caller. Finally still closes the connection, and closing
            ' an already closed SqlConnection has no effect.
            Throw
        Finally
            consql.Close()
        End Try
    End Function
    Private Function ParamList(ByVal C As SqlCommand, ByVal P As String, ByVal L As String) As String
        Dim parts() As String = L.Split(","c)
        For i As Integer = 0 To parts.Length - 1
            C.Parameters.AddWithValue("@" & P & i, parts(i).Trim().Trim("'"c))
            parts(i) = "@" & P & i
        Next
        Return String.Join(",", parts)
    End Function
    ''' <summary>
    ''' Adds the brought-forward row. Debit is opening debit plus debits before From, and credit
    ''' likewise. For example, OPDebit 500, OPCredit 200, PreDebit 300 and PreCredit 100 give Debit
    ''' 800, Credit 300 and Bal 500. FillGridSearch calls this right after clearing, so this row is
    ''' always row 0 when SumTN runs.
    ''' </summary>
    Private Sub ADDTotalPer()
        Try
            Dim TotalDebit As String = GetBalance("OPDebit")
            Dim TotalCreditt As String = GetBalance("OPCredit")
            ' The net values call GetBalance again rather than reusing the strings above, so this
            ' method makes eight queries.
            Dim TotalNet As String = Val(GetBalance("OPDebit")) - Val(GetBalance("OPCredit"))
            Dim TotalDebit2 As String = GetBalance("PreDebit")
            Dim TotalCredit2 As String = GetBalance("PreCredit")
            Dim TotalNet2 As String = Val(GetBalance("PreDebit")) - Val(GetBalance("PreCredit"))
            ' NewRow needs the table that FillGridAdju already created. Columns not set here stay
            ' DBNull.
            Dim r As DataRow = Tb.Tables("ViewStatmentsBalance").NewRow
            r.Item("MoveCode") = DBNull.Value
            r.Item("DateGr") = "====="
            r.Item("GaneralType") = 0
            r.Item("DateGrD") = ""
            r.Item("DebitLocal") = Val(TotalDebit) + Val(TotalDebit2)
            r.Item("CreditLocal") = Val(TotalCreditt) + Val(TotalCredit2)
            r.Item("TypeNameGaid") = Clsmain.GetMsg("PorBal")
            r.Item("BalN") = 0
            r.Item("Bal") = Val(TotalNet) + Val(TotalNet2)
            Tb.Tables("ViewStatmentsBalance").Rows.Add(r)
        Catch ex As Exception
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Appends the four trailer rows that SumTN and SerialNo expect at the end. They are line
    ''' counts, period totals, final totals, and the closing balance with its debit or credit label.
    ''' Changing their number breaks the Count-5 and Count-4 arithmetic in those methods.
    ''' </summary>
    Private Sub ADDTotal()
        Try
            Dim TotalDebit As String = GetBalance("DCo")
            Dim TotalCreditt As String = GetBalance("CCo")
            Dim TotalDebita As String = GetBalance("TransDebit")
            Dim TotalCredita As String = GetBalance("TransCredit")
            Dim TotalNeta As String = Val(GetBalance("TransDebit")) - Val(GetBalance("TransCredit"))
            Dim TotalDebit2 As String = GetBalance("OPDebit")
            Dim TotalCredit2 As String = GetBalance("OPCredit")
            Dim TotalNet2 As String = Val(GetBalance("OPDebit")) - Val(GetBalance("OPCredit"))
            Dim TotalDebit3 As String = GetBalance("PreDebit")
            Dim TotalCredit3 As String = GetBalance("PreCredit")
            Dim TotalNet3 As String = Val(GetBalance("PreDebit")) - Val(GetBalance("PreCredit"))
            ' The first trailer places the debit-line and credit-line counts from DCo and CCo in
            ' the amount columns. That is why SumTN must not include it in the running balance.
            Dim r As DataRow = Tb.Tables("ViewStatmentsBalance").NewRow
            r.Item("MoveCode") = DBNull.Value
            r.Item("AccID") = Clsmain.GetMsg("TotalN")
            r.Item("DateGr") = "====="
            r.Item("GaneralType") = 0
            r.Item("DateGrD") = Clsmain.GetMsg("NoMovementsN")
            r.Item("DebitLocal") = Val(TotalDebit)
            r.Item("CreditLocal") = Val(TotalCreditt)
            r.Item("Bal") = 0
            r.Item("BalN") = 0
            Tb.Tables("ViewStatmentsBalance").Rows.Add(r)
            ' Period totals for From through To; Bal is period debit minus period credit.
            Dim rA As DataRow = Tb.Tables("ViewStatmentsBalance").NewRow
            rA.Item("AccID") = Clsmain.GetMsg("TotalN")
            rA.Item("MoveCode") = DBNull.Value
            rA.Item("DateGr") = "====="
            rA.Item("GaneralType") = 0
            rA.Item("DateGrD") = Clsmain.GetMsg("TotalPeriodN")
            rA.Item("DebitLocal") = Val(TotalDebita)
            rA.Item("CreditLocal") = Val(TotalCredita)
            rA.Item("Bal") = Val(TotalNeta)
            rA.Item("BalN") = 0
            Tb.Tables("ViewStatmentsBalance").Rows.Add(rA)
            ' Final totals are opening plus earlier plus period on each side. For example, nets of
            ' 300, 200 and -650 give Bal -150.
            Dim rD As DataRow = Tb.Tables("ViewStatmentsBalance").NewRow
            rD.Item("AccID") = Clsmain.GetMsg("TotalN")
            rD.Item("MoveCode") = DBNull.Value
            rD.Item("DateGr") = "====="
            rD.Item("GaneralType") = 0
            rD.Item("DateGrD") = Clsmain.GetMsg("TotalFinalN")
            rD.Item("DebitLocal") = Val(TotalDebit2) + Val(TotalDebit3) + Val(TotalDebita)
            rD.Item("CreditLocal") = Val(TotalCredit2) + Val(TotalCredit3) + Val(TotalCredita)
            rD.Item("Bal") = Val(TotalNet2) + Val(TotalNet3) + Val(TotalNeta)
            rD.Item("BalN") = 0
            Tb.Tables("ViewStatmentsBalance").Rows.Add(rD)
            ' The closing-balance row has zero amounts. Only Bal and its label carry meaning, and
            ' SumTN later overwrites this row's BalN.
            Dim rC As DataRow = Tb.Tables("ViewStatmentsBalance").NewRow
            rC.Item("AccID") = Clsmain.GetMsg("TotalN")
            rC.Item("MoveCode") = DBNull.Value
            rC.Item("DateGr") = "====="
            rC.Item("GaneralType") = 0
            rC.Item("DebitLocal") = 0
            rC.Item("CreditLocal") = 0
            ' Rounding to two places before the sign test makes a float remainder such as 0.000001
            ' read as zero and take the BalanceN label.
            rC.Item("Bal") = Math.Round(Val(TotalNet2) + Val(TotalNet3) + Val(TotalNeta), 2)
            If Val(rC.Item("Bal")) = 0 Then
                rC.Item("DateGrD") = Clsmain.GetMsg("BalanceN")
            ElseIf Val(rC.Item("Bal")) > 0 Then
                rC.Item("DateGrD") = Clsmain.GetMsg("BalanceDebit")
            ElseIf Val(rC.Item("Bal")) < 0 Then
                rC.Item("DateGrD") = Clsmain.GetMsg("BalanceCredit")
            End If
            rC.Item("BalN") = 0
            Tb.Tables("ViewStatmentsBalance").Rows.Add(rC)
        Catch ex As Exception
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Colors only the BalN cell: pink when the running balance is above zero, yellow when below.
    ''' Zero leaves the style unchanged. Errors while reading the cell are ignored.
    ''' </summary>
    Private Sub DGVINVOICE_CellFormatting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try
            If DGVINVOICE.Rows(e.RowIndex).Cells("BalN").Value > 0 Then
                DGVINVOICE.Item(DGVINVOICE.Columns("BalN").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.LightPink
            ElseIf DGVINVOICE.Rows(e.RowIndex).Cells("BalN").Value < 0 Then
                DGVINVOICE.Item(DGVINVOICE.Columns("BalN").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.Yellow
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' PermissionString must already be loaded, which the Shown handler does first. F7 and F4 in
    ''' ProcessCmdKey obey the same Enabled flags.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        Dim clsP As New ClsPermissions
        CmbBranch.Enabled = clsP.HasPermission(PermissionString, 473)
        BtnShow.Enabled = clsP.HasPermission(PermissionString, 258)
        BtnPrint.Enabled = clsP.HasPermission(PermissionString, 259)
    End Sub
    ''' <summary>
    ''' Runs the whole statement build. It checks each account, clears the table, adds the opening
    ''' row, reads the movement rows, adds the trailers, computes running balances, binds the grid
    ''' and numbers the rows. Any exception is shown in a message box, and the wait form and
    ''' connection are closed afterwards.
    ''' </summary>
    Private Sub FillGridSearch()
        Dim frmP As New FrmPleaseWait
        frmP.Show()
        ' DoEvents lets the wait form paint before the blocking queries start.
        Application.DoEvents()
        Dim consql As New SqlConnection
        Dim CMDsql As New SqlCommand
        Try
            Dim Str4 = ""
            Dim StrLA = ""
            Dim FN = ""
            ' Chooses the Arabic or English type-name column. The query aliases either one to
            ' TypeNameGaid.
            If currentLanguage = "ar-Sa" Then
                StrLA = " TypeNameGaid"
            ElseIf currentLanguage = "en-Us" Then
                StrLA = " TypeNameGaidEng"
            End If
            Str4 = CmbAccountName.Text
            ' The account text is expected as quoted codes separated by commas. Splitting "'101'"
            ' on the quote gives "", "101", "", so A1(1) is the code.
            Dim A() As String = Str4.Split(",")
            For i As Integer = 0 To A.Length - 1
                FN = A(i)
                Dim A1() As String = FN.Split("'")
                ' With empty text, Split returns one empty part with no index 1. This check keeps
                ' A1(1) from being read.
                If CmbAccountName.Text <> "" Then
                    If A1(1) <> "0" Then
                        ' When GetBalanceAcc returns True for an account, the build stops with a
                        ' message. The cleanup runs here because Exit Sub skips the lines after
                        ' End Try.
                        If Clsmain.GetBalanceAcc(A1(1), PermissionStringAcc) = True Then
                            Clsmain.DBOperation()
                            frmP.Close()
                            MessageBox.Show(Clsmain.GetMsg("NotActiveAccount"), Clsmain.GetMsg("HeaderRepN"))
                            Exit Sub
                        End If
                    End If
                End If
            Next
            ' The opening row must be added before the movement rows so that it is row 0 for SumTN
            ' and SerialNo.
            Tb.Clear()
            ADDTotalPer()
            Dim Str2 = ""
            ' An empty selection filters on the empty ID ''.
            If CmbAccountName.Text = "" Then
                Str2 = Str2 & " and AccID in ('" & CmbAccountName.Text & "')"
            Else
                ' The account parameters are added to CMDsql now. The connection and the rest of
                ' the command are attached further down.
                Str2 = Str2 & " and AccID in (" & ParamList(CMDsql, "a", CmbAccountName.Text) & ")"
            End If
            If CmbCostCenter.SelectedValue = "0" Then
            Else
                Dim outPut As String
                outPut = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
                Str2 = Str2 & " And CostCenterID  in (" & outPut & ") "
            End If
            ' Type index 0 sorts the flat list by document number, date or type. Any other type
            ' puts AccID first so rows group by account, which suits the group report chosen in
            ' BTNPRINTED. MoveCode breaks ties in every case.
            If CmbTypeAcc.SelectedIndex = 0 Then
                If CmbOrder.SelectedIndex = 0 Then
                    ' Cast(DocNo as BIGINT) sorts numerically, so 9 comes before 10, and it needs
                    ' DocNo to hold digits only.
                    Str2 = Str2 & " Order by BranchCode,Cast(DocNo as BIGINT),MoveCode"
                ElseIf CmbOrder.SelectedIndex = 1 Then
                    Str2 = Str2 & " Order by DateGrD,MoveCode"
                ElseIf CmbOrder.SelectedIndex = 2 Then
                    Str2 = Str2 & " Order by GaneralType,MoveCode"
                End If
            Else
                If CmbOrder.SelectedIndex = 0 Then
                    Str2 = Str2 & " Order by AccID,Cast(DocNo as BIGINT),MoveCode"
                ElseIf CmbOrder.SelectedIndex = 1 Then
                    Str2 = Str2 & " Order by AccID,DateGrD,MoveCode"
                ElseIf CmbOrder.SelectedIndex = 2 Then
                    Str2 = Str2 & " Order by AccID,GaneralType,MoveCode"
                End If
            End If
            consql.ConnectionString = SqlConstring()
            CMDsql.Connection = consql
            consql.Open()
            CMDsql.Parameters.AddWithValue("@From", DTFrom.Text)
            CMDsql.Parameters.AddWithValue("@To", DTTo.Text)
            ' Str2 holds the filters and then the ORDER BY, so it must come last in the statement.
            ' The period here is tested on DateGrD, while GetBalance tests DateGr.
            CMDsql.CommandText = "Select EntNo as MoveCode,DateGr,DocNo,DateGrD,GaneralType,DebitLocal,CreditLocal," & StrLA & " as TypeNameGaid, DebitLocal-CreditLocal as Bal ,dbo.GetSplit(Details,'0') as AccTo,Details,BranchID As BraID,AccID,AccName,AccNameEng,EntDocNo   from ViewMovementsEntry where  DateGrD >= @From and DateGrD <= @To And Done='True' and BranchID in (" & ParamList(CMDsql, "b", CmbBranch.Text) & ") and FinancialID=" & FinancialID & Str2 & "  "
            Dim ReadSt As SqlDataReader
            ReadSt = CMDsql.ExecuteReader()
            While ReadSt.Read = True
                Dim r As DataRow = Tb.Tables("ViewStatmentsBalance").NewRow
                r.Item("MoveCode") = ReadSt.Item("MoveCode").ToString
                r.Item("DateGr") = ReadSt.Item("DateGr").ToString
                ' For types 0 and 16 the row keeps DocNo; other types show EntDocNo. The
                ' double-click handler then resolves that DocNo for every type except 16 and types
                ' of 100 and above, which use MoveCode.
                If Val(ReadSt.Item("GaneralType").ToString) = 0 Or Val(ReadSt.Item("GaneralType").ToString) = 16 Then
                    r.Item("DocNo") = ReadSt.Item("DocNo").ToString
                Else
                    r.Item("DocNo") = ReadSt.Item("EntDocNo").ToString
                End If
                r.Item("DateGrD") = ReadSt.Item("DateGrD").ToString
                r.Item("GaneralType") = ReadSt.Item("GaneralType").ToString
                r.Item("DebitLocal") = Val(ReadSt.Item("DebitLocal").ToString)
                r.Item("CreditLocal") = Val(ReadSt.Item("CreditLocal").ToString)
                r.Item("TypeNameGaid") = ReadSt.Item("TypeNameGaid").ToString
                r.Item("Bal") = Val(ReadSt.Item("Bal").ToString)
                ' BalN is filled in afterwards by SumTN.
                r.Item("BalN") = 0
                r.Item("AccTo") = ReadSt.Item("AccTo").ToString
                r.Item("Details") = ReadSt.Item("Details").ToString
                r.Item("BraID") = ReadSt.Item("BraID").ToString
                r.Item("AccID") = ReadSt.Item("AccID").ToString
                If currentLanguage = "ar-Sa" Then
                    r.Item("AccName") = ReadSt.Item("AccName").ToString()
                ElseIf currentLanguage = "en-Us" Then
                    r.Item("AccName") = ReadSt.Item("AccNameEng").ToString()
                End If
                Tb.Tables("ViewStatmentsBalance").Rows.Add(r)
            End While
            CMDsql.Dispose()
            ReadSt.Close()
            consql.Close()
            ' Order matters: the trailers must exist before SumTN counts back from the end, and
            ' the table must be bound before SerialNo writes grid cells.
            ADDTotal()
            SumTN()
            DGVINVOICE.DataSource = Tb.Tables("ViewStatmentsBalance")
            SerialNo()
            ' Records which account text the grid was built from, so BTNPRINTED can tell whether
            ' it must rebuild.
            AccNoPrint = CmbAccountName.Text
            MoveRow()
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
        ' These run after both success and a caught error. On the early exit above they were
        ' already run before leaving.
        consql.Close()
        Clsmain.DBOperation()
        frmP.Close()
    End Sub
    ''' <summary>
    ''' Sets the current cell to the last row's MoveCode, which scrolls the grid to the
    ''' closing-balance row. Errors are ignored.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("MoveCode", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Writes each row's index into Sr for every row before Count-4. The opening row shows 0,
    ''' movements show 1..n, and the four trailers stay blank.
    ''' </summary>
    Sub SerialNo()
        Dim IXd As Integer
        For Each dr As DataGridViewRow In DGVINVOICE.Rows
            IXd = DGVINVOICE.Rows.Count - 4
            If IXd = dr.Index Then
                Exit For
            Else
                dr.Cells("Sr").Value = dr.Index
            End If
        Next
    End Sub
    ''' <summary>
    ''' Keeps a running debit-minus-credit total over rows 0 to Count-5, which covers the opening
    ''' and movement rows but none of the trailers. For example, opening 800/300 and movements 100/0
    ''' and 0/50 with Count 7 give BalN 500, 600 and 550. With no movements, Count is 5 and only row
    ''' 0 is summed.
    ''' </summary>
    Function SumTN()
        Dim total As Object = 0
        Dim I As Int32
        For I = 0 To Tb.Tables("ViewStatmentsBalance").Rows.Count - 5
            total = Val(Tb.Tables("ViewStatmentsBalance").Rows(I).Item("DebitLocal")) - Val(Tb.Tables("ViewStatmentsBalance").Rows(I).Item("CreditLocal")) + Val(total)
            Tb.Tables("ViewStatmentsBalance").Rows(I).Item("BalN") = Math.Round(Val(total), 2)
            ' On the last summed row, the total is copied four rows down into the closing-balance
            ' trailer.
            If I = Tb.Tables("ViewStatmentsBalance").Rows.Count - 5 Then
                Tb.Tables("ViewStatmentsBalance").Rows(I + 4).Item("BalN") = Math.Round(Val(total), 2)
            End If
        Next
        Return total
    End Function
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Close()
    End Sub
    ''' <summary>
    ''' Fills Tb from a query filtered on BranchID=0, which creates the "ViewStatmentsBalance" table
    ''' with the columns the other methods write, including BalN as a decimal. It must run before
    ''' the first FillGridSearch. Errors are ignored.
    ''' </summary>
    Private Sub FillGridAdju()
        Try
            Ad = New SqlDataAdapter("Select EntNo as MoveCode,DateGr,DocNo,DateGrD,GaneralType,DebitLocal,CreditLocal,TypeNameGaid, DebitLocal-CreditLocal as Bal ,dbo.GetSplit(Details,'0') as AccTo,dbo.GetSplit(Details,'1') as Details,BranchID As BraID,0.00 as BalN,AccID,AccName   from ViewMovementsEntry where BranchID=0", SqlConstring)
            cmd = New SqlCommandBuilder(Ad)
            Tb.Clear()
            Ad.Fill(Tb, "ViewStatmentsBalance")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' F7 shows and F4 prints, each only when its button is enabled; Escape closes the form. The
    ''' function never assigns a result, so it returns False and the key still gets normal handling.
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
    ''' Opens the source document of the double-clicked row in a child form of the same MDI parent,
    ''' chosen by GaneralType. Rows from another branch are ignored. Summary rows have an empty
    ''' BraID, so they also exit here. Errors are ignored.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            If DGVINVOICE.CurrentRow.Cells("BraID").Value.ToString = BranchID Then
            Else
                Exit Sub
            End If
            ' The cell text is compared with a number under late binding, so "14" matches 14 and
            ' the ">= 100" test is numeric.
            If DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 14 Then
                ' When GetCount9 returns exactly 1, the single payment-voucher form opens;
                ' otherwise the composite form opens. Each saved width is applied only when it is
                ' not "0".
                If Clsmain.GetCount9("ViewAllVouchers_VouchersDetails", "VoucherCode", Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString), "FrmValueVoucher", "0", "BranchID", BranchID, "FinancialID", FinancialID) = 1 Then
                    Dim P As New FrmPaymentVouchers
                    If Clsmain.GetSizeWForm("Vou") <> "0" Then
                        P.Width = Clsmain.GetSizeWForm("Vou")
                    End If
                    P.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString))
                    P.MdiParent = Me.MdiParent
                    P.Show()
                Else
                    Dim P As New FrmPaymentVouchersComposite
                    If Clsmain.GetSizeWForm("Vou") <> "0" Then
                        P.Width = Clsmain.GetSizeWForm("Vou")
                    End If
                    P.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString))
                    P.MdiParent = Me.MdiParent
                    P.Show()
                End If
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 15 Then
                If Clsmain.GetCount9("ViewAllVouchers_VouchersDetails", "VoucherCode", Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString), "FrmValueVoucher", "1", "BranchID", BranchID, "FinancialID", FinancialID) = 1 Then
                    Dim P As New FrmReceiptVouchers
                    If Clsmain.GetSizeWForm("Vou") <> "0" Then
                        P.Width = Clsmain.GetSizeWForm("Vou")
                    End If
                    P.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString))
                    P.MdiParent = Me.MdiParent
                    P.Show()
                Else
                    Dim P As New FrmReceiptVouchersComposite
                    If Clsmain.GetSizeWForm("Vou") <> "0" Then
                        P.Width = Clsmain.GetSizeWForm("Vou")
                    End If
                    P.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString))
                    P.MdiParent = Me.MdiParent
                    P.Show()
                End If
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 16 Then
                ' Type 16 and types of 100 and above are opened from MoveCode, not DocNo.
                Dim P As New FrmMovementsEntry
                P.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("MoveCode").Value.ToString))
                P.MdiParent = MdiParent
                P.Show()
            ElseIf (DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString >= 100) Then
                Dim P As New FrmMovementsEntry
                P.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("MoveCode").Value.ToString))
                P.MdiParent = MdiParent
                P.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 9 Then
                Dim P As New PointOfSales.FrmSalesInvoices
                If Clsmain.GetSizeWForm("Sales") <> "0" Then
                    P.Width = Clsmain.GetSizeWForm("Sales")
                End If
                P.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString))
                P.MdiParent = MdiParent
                P.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 10 Then
                Dim P As New PointOfSales.FrmReturnSalesInvoices
                If Clsmain.GetSizeWForm("Sales") <> "0" Then
                    P.Width = Clsmain.GetSizeWForm("Sales")
                End If
                P.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString))
                P.MdiParent = MdiParent
                P.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 12 Then
                Dim P As New Purchases.FrmPurchaseInvoices
                If Clsmain.GetSizeWForm("Purch") <> "0" Then
                    P.Width = Clsmain.GetSizeWForm("Purch")
                End If
                P.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString))
                P.MdiParent = MdiParent
                P.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 13 Then
                Dim P As New Purchases.FrmReturnPurchasesInvoices
                If Clsmain.GetSizeWForm("RPurch") <> "0" Then
                    P.Width = Clsmain.GetSizeWForm("RPurch")
                End If
                P.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString))
                P.MdiParent = MdiParent
                P.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 17 Then
                Dim P As New FrmDiscountVouchers
                If Clsmain.GetSizeWForm("Vou") <> "0" Then
                    P.Width = Clsmain.GetSizeWForm("Vou")
                End If
                P.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString))
                P.MdiParent = MdiParent
                P.Show()

            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 18 Then
                Dim P As New Purchases.FrmExpPurchases_Sales
                P.InExp = Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString)
                P.MdiParent = MdiParent
                P.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 19 Then
                Dim P As New PointOfSales.FrmExpeesSales
                P.InExp = Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString)
                P.MdiParent = MdiParent
                P.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 5 Then
                Dim P As New Inventory_Stocks.FrmTransferBranches
                If Clsmain.GetSizeWForm("TrRe") <> "0" Then
                    P.Width = Clsmain.GetSizeWForm("TrRe")
                End If
                P.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString))
                P.MdiParent = MdiParent
                P.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 6 Then
                Dim P As New Inventory_Stocks.FrmReceivesBranches
                If Clsmain.GetSizeWForm("TrRe") <> "0" Then
                    P.Width = Clsmain.GetSizeWForm("TrRe")
                End If
                P.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString))
                P.MdiParent = MdiParent
                P.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 1 Then
                Dim P As New Inventory_Stocks.FrmEditAdjustment
                If Clsmain.GetSizeWForm("SoEd") <> "0" Then
                    P.Width = Clsmain.GetSizeWForm("SoEd")
                End If
                P.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString))
                P.MdiParent = MdiParent
                P.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 2 Then
                ' Types 1 and 2 share one form and differ only in the first argument, 0 or 1.
                Dim P As New Inventory_Stocks.FrmEditAdjustment
                If Clsmain.GetSizeWForm("SoEd") <> "0" Then
                    P.Width = Clsmain.GetSizeWForm("SoEd")
                End If
                P.GetTypeAddj(1, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString))
                P.MdiParent = MdiParent
                P.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 7 Then
                Dim P As New Inventory_Stocks.FrmInventoryStocks
                If Clsmain.GetSizeWForm("Dif") <> "0" Then
                    P.Width = Clsmain.GetSizeWForm("Dif")
                End If
                P.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString))
                P.MdiParent = MdiParent
                P.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 3 Then
                Dim P As New Inventory_Stocks.FrmSalemanOutStocks
                If Clsmain.GetSizeWForm("TrRe") <> "0" Then
                    P.Width = Clsmain.GetSizeWForm("TrRe")
                End If
                P.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString))
                P.MdiParent = MdiParent
                P.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 4 Then
                Dim P As New Inventory_Stocks.FrmSalemanIncomingStocks
                If Clsmain.GetSizeWForm("TrRe") <> "0" Then
                    P.Width = Clsmain.GetSizeWForm("TrRe")
                End If
                P.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString))
                P.MdiParent = MdiParent
                P.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 21 Then
                Dim P As New FrmFxiedAsset
                If Clsmain.GetSizeWForm("Ass") <> "0" Then
                    P.Width = Clsmain.GetSizeWForm("Ass")
                End If
                ' Type 21 looks up the asset ID by AssetNo in the details table; type 22 looks it
                ' up by AssetCode in the asset table.
                P.GetTypeAddjR(Clsmain.GetEnter6("FxiedAssetsDetails", "AssetID", "AssetNo", Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString), "BranchID", BranchID))
                P.MdiParent = MdiParent
                P.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 22 Then
                Dim P As New FrmFxiedAsset
                If Clsmain.GetSizeWForm("Ass") <> "0" Then
                    P.Width = Clsmain.GetSizeWForm("Ass")
                End If
                P.GetTypeAddjR(Clsmain.GetEnter6("FxiedAssets", "AssetID", "AssetCode", Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString), "BranchID", BranchID))
                P.MdiParent = MdiParent
                P.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 30 Then
                Dim P As New PointOfSales.FrmInvoiceJobOrder
                If Clsmain.GetSizeWForm("Book") <> "0" Then
                    P.Width = Clsmain.GetSizeWForm("Book")
                End If
                P.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString))
                P.MdiParent = MdiParent
                P.Show()
            ElseIf DGVINVOICE.CurrentRow.Cells("GaneralType").Value.ToString = 31 Then
                Dim P As New PointOfSales.FrmReturnInvoiceJobOrder
                If Clsmain.GetSizeWForm("RBook") <> "0" Then
                    P.Width = Clsmain.GetSizeWForm("RBook")
                End If
                P.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("DocNo").Value.ToString))
                P.MdiParent = MdiParent
                P.Show()
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Handling this event stops DataGridView from showing its default data-error dialog, for
    ''' example on the "=====" text in trailer rows.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try
        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub
    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        FillGridSearch()
    End Sub
    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Prints the current table through a Crystal report file chosen by layout type and language.
    ''' Errors are ignored.
    ''' </summary>
    Function BTNPRINTED()
        Try
            Dim scabnn As String
            Dim CrRepo As New Reports.FrmMainReport
            Dim cls As Reports.ClsReport
            Dim TitlesN = ""
            Dim rptFile As String = ""
            ' Only the account text is compared. A change there since the last search rebuilds the
            ' table before printing.
            If AccNoPrint <> CmbAccountName.Text Then
                FillGridSearch()
            End If
            ' Type index 0 uses the flat statement report; any other index uses the grouped
            ' report, matching the AccID-first sort in FillGridSearch.
            If CmbTypeAcc.SelectedIndex = 0 Then
                If currentLanguage = "ar-Sa" Then
                    rptFile = Application.StartupPath & "\StatmentBalance.rpt"
                    TitlesN = " تقرير كشف حساب  من تاريخ : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
                ElseIf currentLanguage = "en-Us" Then
                    rptFile = Application.StartupPath & "\StatmentBalanceEng.rpt"
                    TitlesN = " Account Statement  From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""
                End If
            Else
                If currentLanguage = "ar-Sa" Then
                    rptFile = Application.StartupPath & "\StatmentBalanceGroup.rpt"
                    TitlesN = " تقرير كشف حساب  من تاريخ : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
                ElseIf currentLanguage = "en-Us" Then
                    TitlesN = " Account Statement  From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""
                    rptFile = Application.StartupPath & "\StatmentBalanceGroupEng.rpt"
                End If
            End If
            cls = New Reports.ClsReport
            cls.SetvaluesForReport("", Tb, rptFile, "ViewStatmentsBalance")
            scabnn = ""
            ' One branch code gets its name looked up for the caption; several codes get the
            ' MultiBranch text.
            Dim s() As String = CmbBranch.Text.Split(",")
            Dim A = s.Length
            If A = 1 Then
                If currentLanguage = "ar-Sa" Then
                    scabnn = Clsmain.GetEnter6("BranchsAndWarehouse", "BWBrWaName", "BWCode", s(0), "BWType", "0")
                ElseIf currentLanguage = "en-Us" Then
                    scabnn = Clsmain.GetEnter6("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", s(0), "BWType", "0")
                End If
            ElseIf A > 1 Then
                scabnn = Clsmain.GetMsg("MultiBranch")
            End If
            ' The flat report also receives the selected account names and joins branch and cost
            ' center into one string; the grouped report gets them separately.
            If CmbTypeAcc.SelectedIndex = 0 Then
                CrRepo.GetValue5(9, TitlesN, GetAllNameAccount, scabnn & " - " & CmbCostCenter.Text, "")
            Else
                CrRepo.GetValue5(9, TitlesN, scabnn, CmbCostCenter.Text, "")
            End If
            CrRepo.Show()
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Returns the names of the selected accounts in the current language, joined by newlines.
    ''' Empty names are skipped, and no match gives "". Accounts named "A" and "B" give "A", a
    ''' newline, then "B".
    ''' </summary>
    Function GetAllNameAccount()
        Dim cn As New SqlConnection
        Try
            Dim fldAcc As String = ""
            If currentLanguage = "ar-Sa" Then
                fldAcc = "AccName"
            ElseIf currentLanguage = "en-Us" Then
                fldAcc = "AccNameEng"
            End If
            GetAllNameAccount = ""
            cn.ConnectionString = SqlConstring()
            Dim cmad As New SqlCommand

            cmad.Connection = cn
            cn.Open()
            cmad.CommandText = "SELECT " & fldAcc & " as AccName FROM   TreeAccount WHERE  AccID in (" & ParamList(cmad, "a", CmbAccountName.Text) & ") "
            Dim read As SqlDataReader
            read = cmad.ExecuteReader()
            While read.Read
                If read.Item("AccName").ToString <> "" Then
                    If GetAllNameAccount = "" Then
                        GetAllNameAccount = read.Item("AccName").ToString
                    Else
                        GetAllNameAccount = GetAllNameAccount & vbNewLine & read.Item("AccName").ToString
                    End If
                End If
            End While
            cmad.Dispose()
            read.Close()
            cn.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        Finally
            cn.Close()
        End Try
    End Function
    ''' <summary>
    ''' Loads the user's permission strings for the current branch, applies them, creates the table,
    ''' and runs a first search when Show is allowed. Errors are ignored.
    ''' </summary>
    Private Sub FrmReportOfStatmentAccountMult_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try
            PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
            PermissionStringAcc = Clsmain.GetEnter6("UserDataPermission", "PermssisonStringAcc", "UserID", UserLoginID, "BranchID", BranchID)
            SetThisFormPermissions()

            ' The table must exist before FillGridSearch adds rows to it.
            FillGridAdju()
            If BtnShow.Enabled = True Then FillGridSearch()
            CmbAccountName.Focus()

            g.GetValType("")

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Puts the picker's SqlAcc into the account box. FillGridSearch and ParamList both parse this
    ''' text as quoted codes separated by commas.
    ''' </summary>
    Private Sub BtnAddAcc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddAcc.Click
        Dim FrmTreeAcc As New FrmTreeAccountSelect
        FrmTreeAcc.ShowDialog()
        CmbAccountName.Text = FrmTreeAcc.SqlAcc
    End Sub
    ''' <summary>
    ''' Pressing Ctrl opens the search dialog. A result other than "0" becomes the selected cost
    ''' center. Failures are skipped under On Error Resume Next.
    ''' </summary>
    Private Sub CmbCostCenter_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSearch As New BasicData.FrmSearchData
                FrmSearch.Frm = "1"
                FrmSearch.ShowDialog()
                If FrmSearch.NOR <> "0" Then
                    CmbCostCenter.SelectedValue = CInt(Val(FrmSearch.NOR))
                End If
                CmbCostCenter.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' The account text used by the last FillGridSearch. It starts empty and is compared in
    ''' BTNPRINTED.
    ''' </summary>
    Dim AccNoPrint As String = ""
    ''' <summary>
    ''' Rebuilds the cost-center list for the branch codes just entered.
    ''' </summary>
    Private Sub CmbBranch_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbBranch.Leave
        FillCostCenter()
    End Sub
End Class
