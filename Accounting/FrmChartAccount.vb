' Maintains a chart of accounts held in the TreeAccount table. It shows the accounts both as a
' hierarchical TreeView and as a record-by-record view driven by the LisNo list. Load fills the
' lookup combos and builds the tree; Shown then reads the user's permission strings, fills LisNo,
' may offer to seed TreeAccount from TreeAccountDefualt, and displays the last record.
' BTNADDRECORD and BTNUPDATERECORD switch the form into its editing state and set X, which decides
' whether saving runs Insert_TreeAccount or Update_TreeAccount. ITE holds the number an edited
' account had when editing began, so Validations can detect a renumbering and re-key the rows
' before the update is written.
Imports System.Windows.Forms
Imports System.Data.SqlClient
Public Class FrmChartAccount
    ''' <summary>
    ''' Shared helper for message texts, lookups, combo fills, balance updates and log calls; nearly
    ''' every method below goes through it.
    ''' </summary>
    Private Clsmain As New Classes.ClsClasses
    Private ClsPer As New Classes.ClsPermissions
    ''' <summary>
    ''' Saving branches on this flag: BTNADDRECORD sets it False (insert) and BTNUPDATERECORD sets
    ''' it True (update). Validations also reads it to pick which duplicate checks to run.
    ''' </summary>
    Private X As Boolean = True
    ''' <summary>
    ''' Holds the rows read from TreeAccountDefualt by FillGridAdju, which clears it before each
    ''' fill so that repeated seeding does not add rows on top of old ones.
    ''' </summary>
    Private Tb As New DataTable
    Private Ad As SqlClient.SqlDataAdapter
    Private cmd As SqlClient.SqlCommandBuilder
    ''' <summary>
    ''' Set to the displayed account number when editing starts and cleared by BTNENABLEDTRUE. While
    ''' an edit is open, the database row still carries this number, so Validations uses it as the
    ''' key to exclude and as the old number to rename from.
    ''' </summary>
    Dim ITE As String = ""

    ''' <summary>
    ''' Each combo must hold items before its SelectedIndex is set to 0. The final-account combo
    ''' lists MainDataDefault rows with MDDFrmValue 2 other than value 3, using the name column that
    ''' matches currentLanguage.
    ''' </summary>
    Private Sub FrmChartAccount_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX6("MainDataDefault", "MDDName", "MDDValueNo", "MDDFrmValue", "2", "and MDDValueNo<>3 Order By MDDValueNo", CmbFinalAccount)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("MainDataDefault", "MDDNameEng", "MDDValueNo", "MDDFrmValue", "2", "and MDDValueNo<>3 Order By MDDValueNo", CmbFinalAccount)
        End If
        FillComboBoxes()
        CmbFinalAccount.SelectedIndex = 0
        CmbSubMain.SelectedIndex = 0
        CmbType.SelectedIndex = 0
        ShowTree()
    End Sub

#Region "TreeView"
    ''' <summary>
    ''' Rebuilds the tree from scratch. Clearing it first keeps repeated calls after a save or
    ''' delete from adding duplicate nodes. Collapsing and then expanding node 0 leaves only the
    ''' first level visible.
    ''' </summary>
    Public Sub ShowTree()
        TreeViewAccount.CheckBoxes = False
        TreeViewAccount.Nodes.Clear()
        BuildTheTree(TreeViewAccount) 'Call Function Setup Nodes in TreeViw
        TreeViewAccount.CollapseAll()
        TreeViewAccount.Nodes(0).Expand()
    End Sub

    ''' <summary>
    ''' Adds the root node named "Node0", which TreeViewAccount_AfterSelect maps to account 0, and
    ''' then lets FillGridSearch add the account nodes. FillGridSearch writes straight into
    ''' TreeViewAccount, and it places accounts whose parent is "0" at the top level beside this
    ''' root, not under it.
    ''' </summary>
    Public Sub BuildTheTree(ByRef TrVw As TreeView)
        ' Create the root node.
        Dim n As New TreeNode
        n.Name = "Node0"
        n.Text = Clsmain.GetMsg("ChartAccountsN")
        n.Checked = False
        n.ForeColor = Color.Maroon
        TrVw.Nodes.Add(n)
        FillGridSearch()
    End Sub

    ''' <summary>
    ''' Returns the highest LevelAccount as text, to serve as the upper bound of FillGridSearch's
    ''' level loop. Because the function first assigns 0 and the Catch is empty, any failure returns
    ''' 0, and the loop then runs no passes.
    ''' </summary>
    Public Function GETMAXLEVEL()
        Try
            GETMAXLEVEL = 0
            Dim cn As New SqlConnection
            cn.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            cmd.Connection = cn
            cn.Open()
            cmd.CommandText = "Select Max(LevelAccount) as LevelAccount from TreeAccount"
            Dim DR As SqlDataReader
            DR = cmd.ExecuteReader
            If DR.Read Then
                GETMAXLEVEL = DR("LevelAccount").ToString
            End If
            cmd.Dispose()
            DR.Close()
            cn.Close()
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Builds the tree level by level. The same SELECT runs once for each level from 1 to
    ''' GETMAXLEVEL, and each pass adds only the rows at that level, so a parent node already exists
    ''' by the time its children look it up by key. For example, with a maximum level of 3 the table
    ''' is read three times, and in pass 2 a row whose MainAccountNo is "11" is attached under the
    ''' node keyed "11" that pass 1 added.
    ''' </summary>
    Private Sub FillGridSearch()

        Dim cn As New SqlConnection
        Dim cmd As New SqlCommand
        Dim nodeOfTree As TreeNode
        Dim IDP, IDC As String
        Dim gvResult As SqlDataReader = Nothing
        Try
            cn.ConnectionString = SqlConstring
            cn.Open()
            cmd = cn.CreateCommand
            cmd.CommandType = CommandType.Text
            ' Every row except AccID '0' becomes a node. The node's key and Tag are AccID, and its
            ' text is " AccID || name", a format that ACCOUNTSEARCH rebuilds later.
            cmd.CommandText = "Select * from TreeAccount where AccID <>'0'"
            For Level1 As Integer = 1 To GETMAXLEVEL()
                gvResult = cmd.ExecuteReader
                While gvResult.Read()
                    Try
                        If gvResult("LevelAccount") = Level1 Then
                            IDP = gvResult("MainAccountNo")
                            IDC = gvResult("AccID")
                            ' A parent number of "0" marks an account with no parent, so it goes
                            ' straight into the tree's top-level collection.
                            If IDP = "0" Then
                                Try
                                    If currentLanguage = "ar-Sa" Then
                                        TreeViewAccount.Nodes.Add(IDC, " " & gvResult("AccID") & " || " & gvResult("AccName"), 0, 3).Tag = gvResult("AccID")
                                    ElseIf currentLanguage = "en-Us" Then
                                        TreeViewAccount.Nodes.Add(IDC, " " & gvResult("AccID") & " || " & gvResult("AccNameEng"), 0, 3).Tag = gvResult("AccID")
                                    End If
                                    ' Nodes.Find with searchAllChildren True looks the key up
                                    ' anywhere in the tree, and GetValue(0) takes the first match.
                                    ' If an AccID were added twice, only the first node found
                                    ' would be coloured here.
                                    nodeOfTree = TreeViewAccount.Nodes.Find(IDC, True).GetValue(0)
                                    ' MainFinalAccount picks the node colour: 0 maroon, 1 black, 2
                                    ' dark green. Any other value keeps the tree's default colour.
                                    If gvResult("MainFinalAccount") = 0 Then
                                        nodeOfTree.ForeColor = Color.Maroon
                                    ElseIf gvResult("MainFinalAccount") = 1 Then
                                        nodeOfTree.ForeColor = Color.Black
                                    ElseIf gvResult("MainFinalAccount") = 2 Then
                                        nodeOfTree.ForeColor = Color.DarkGreen
                                    End If
                                Catch ex As Exception
                                End Try
                            Else
                                'Fill Node Below Top Node
                                Try
                                    ' If no node with the parent key exists yet, for instance
                                    ' because the parent's level is not lower than the child's,
                                    ' Find returns an empty array and GetValue(0) throws. The
                                    ' inner Catch then skips that row without showing anything.
                                    nodeOfTree = TreeViewAccount.Nodes.Find(IDP, True).GetValue(0)
                                    If currentLanguage = "ar-Sa" Then
                                        nodeOfTree.Nodes.Add(IDC, " " & gvResult("AccID") & " || " & gvResult("AccName"), 0, 3).Tag = gvResult("AccID")
                                    ElseIf currentLanguage = "en-Us" Then
                                        nodeOfTree.Nodes.Add(IDC, " " & gvResult("AccID") & " || " & gvResult("AccNameEng"), 0, 3).Tag = gvResult("AccID")
                                    End If
                                    ' Indexing the child collection by key returns the node that
                                    ' was just added, so the colour goes to the right node.
                                    nodeOfTree = nodeOfTree.Nodes(IDC)
                                    If gvResult("MainFinalAccount") = 0 Then
                                        nodeOfTree.ForeColor = Color.Maroon
                                    ElseIf gvResult("MainFinalAccount") = 1 Then
                                        nodeOfTree.ForeColor = Color.Black
                                    ElseIf gvResult("MainFinalAccount") = 2 Then
                                        nodeOfTree.ForeColor = Color.DarkGreen
                                    End If
                                Catch ex As Exception
                                End Try
                            End If
                        End If
                    Catch ex As Exception
                    End Try
                End While
                ' The reader has to be closed before the next pass runs ExecuteReader again on the
                ' same command and connection.
                gvResult.Close()
            Next
            cmd.Dispose()
            cn.Close()
        Catch ex As Exception
            ' On an outer failure the reader may still be open, so it is closed before the
            ' connection.
            If gvResult IsNot Nothing Then gvResult.Close()
            cn.Close()
        End Try

    End Sub
#End Region

    ''' <summary>
    ''' Fills the cash-type combo from the MainDataDefault rows with MDDFrmValue 13, in value order,
    ''' and then tries to preselect the entry whose value is 0.
    ''' </summary>
    Public Sub FillComboBoxes()
        Dim ds1 As New DataSet
        Dim strsql1 As String = "SELECT MDDValueNo,MDDName,MDDNameEng FROM MainDataDefault where MDDFrmValue=13 Order By MDDValueNo"
        Clsmain.filldataset(CmbTypeCash, ds1, strsql1, "2")
        CmbTypeCash.SelectedValue = 0
    End Sub

    ''' <summary>
    ''' Applies only while BtnSave is enabled, that is, while an add or edit is open. Answering
    ''' anything other than Yes cancels the close; in the browsing state the form closes without
    ''' asking.
    ''' </summary>
    Private Sub FrmReturnSalesInvoices_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim Result As String
        If BtnSave.Enabled = True Then
            Result = MessageBox.Show(Clsmain.GetMsg("CloseFormN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
            If Result = vbYes Then
            Else
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies every TreeAccountDefualt row into TreeAccount through Insert_TreeAccount, opening a
    ''' new connection for each row. After each insert that affects rows, UpdateBalance is called
    ''' with zero amounts for the current BranchID and FinancialID. A row that fails is skipped by
    ''' the empty Catch, and the loop carries on with the next one.
    ''' </summary>
    Private Sub FillGridAdju()
        Ad = New SqlClient.SqlDataAdapter("Select * from TreeAccountDefualt", SqlConstring)
        cmd = New SqlClient.SqlCommandBuilder(Ad)

        Tb.Clear()
        Ad.Fill(Tb)
        For i As Integer = 0 To Tb.Rows.Count - 1
            Dim cn As New SqlConnection
            cn.ConnectionString = SqlConstring
            cn.Open()
            Dim cmd As New SqlCommand
            cmd.Connection = cn
            cmd.CommandType = CommandType.StoredProcedure
            Try
                cmd.Parameters.Clear()
                cmd.CommandText = "Insert_TreeAccount"
                cmd.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@AccName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@MainFinalAccount", SqlDbType.Int).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@MaxBalance", SqlDbType.Money).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@MainAccountNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@AccPeriod", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@MainOrSub", SqlDbType.Int).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@LevelAccount", SqlDbType.Int).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@JoinCostCenter", SqlDbType.Bit).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@AccNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@TaxNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                cmd.Parameters.Add("@TypeCash", SqlDbType.Int).Direction = ParameterDirection.Input

                ' Values are set by position, so the indices 0 to 11 must stay in the same order
                ' as the Add calls above. Val turns non-numeric text into 0 for the money, period
                ' and level fields.
                cmd.Parameters(0).Value = Tb.Rows(i)("AccID").ToString
                cmd.Parameters(1).Value = Tb.Rows(i)("AccName").ToString
                cmd.Parameters(2).Value = Tb.Rows(i)("MainFinalAccount").ToString
                cmd.Parameters(3).Value = Val(Tb.Rows(i)("MaxBalance").ToString)
                cmd.Parameters(4).Value = Tb.Rows(i)("MainAccountNo").ToString
                cmd.Parameters(5).Value = Val(Tb.Rows(i)("AccPeriod").ToString)
                cmd.Parameters(6).Value = Tb.Rows(i)("MainOrSub").ToString
                cmd.Parameters(7).Value = Val(Tb.Rows(i)("LevelAccount").ToString)
                cmd.Parameters(8).Value = Tb.Rows(i)("JoinCostCenter").ToString
                cmd.Parameters(9).Value = Tb.Rows(i)("AccNameEng").ToString
                cmd.Parameters(10).Value = Tb.Rows(i)("TaxNo").ToString
                cmd.Parameters(11).Value = Tb.Rows(i)("TypeCash").ToString
                If cmd.ExecuteNonQuery() > 0 Then
                    Clsmain.UpdateBalance(0, 0, 0, Tb.Rows(i)("AccID").ToString, BranchID, FinancialID)
                End If

            Catch ex As Exception
            End Try
            cmd.Dispose()
            cn.Close()
        Next
    End Sub

    ''' <summary>
    ''' Offers to seed the chart only when Clsmain.MaxRecord2 on TreeAccount.AccID returns 2 or
    ''' less; any larger result leaves the method without asking. After seeding, LisNo and the tree
    ''' are reloaded so the new accounts show up.
    ''' </summary>
    Public Sub GetAccount()
        If Clsmain.MaxRecord2("TreeAccount", "AccID") > 2 Then
            Exit Sub
        End If
        If MessageBox.Show(Clsmain.GetMsg("AddTreeN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
            FillGridAdju()
            Clsmain.FILLCOMBOBOXACC4("TreeAccount", LisNo)
            ShowTree()
        End If
    End Sub

    ''' <summary>
    ''' Each button's state comes from a code checked in PermissionString; delete and multi-delete
    ''' share code 201. BTNENABLEDTRUE calls this last, so these results override the blanket True
    ''' it sets before.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        Me.BtnNew.Enabled = ClsPer.HasPermission(PermissionString, 199)
        Me.BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 200)
        Me.BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, 201)
        Me.BtnDeleteMlut.Enabled = ClsPer.HasPermission(PermissionString, 201)
        Me.BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, 202)
        Me.BtnStartBalance.Enabled = ClsPer.HasPermission(PermissionString, 74)
        Me.BtnDebitLimit.Enabled = ClsPer.HasPermission(PermissionString, 42)
    End Sub

    ''' <summary>
    ''' Clears TextBox and ComboBox text on the form itself and inside its direct child containers.
    ''' Controls nested two or more containers deep keep their text.
    ''' </summary>
    Private Sub CLEARDATA()
        ' Iterate through all the controls in the form.
        For Each c As Object In Me.Controls
            Dim ctl As Object = c

            If TypeOf c Is TextBox Or TypeOf c Is ComboBox Then
                c.Text = ""
            End If

            ctl = Nothing

            For Each ctl1 As Control In c.Controls
                If TypeOf ctl1 Is TextBox Or TypeOf ctl1 Is ComboBox Then
                    With ctl1
                        .Text = ""
                    End With
                End If
            Next
        Next
    End Sub

    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        BTNADDRECORD()
    End Sub
    ''' <summary>
    ''' Holds a candidate parent account number. It is written by tree selection and by
    ''' BTNADDRECORD, read by AddMainAcc and by the tree double-click, and reset to 0 after
    ''' AddMainAcc uses it.
    ''' </summary>
    Dim AccNoR As String = ""
    ''' <summary>
    ''' The parent of the displayed account is captured before CLEARDATA wipes it, so a new account
    ''' defaults to that same parent. Setting X to False routes the later save to SAVERECORD.
    ''' Setting TxtMainAccountNo to 0 triggers its TextChanged handler and blanks the parent name.
    ''' AddMainAcc then puts back the captured parent and proposes the next child number.
    ''' </summary>
    Public Sub BTNADDRECORD()
        AccNoR = TxtMainAccountNo.Text
        X = False
        CLEARDATA()
        BtnEnableFalse()
        Me.TxtAccountNo.ReadOnly = False
        TxtMainAccountNo.Text = 0
        CmbSubMain.SelectedIndex = 0
        CmbTypeCash.SelectedIndex = 0
        TxtLevel.Text = Clsmain.ShowLevelAccount(TxtMainAccountNo.Text)
        AddMainAcc()
    End Sub

    ''' <summary>
    ''' Browsing state: the save and undo buttons are off, navigation is on, and every TextBox,
    ''' ComboBox and Panel is disabled. SetThisFormPermissions then narrows the buttons down to what
    ''' the user may use, and ITE is cleared because no edit is open any more.
    ''' </summary>
    Private Sub BTNENABLEDTRUE()
        Me.BtnUndo.Enabled = False
        Me.BtnSave.Enabled = False
        Me.BtnNew.Enabled = True
        Me.BtnEdit.Enabled = True
        Me.BtnExit.Enabled = True
        Me.BtnDelete.Enabled = True
        Me.BtnPrint.Enabled = True
        Me.BtnSearchTree.Enabled = True
        Me.BtnStartBalance.Enabled = True
        Me.BtnCopyAcc.Enabled = True
        Me.BtnBrowse.Enabled = False
        Call EnableFalseTextBox(Me)
        BTNCONTRALTRUE()
        SetThisFormPermissions()
        Me.CmbSubMain.Enabled = False
        ITE = ""
        Me.TxtAccoNo.Enabled = True
        Me.TxtAccName.Enabled = True
        Me.TreeViewAccount.Enabled = True
    End Sub

    ''' <summary>
    ''' Editing state, the mirror of BTNENABLEDTRUE. The search boxes and the tree are disabled so
    ''' the selected account cannot change while an add or edit is open. CmbSubMain stays disabled
    ''' in both states.
    ''' </summary>
    Private Sub BtnEnableFalse()
        Me.BtnSave.Enabled = True
        Me.BtnUndo.Enabled = True
        Me.BtnNew.Enabled = False
        Me.BtnEdit.Enabled = False
        Me.BtnExit.Enabled = False
        Me.BtnDelete.Enabled = False
        Me.BtnPrint.Enabled = False
        Me.BtnSearchTree.Enabled = False
        Me.BtnStartBalance.Enabled = False
        Me.BtnCopyAcc.Enabled = False
        Me.BtnBrowse.Enabled = True
        Me.BtnDebitLimit.Enabled = False
        Call EnableTrueTextBox(Me)
        BTNCONTRALFALSE()
        Me.CmbSubMain.Enabled = False
        Me.TxtAccoNo.Enabled = False
        Me.TxtAccName.Enabled = False
        Me.TreeViewAccount.Enabled = False
    End Sub

    ''' <summary>
    ''' Walks the control tree depth first, children before the control itself, and disables only
    ''' TextBox, ComboBox and Panel controls. Disabling a Panel also makes everything inside it
    ''' unusable.
    ''' </summary>
    Public Sub EnableFalseTextBox(ByVal root As Control)
        ' iterate over controls in the parent control's control collection  
        For Each control As Control In root.Controls
            EnableFalseTextBox(control)
            If TypeOf control Is TextBox Then
                DirectCast(control, TextBox).Enabled = False
            End If
            If TypeOf control Is ComboBox Then
                DirectCast(control, ComboBox).Enabled = False
            End If
            If TypeOf control Is Panel Then
                DirectCast(control, Panel).Enabled = False
            End If
        Next
    End Sub

    ''' <summary>
    ''' Mirror of EnableFalseTextBox: it enables the same three control types at every depth.
    ''' </summary>
    Public Sub EnableTrueTextBox(ByVal root As Control)
        ' iterate over controls in the parent control's control collection  
        For Each control As Control In root.Controls
            EnableTrueTextBox(control)
            If TypeOf control Is TextBox Then
                DirectCast(control, TextBox).Enabled = True
            End If
            If TypeOf control Is ComboBox Then
                DirectCast(control, ComboBox).Enabled = True
            End If
            If TypeOf control Is Panel Then
                DirectCast(control, Panel).Enabled = True
            End If
        Next
    End Sub
    ''' <summary>
    ''' Nothing is written unless Validations passes. X then chooses between an insert and an
    ''' update.
    ''' </summary>
    Private Sub BTNSAVEANDUPDATERECORD()
        If Validations() = True Then
            If X = False Then
                SAVERECORD()
            ElseIf X = True Then
                UPDATERECORD()
            End If
        End If
    End Sub
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()
    End Sub
    ''' <summary>
    ''' Copies the name typed in the current UI language into the other language's field when that
    ''' field is empty, so both name columns get a value. For example, with ar-Sa and a blank
    ''' English name, the Arabic text is copied across. It runs before the checks in Validations.
    ''' </summary>
    Public Sub TestData()
        If currentLanguage = "ar-Sa" And TxtAccountNameEng.Text.Trim = "" Then
            TxtAccountNameEng.Text = TxtAccountNameArb.Text
        ElseIf currentLanguage = "en-Us" And TxtAccountNameArb.Text.Trim = "" Then
            TxtAccountNameArb.Text = TxtAccountNameEng.Text
        End If
    End Sub
    ''' <summary>
    ''' The checks run in order and return False at the first failure: the number is required, the
    ''' name in the UI language is required, the final account and the type must be set, the number
    ''' must be unique, and both names must be unique. For an edit that changed the number, the
    ''' rename is written last. A False from the English-name check does not exit, but it still
    ''' keeps the rename step from running.
    ''' </summary>
    Public Function Validations() As Boolean
        TestData()
        Validations = True
        If Me.TxtAccountNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("TxtAccountNoN"), Clsmain.GetMsg("HeaderRepN"))
            Me.TxtAccountNo.Focus()
            Validations = False
            Exit Function
        End If
        If currentLanguage = "ar-Sa" Then
            If Me.TxtAccountNameArb.Text.Trim = "" Then
                MessageBox.Show(Clsmain.GetMsg("TxtAccountNameN"), Clsmain.GetMsg("HeaderRepN"))
                Me.TxtAccountNameArb.Focus()
                Validations = False
                Exit Function
            End If
        ElseIf currentLanguage = "en-Us" Then
            If Me.TxtAccountNameEng.Text.Trim = "" Then
                MessageBox.Show(Clsmain.GetMsg("TxtAccountNameN"), Clsmain.GetMsg("HeaderRepN"))
                Me.TxtAccountNameEng.Focus()
                Validations = False
                Exit Function
            End If
        End If
        If CmbFinalAccount.Text.Trim = "" Then
            Me.CmbFinalAccount.Focus()
            Validations = False
            Exit Function
        End If
        If Me.CmbType.Text.Trim = "" Then
            Me.CmbType.Focus()
            Validations = False
            Exit Function
        End If

        If X = False Then
            ' For a new account, Clsmain.GetCount3 must return "0" for the typed AccID, meaning no
            ' existing row already uses that number.
            If Clsmain.GetCount3("TreeAccount", "AccID", Me.TxtAccountNo.Text) = "0" Then

            Else
                MessageBox.Show(Clsmain.GetMsg("ReAccNoN"), Clsmain.GetMsg("HeaderRepN"))
                Me.TxtAccountNo.Focus()
                Validations = False
                Exit Function
            End If
        Else
            ' Only a changed number is checked and renamed. ITE holds the number from when editing
            ' began. UpdateAccNo writes the rename after the name checks below and before
            ' UPDATERECORD runs, so Update_TreeAccount receives the new number.
            If Not ITE = Me.TxtAccountNo.Text Then
                ' When the number changed during an edit, the typed AccID is checked against the
                ' rows whose ID differs from TxtID, which is the record being edited.
                If Clsmain.GetCountNot5("TreeAccount", "AccID", Me.TxtAccountNo.Text, "ID", Me.TxtID.Text) = "0" Then
                Else
                    MessageBox.Show(Clsmain.GetMsg("ReAccNoN"), Clsmain.GetMsg("HeaderRepN"))
                    Me.TxtAccountNo.Focus()
                    Validations = False
                    Exit Function
                End If
            End If
        End If

        ' Name uniqueness leaves out the record's own AccID. During an edit this is ITE, because
        ' the row still holds its old number at this point. For example, when 1101 is being
        ' renumbered to 1105, the row to exclude is still stored as 1101.
        If Clsmain.GetCountNot5("TreeAccount", "AccName", Me.TxtAccountNameArb.Text, "AccID", If(X, ITE, TxtAccountNo.Text)) = "0" Then
        Else
            MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
            Me.TxtAccountNameArb.Focus()
            Validations = False
            Exit Function
        End If
        ' Same check for the English name. Leaving Validations False here is enough to block the
        ' rename step below.
        If Clsmain.GetCountNot5("TreeAccount", "AccNameEng", Me.TxtAccountNameEng.Text, "AccID", If(X, ITE, TxtAccountNo.Text)) = "0" Then
        Else
            MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
            Me.TxtAccountNameEng.Focus()
            Validations = False
        End If
        ' The rename runs only when every check passed, an edit is open, and the number differs
        ' from ITE. UP holds the Boolean result as text, and VB converts it when comparing it with
        ' False.
        If Validations = True And X = True And Not ITE = Me.TxtAccountNo.Text Then
            Dim UP As String = UpdateAccNo()
            If UP = False Then
                MessageBox.Show(Clsmain.GetMsg("NoEditAccNo"), Clsmain.GetMsg("HeaderRepN"))
                Me.TxtAccountNo.Focus()
                Validations = False
                Exit Function
            End If
        End If

    End Function

    ''' <summary>
    ''' Renumbers the edited account from ITE to the typed number: first the account's own row, then
    ''' the MainAccountNo of its direct children. For example, with ITE "11" and the new number
    ''' "15", row 11 becomes 15 and the children that pointed to 11 now point to 15. It returns
    ''' False if any step throws, and the outer Try also covers a failure to open the connection.
    ''' </summary>
    Public Function UpdateAccNo() As Boolean
        Try
            UpdateAccNo = True
            Dim cn As New SqlConnection
            cn.ConnectionString = SqlConstring
            cn.Open()
            Dim cmd As New SqlCommand
            cmd.Connection = cn
            cmd.CommandType = CommandType.Text
            Try
                cmd.Parameters.Clear()
                cmd.CommandText = "Update TreeAccount set AccID=@AccID where AccID=@OldAccID"
                cmd.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                cmd.Parameters(0).Value = Me.TxtAccountNo.Text
                cmd.Parameters.AddWithValue("@OldAccID", ITE)

                cmd.ExecuteNonQuery()
                ' The parameters are cleared because the next statement adds its own parameters
                ' again under the same names.
                cmd.Parameters.Clear()
                cmd.CommandText = "Update TreeAccount set MainAccountNo=@MainAccountNo where MainAccountNo=@OldAccID"
                cmd.Parameters.Add("@MainAccountNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                cmd.Parameters(0).Value = Me.TxtAccountNo.Text
                cmd.Parameters.AddWithValue("@OldAccID", ITE)
                cmd.ExecuteNonQuery()
                cmd.CommandText = "Update AccountBalance set MainAccountNo=@MainAccountNo where MainAccountNo=@OldAccID"
                cmd.Parameters.Add("@MainAccountNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                cmd.Parameters(0).Value = Me.TxtAccountNo.Text
            Catch ex As Exception
                UpdateAccNo = False
            End Try
            cmd.Dispose()
            cn.Close()
        Catch ex As Exception
            UpdateAccNo = False
        End Try
    End Function

    ''' <summary>
    ''' The first statement resets MainAccountNo on every AccountBalance row from its TreeAccount
    ''' row, matched by AccID. The second sets LevelAccount of the current account's direct children
    ''' to that account's level plus one; for example, an account at level 2 gives its children
    ''' level 3. Isnull makes the result 1 when the account is not found. Grandchildren are left
    ''' unchanged, and errors are swallowed.
    ''' </summary>
    Public Function UpdateMainAllAccNo()
        Try
            Dim cn As New SqlConnection
            cn.ConnectionString = SqlConstring
            cn.Open()
            Dim cmd As New SqlCommand
            cmd.Connection = cn
            cmd.CommandType = CommandType.Text
            cmd.Parameters.Clear()
            cmd.CommandText = "Update AccountBalance set MainAccountNo=(Select MainAccountNo from TreeAccount where TreeAccount.AccID=AccountBalance.AccID)"
            cmd.ExecuteNonQuery()
            cmd.Parameters.Clear()
            cmd.CommandText = "Update TreeAccount set LevelAccount=(Select isnull(Min(LevelAccount),0)+1 from TreeAccount  Where AccID=@AccID)  where MainAccountNo=@AccID"
            cmd.Parameters.AddWithValue("@AccID", TxtAccountNo.Text)
            cmd.ExecuteNonQuery()
            cmd.Dispose()
            cn.Close()
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Inserts the account through Insert_TreeAccount using the form's values. Because the
    ''' connection is opened before the Try, a failure to open propagates to the caller instead of
    ''' showing a message. After a successful insert, the form writes a zero balance, returns to the
    ''' browsing state, and reloads LisNo, the record and the tree so the new account is displayed.
    ''' </summary>
    Public Sub SAVERECORD()
        Dim cn As New SqlConnection
        cn.ConnectionString = SqlConstring
        cn.Open()
        Dim cmd As New SqlCommand
        cmd.Connection = cn
        cmd.CommandType = CommandType.StoredProcedure
        Try
            cmd.Parameters.Clear()
            cmd.CommandText = "Insert_TreeAccount"
            cmd.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@AccName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@MainFinalAccount", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@MaxBalance", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@MainAccountNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@AccPeriod", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@MainOrSub", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@LevelAccount", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@JoinCostCenter", SqlDbType.Bit).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@AccNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@TaxNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@TypeCash", SqlDbType.Int).Direction = ParameterDirection.Input

            cmd.Parameters(0).Value = Me.TxtAccountNo.Text
            cmd.Parameters(1).Value = Me.TxtAccountNameArb.Text
            cmd.Parameters(2).Value = Me.CmbFinalAccount.SelectedValue
            cmd.Parameters(3).Value = Val(Me.TxtMaximum.Text)
            cmd.Parameters(4).Value = Me.TxtMainAccountNo.Text
            cmd.Parameters(5).Value = Val(Me.TxtRepayment.Text)
            ' MainOrSub is stored as the combo index minus one, so index 1 is saved as 0 and index
            ' 0 as -1. ShowCardAccount adds the one back when it loads the record.
            cmd.Parameters(6).Value = CmbSubMain.SelectedIndex - 1
            cmd.Parameters(7).Value = Val(Me.TxtLevel.Text)
            ' JoinCostCenter is True for the first CmbType entry and False for any other, the same
            ' mapping ShowCardAccount and UpdateAccountDebitOrCredit use.
            If Me.CmbType.SelectedIndex = 0 Then
                cmd.Parameters(8).Value = True
            Else
                cmd.Parameters(8).Value = False
            End If
            cmd.Parameters(9).Value = Me.TxtAccountNameEng.Text
            cmd.Parameters(10).Value = Me.TxtTaxNo.Text
            cmd.Parameters(11).Value = Me.CmbTypeCash.SelectedValue

            Dim EXEINsert As Integer = cmd.ExecuteNonQuery()
            ' This Clsmain.SaveAllTransfer call runs whatever row count the insert returned. Only
            ' the steps below depend on EXEINsert being greater than 0.
            Clsmain.SaveAllTransfer("إضافة حساب", 9, 0, Me.TxtAccountNo.Text, 0)
            If EXEINsert > 0 Then
                Clsmain.UpdateBalance(0, 0, 0, Me.TxtAccountNo.Text, BranchID, FinancialID)
                Clsmain.UpadteMainAccNo(Me.TxtAccountNo.Text, Me.TxtMainAccountNo.Text)
                Me.TxtAccountNo.ReadOnly = True
                BTNENABLEDTRUE()
                ' Applies the chosen JoinCostCenter value to the accounts returned by LoadTreeDate
                ' for this number.
                Call UpdateAccountDebitOrCredit()
                Dim IDLast As String = Me.TxtAccountNo.Text
                Clsmain.FILLCOMBOBOXACC4("TreeAccount", LisNo)
                ' Selecting by text relies on LisNo displaying account numbers, as the tree
                ' double-click also does. GetAccShow then takes the selected value as the record
                ' ID.
                LisNo.Text = IDLast
                GetAccShow()
                ShowTree()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
        cmd.Dispose()
        cn.Close()
    End Sub
    Public Sub UPDATERECORD()
        Dim cn As New SqlConnection
        cn.ConnectionString = SqlConstring
        cn.Open()
        Dim cmd As New SqlCommand
        cmd.Connection = cn
        cmd.CommandType = CommandType.StoredProcedure
        Try
            cmd.Parameters.Clear()
            cmd.CommandText = "Update_TreeAccount"

            cmd.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@AccName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@MainFinalAccount", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@MaxBalance", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@MainAccountNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@AccPeriod", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@MainOrSub", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@LevelAccount", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@JoinCostCenter", SqlDbType.Bit).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@AccNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@TaxNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@TypeCash", SqlDbType.Int).Direction = ParameterDirection.Input

            cmd.Parameters(0).Value = Me.TxtAccountNo.Text
            cmd.Parameters(1).Value = Me.TxtAccountNameArb.Text
            cmd.Parameters(2).Value = Me.CmbFinalAccount.SelectedValue
            cmd.Parameters(3).Value = Val(Me.TxtMaximum.Text)
            cmd.Parameters(4).Value = Me.TxtMainAccountNo.Text
            cmd.Parameters(5).Value = Val(Me.TxtRepayment.Text)
            cmd.Parameters(6).Value = CmbSubMain.SelectedIndex - 1
            cmd.Parameters(7).Value = Val(Me.TxtLevel.Text)
            If Me.CmbType.SelectedIndex = 0 Then
                cmd.Parameters(8).Value = True
            Else
                cmd.Parameters(8).Value = False
            End If
            cmd.Parameters(9).Value = Me.TxtAccountNameEng.Text
            cmd.Parameters(10).Value = Me.TxtTaxNo.Text
            cmd.Parameters(11).Value = Me.CmbTypeCash.SelectedValue

            Dim EXEINsert As Integer = cmd.ExecuteNonQuery()
            ' ITE still holds the number from before the edit because BTNENABLEDTRUE, which clears
            ' it, runs only after this call.
            Clsmain.SaveAllTransferItems("تعديل حساب", 9, 1, Me.TxtAccountNo.Text, 0, ITE)
            If EXEINsert > 0 Then
                Me.TxtAccountNo.ReadOnly = True
                Clsmain.UpadteMainAccNo(Me.TxtAccountNo.Text, Me.TxtMainAccountNo.Text)
                BTNENABLEDTRUE()
                Call UpdateAccountDebitOrCredit()
                UpdateMainAllAccNo()
                RecordCount()
                ShowTree()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
        cmd.Dispose()
        cn.Close()
    End Sub

    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        BTNUPDATERECORD()
    End Sub
    ''' <summary>
    ''' An account must be displayed before it can be edited. Users without permission 581 must pass
    ''' FrmConfimPasswordPIN, where P = 0 cancels. ITE is captured before the editing state opens,
    ''' and permission 398 decides whether the account number itself can be changed.
    ''' </summary>
    Public Sub BTNUPDATERECORD()
        If Me.TxtAccountNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If
        If Not ClsPer.HasPermission(PermissionString, 581) Then
            Dim PASSF As New Classes.FrmConfimPasswordPIN
            PASSF.ShowDialog()
            If PASSF.P = 0 Then
                Exit Sub
            End If
        End If

        ITE = TxtAccountNo.Text
        X = True
        BtnEnableFalse()
        If ClsPer.HasPermission(PermissionString, 398) = True Then
            Me.TxtAccountNo.ReadOnly = False
        Else
            Me.TxtAccountNo.ReadOnly = True
        End If
    End Sub

    Private Sub BtnUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUndo.Click
        BTNUNDORECORD()
    End Sub
    ''' <summary>
    ''' Drops the edit by returning to the browsing state and loading the last record in LisNo,
    ''' which may be a different account from the one being edited.
    ''' </summary>
    Public Sub BTNUNDORECORD()
        BTNENABLEDTRUE()
        Me.TxtAccountNo.ReadOnly = True
        BTNLASTRECORD()
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        DELETEDRECORD()
    End Sub
    ''' <summary>
    ''' Enter becomes Tab so focus moves to the next field. Each function key runs its action only
    ''' while the matching button is enabled. No branch sets the return value, so it is False and
    ''' the key still goes through normal handling afterwards.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Enter Then SendKeys.Send("{TAB}")
        If keyData = Keys.F8 Then
            If BtnDelete.Enabled = True Then
                DELETEDRECORD()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then
                BTNPRINTED()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.F2 Then
            If BtnNew.Enabled = True Then
                BTNADDRECORD()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.F6 Then
            If BtnUndo.Enabled = True Then
                BTNUNDORECORD()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.F3 Then
            If BtnEdit.Enabled = True Then
                BTNUPDATERECORD()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.F5 Then
            If BtnSave.Enabled = True Then
                BTNSAVEANDUPDATERECORD()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.Escape Then
            If BtnExit.Enabled = True Then
                Me.Close()
            Else
                Exit Function
            End If
        End If
    End Function
    ''' <summary>
    ''' An account with children cannot be deleted: GetCount3 on MainAccountNo must be 0. The
    ''' confirmation defaults to No, and users without permission 581 need the PIN. Delete_CardAcc
    ''' receives the account and the current FinancialID. On success the list, record and tree are
    ''' reloaded. Any exception is reported with the generic not-deleted message.
    ''' </summary>
    Public Sub DELETEDRECORD()
        Try
            If Me.TxtAccountNo.Text = "" Then
                MessageBox.Show(Clsmain.GetMsg("SelectDeleteN"), Clsmain.GetMsg("HeaderRepN"))
                Exit Sub
            End If
            Dim Result As String
            Result = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
            If Result = vbYes Then
                If Val(Clsmain.GetCount3("TreeAccount", "MainAccountNo", Me.TxtAccountNo.Text)) = 0 Then
                    If Not ClsPer.HasPermission(PermissionString, 581) Then
                        Dim PASSF As New Classes.FrmConfimPasswordPIN
                        PASSF.ShowDialog()
                        If PASSF.P = 0 Then
                            Exit Sub
                        End If
                    End If

                    Dim cn As New SqlConnection
                    cn.ConnectionString = SqlConstring
                    Try
                    cn.Open()
                    Dim cmd As New SqlCommand
                    cmd.Connection = cn
                    cmd.CommandType = CommandType.StoredProcedure
                    cmd.Parameters.Clear()
                    cmd.CommandText = "Delete_CardAcc"
                    cmd.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                    cmd.Parameters.Add("@FinancialID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                    cmd.Parameters(0).Value = Me.TxtAccountNo.Text
                    cmd.Parameters(1).Value = FinancialID
                    If cmd.ExecuteNonQuery() > 0 Then
                        Clsmain.UpadteMainAccNo(Me.TxtAccountNo.Text, Me.TxtMainAccountNo.Text)
                        Clsmain.SaveAllTransfer("حذف حساب", 9, 2, Me.TxtAccountNo.Text, 0)
                        Clsmain.FILLCOMBOBOXACC4("TreeAccount", LisNo)
                        BTNLASTRECORD()
                        ShowTree()
                    Else
                        MessageBox.Show(Clsmain.GetMsg("NotDeleteN"), Clsmain.GetMsg("HeaderRepN"))
                    End If
                    cmd.Dispose()
                    cn.Close()
                    Finally
                        cn.Dispose()
                    End Try
                Else
                    MessageBox.Show(Clsmain.GetMsg("NotDeleteLevel"), Clsmain.GetMsg("HeaderRepN"))
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(Clsmain.GetMsg("NotDeleteN"), Clsmain.GetMsg("HeaderRepN"))
        End Try

    End Sub

    ''' <summary>
    ''' Loads the record whose ID is in TxtID, not by account number, into the form fields and then
    ''' shows its balances. Val(...) turns an empty or DBNull field into 0, so CInt never sees text
    ''' it cannot convert. If no row matches, the fields keep their previous values, but the
    ''' balances are still read again.
    ''' </summary>
    Public Function ShowCardAccount()
        Try
            Dim cn As New SqlConnection
            cn.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            cmd.Connection = cn
            cn.Open()
            cmd.CommandText = "select * from TreeAccount where ID =@ID"
            cmd.Parameters.AddWithValue("@ID", TxtID.Text)
            Dim DR As SqlDataReader
            DR = cmd.ExecuteReader
            If DR.Read() Then
                Me.TxtAccountNo.Text = DR("AccID").ToString
                Me.TxtAccountNameArb.Text = DR("AccName").ToString
                Me.TxtAccountNameEng.Text = DR("AccNameEng").ToString
                Me.CmbFinalAccount.SelectedValue = CInt(Val(DR("MainFinalAccount").ToString))

                Me.TxtMaximum.Text = Math.Round(Val(DR("MaxBalance").ToString), 2)

                Me.TxtMainAccountNo.Text = DR("MainAccountNo").ToString

                TxtRepayment.Text = DR("AccPeriod").ToString
                Me.TxtLevel.Text = Val(DR("LevelAccount").ToString)
                ' Reverses the minus one applied on save, so a stored 0 selects index 1 and a
                ' stored -1 selects index 0.
                CmbSubMain.SelectedIndex = Val(DR("MainOrSub").ToString) + 1

                ' The bit column comes back as a Boolean, whose ToString is "True", so the text
                ' comparison picks the first CmbType entry.
                If DR("JoinCostCenter").ToString = "True" Then
                    Me.CmbType.SelectedIndex = 0
                Else
                    Me.CmbType.SelectedIndex = 1
                End If
                TxtTaxNo.Text = DR("TaxNo").ToString
                CmbTypeCash.SelectedValue = CInt(Val(DR("TypeCash").ToString))
            End If
            DR.Close()
            cmd.Dispose()
            cn.Close()
            ShowBalanceAccount()
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' O is the opening balance, StartDebit minus StartCredit, and C adds the period's debits minus
    ''' its credits. For example, StartDebit 100, StartCredit 30, BalanceDebit 50 and BalanceCredit
    ''' 20 give O = 70 and C = 100. Only the row for the current BranchID and FinancialID is read;
    ''' without one, every box shows 0.
    ''' </summary>
    Public Function ShowBalanceAccount()
        Try
            Dim cn As New SqlConnection
            cn.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            cmd.Connection = cn
            cn.Open()
            cmd.CommandText = "select (isnull(StartDebit,0)-isnull(StartCredit,0)) As O ,BalanceDebit,BalanceCredit,(isnull(StartDebit,0)-isnull(StartCredit,0)+isnull(BalanceDebit,0)-isnull(BalanceCredit,0)) as C,VirualBalance from AccountBalance where AccID =@AccID and BranchID=@BranchID and FinancialID=@FinancialID"
            cmd.Parameters.AddWithValue("@AccID", TxtAccountNo.Text)
            cmd.Parameters.AddWithValue("@BranchID", BranchID)
            cmd.Parameters.AddWithValue("@FinancialID", FinancialID)
            Dim DR As SqlDataReader
            DR = cmd.ExecuteReader
            If DR.Read() Then
                ' When Clsmain.GetBalanceAcc returns True for this account and
                ' PermissionStringAcc, the four main balance boxes show asterisks. TxtViruBalance
                ' is never masked.
                If Not Clsmain.GetBalanceAcc(TxtAccountNo.Text, PermissionStringAcc) Then
                    TxtOpenBalance.PasswordChar = ""
                    TxtDebitBalance.PasswordChar = ""
                    TxtCreditBalance.PasswordChar = ""
                    TxtCurrentBalance.PasswordChar = ""
                Else
                    TxtOpenBalance.PasswordChar = "*"
                    TxtDebitBalance.PasswordChar = "*"
                    TxtCreditBalance.PasswordChar = "*"
                    TxtCurrentBalance.PasswordChar = "*"
                End If
                TxtOpenBalance.Text = Clsmain.GetDis(Math.Round(Val(DR("O").ToString), 2))
                TxtDebitBalance.Text = Clsmain.GetDis(Math.Round(Val(DR("BalanceDebit").ToString), 2))
                TxtCreditBalance.Text = Clsmain.GetDis(Math.Round(Val(DR("BalanceCredit").ToString), 2))
                TxtCurrentBalance.Text = Clsmain.GetDis(Math.Round(Val(DR("C").ToString), 2))
                TxtViruBalance.Text = Clsmain.GetDis(Math.Round(Val(DR("VirualBalance").ToString), 2))
            Else
                TxtOpenBalance.Text = 0
                TxtDebitBalance.Text = 0
                TxtCreditBalance.Text = 0
                TxtCurrentBalance.Text = 0
                TxtViruBalance.Text = 0
            End If
            DR.Close()
            cmd.Dispose()
            cn.Close()

        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Picks a parent account through FrmTreeAccount. Choosing the account itself is rejected. When
    ''' adding, MaxRecord4 proposes the next number under that parent. A result of "1" is replaced
    ''' by the parent number with "1" appended, so parent 12 yields 121. ShowDataAccount then copies
    ''' the parent's settings into the form.
    ''' </summary>
    Private Sub BtnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrowse.Click
        Try
            Dim ListAcc As New FrmTreeAccount
            ListAcc.ShowDialog()
            If ListAcc.AccNoR Is Nothing Then

            Else
                If ListAcc.AccNoR = TxtAccountNo.Text Then
                    MessageBox.Show(Clsmain.GetMsg("NotMainOrSubN"), Clsmain.GetMsg("HeaderRepN"))
                    ListAcc.AccNoR = "0"
                Else
                    TxtMainAccountNo.Text = ListAcc.AccNoR
                    If X = False Then
                        TxtAccountNo.Text = Clsmain.MaxRecord4("TreeAccount", "AccID", "MainAccountNo", TxtMainAccountNo.Text)
                        If TxtAccountNo.Text = "1" Then
                            TxtAccountNo.Text = TxtMainAccountNo.Text & 1
                        End If
                    End If
                    ListAcc.AccNoR = "0"
                    ShowDataAccount(TxtMainAccountNo.Text)
                    Me.TxtAccountNameArb.Focus()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Copies the parent's final account, cash type and cost-center flag into the form and sets the
    ''' level to the parent's level plus one. If no parent row matches, for example for "0", the
    ''' form falls back to the first entries and level 1.
    ''' </summary>
    Public Function ShowDataAccount(ByVal AccountNo As String)
        Try
            Dim cn As New SqlConnection
            cn.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            cmd.Connection = cn
            cn.Open()
            cmd.CommandText = "Select LevelAccount,MainFinalAccount,JoinCostCenter,TypeCash from TreeAccount where  AccID=@AccID"
            cmd.Parameters.AddWithValue("@AccID", AccountNo)
            Dim DR As SqlDataReader
            DR = cmd.ExecuteReader
            If DR.Read() Then
                Me.CmbFinalAccount.SelectedValue = CInt(Val(DR("MainFinalAccount").ToString))
                Me.TxtLevel.Text = Val(DR("LevelAccount").ToString) + 1
                Me.CmbTypeCash.SelectedValue = CInt(Val(DR("TypeCash").ToString))
                If DR("JoinCostCenter").ToString = "True" Then
                    Me.CmbType.SelectedIndex = 0
                Else
                    Me.CmbType.SelectedIndex = 1
                End If
            Else
                Me.CmbTypeCash.SelectedIndex = 0
                Me.CmbType.SelectedIndex = 0
                Me.TxtLevel.Text = 1
            End If
            DR.Close()
            cmd.Dispose()
            cn.Close()
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Applies AccNoR as the parent of a new account; an empty value does nothing. It rejects using
    ''' the account as its own parent, proposes the next number the same way as BtnBrowse_Click, and
    ''' takes the level from ShowLevelAccount. Only the final account is copied from the parent; the
    ''' cash type and cost-center flag are not. AccNoR is reset to 0 so a later call does not reuse
    ''' it.
    ''' </summary>
    Public Sub AddMainAcc()
        Try
            If AccNoR = "" Then Exit Sub
            If AccNoR = TxtAccountNo.Text Then
                MessageBox.Show(Clsmain.GetMsg("NotMainOrSubN"), Clsmain.GetMsg("HeaderRepN"))
                AccNoR = 0
                Exit Sub
            End If
            Me.TxtMainAccountNo.Text = AccNoR
            If Not Val(Me.TxtMainAccountNo.Text) = 0 Then
                If currentLanguage = "ar-Sa" Then
                    Me.TxtMainAccountName.Text = Clsmain.GetEnter4("TreeAccount", "AccName", "AccID", Me.TxtMainAccountNo.Text)
                ElseIf currentLanguage = "en-Us" Then
                    Me.TxtMainAccountName.Text = Clsmain.GetEnter4("TreeAccount", "AccNameEng", "AccID", Me.TxtMainAccountNo.Text)
                End If
            End If
            If X = False Then
                Me.TxtAccountNo.Text = Clsmain.MaxRecord4("TreeAccount", "AccID", "MainAccountNo", TxtMainAccountNo.Text)
                If TxtAccountNo.Text = "1" Then
                    TxtAccountNo.Text = TxtMainAccountNo.Text & 1
                End If
            End If
            AccNoR = 0
            TxtLevel.Text = Clsmain.ShowLevelAccount(Me.TxtMainAccountNo.Text)
            CmbFinalAccount.SelectedValue = CInt(Val(Clsmain.GetEnter4("TreeAccount", "MainFinalAccount", "AccID", Me.TxtMainAccountNo.Text)))
            Me.TxtAccountNameArb.Focus()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Reports either the whole chart or, when a number is displayed, every account whose AccID
    ''' starts with that number; for example, 11 matches 11, 110 and 1101. Single quotes are doubled
    ''' because the number is placed inside a SQL literal. The report file is chosen by UI language
    ''' from the startup folder.
    ''' </summary>
    Public Function BTNPRINTED()
        Try
            Dim SqlText1, SheetName As String
            SqlText1 = ""
            Dim DSRequest As New Reports.DSReport
            If Me.TxtAccountNo.Text = "" Then
                SqlText1 = "Select * from TreeAccount "
            Else
                SqlText1 = "Select * from TreeAccount where  AccID  like N'" & Me.TxtAccountNo.Text.Replace("'", "''") & "%'"
            End If
            SheetName = ""
            If currentLanguage = "ar-Sa" Then
                SheetName = Application.StartupPath & "\CardAccount.rpt"
            ElseIf currentLanguage = "en-Us" Then
                SheetName = Application.StartupPath & "\CardAccountEng.rpt"
            End If
            Dim RP As New Reports.ClsReport
            RP.SetvaluesForReport(SqlText1, DSRequest, SheetName, "TreeAccount")
            Dim FRM As New Reports.FrmMainReport
            FRM.Show()
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Only Enter (13), NUL (0), Backspace (8) and digits get through. Any other character is
    ''' marked handled and never reaches the account-number or tax-number box.
    ''' </summary>
    Private Sub TxtAccountNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtAccountNo.KeyPress, TxtTaxNo.KeyPress
        If Asc(e.KeyChar) = 13 OrElse Asc(e.KeyChar) = 0 OrElse Asc(e.KeyChar) = 8 OrElse IsNumeric(e.KeyChar) Then
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub TxtAccountNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtAccountNo.TextChanged
    End Sub

    ''' <summary>
    ''' Looks up the parent's name in the UI language every time the parent number changes. "0" and
    ''' lookup errors both leave the name blank.
    ''' </summary>
    Private Sub TxtMainAccount_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtMainAccountNo.TextChanged
        Try
            If Me.TxtMainAccountNo.Text = "0" Then
                Me.TxtMainAccountName.Text = ""
            Else
                If currentLanguage = "ar-Sa" Then
                    Me.TxtMainAccountName.Text = Clsmain.GetEnter4("TreeAccount", "AccName", "AccID", Me.TxtMainAccountNo.Text)
                ElseIf currentLanguage = "en-Us" Then
                    Me.TxtMainAccountName.Text = Clsmain.GetEnter4("TreeAccount", "AccNameEng", "AccID", Me.TxtMainAccountNo.Text)
                End If
            End If
        Catch ex As Exception
            Me.TxtMainAccountName.Text = ""
        End Try
    End Sub

    ''' <summary>
    ''' Opens the opening-balance form as a modeless child of the same MDI parent.
    ''' </summary>
    Private Sub BtnStartBalance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStartBalance.Click
        Dim StartB As New FrmOpeningBalance
        StartB.MdiParent = Me.MdiParent
        StartB.Show()
    End Sub

    ''' <summary>
    ''' After the dialog closes, its AccNoR is selected in LisNo by text and that record is loaded.
    ''' </summary>
    Private Sub BtnSearchTree_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSearchTree.Click
        Dim Frm As New FrmTreeAccount
        Frm.ShowDialog()
        LisNo.Text = Frm.AccNoR
        GetAccShow()
    End Sub

#Region "Contral Buttuns"

    Private Sub BTNCONTRALFALSE()
        BtnNext.Enabled = False
        BtnLast.Enabled = False
        BtnPrevious.Enabled = False
        BtnFirst.Enabled = False
    End Sub

    Private Sub BTNCONTRALTRUE()
        BtnNext.Enabled = True
        BtnLast.Enabled = True
        BtnPrevious.Enabled = True
        BtnFirst.Enabled = True
    End Sub
    ''' <summary>
    ''' The permission strings are read here rather than in Load, and BTNENABLEDTRUE must run after
    ''' that because it applies them. ArchiveFiles runs last so that, for an archived year, its
    ''' disabling overrides the buttons BTNENABLEDTRUE just enabled.
    ''' </summary>
    Private Sub FrmChartAccount_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", ModAccounting.UserLoginID, "BranchID", BranchID)
        PermissionStringAcc = Clsmain.GetEnter6("UserDataPermission", "PermssisonStringAcc", "UserID", ModAccounting.UserLoginID, "BranchID", BranchID)

        BTNENABLEDTRUE()
        Clsmain.FILLCOMBOBOXACC4("TreeAccount", LisNo)
        GetAccount()
        BTNLASTRECORD()
        ArchiveFiles()
    End Sub
    ''' <summary>
    ''' LisNo's selected value is the TreeAccount ID that ShowCardAccount reads from TxtID.
    ''' RecordCount then updates the counter and the navigation buttons.
    ''' </summary>
    Public Sub GetAccShow()
        Try
            TxtID.Text = LisNo.SelectedValue
            ShowCardAccount()
            RecordCount()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BTNFIRSTRECORD()
        LisNo.SelectedIndex = 0
        GetAccShow()
    End Sub

    Private Sub BTNPREVIETRECORD()
        ' RecordCount disables Previous and First on the first entry, and Next and Last on the
        ' last, so these index steps stay inside the list when used from the buttons.
        LisNo.SelectedIndex = LisNo.SelectedIndex - 1
        GetAccShow()
    End Sub

    Private Sub BTNNEXTRECORD()
        LisNo.SelectedIndex = LisNo.SelectedIndex + 1
        GetAccShow()
    End Sub

    Private Sub BTNLASTRECORD()
        ' Selects the final entry, which is the record shown after start-up, undo, delete and
        ' multi-delete.
        LisNo.SelectedIndex = LisNo.Items.Count - 1
        GetAccShow()
    End Sub

    Private Sub BtnPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrevious.Click
        BTNPREVIETRECORD()
    End Sub

    Private Sub BtnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNext.Click
        BTNNEXTRECORD()
    End Sub

    Private Sub BtnLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLast.Click
        BTNLASTRECORD()
    End Sub

    ''' <summary>
    ''' Shows the position as "FromN r ToN t"; for example, index 4 of 10 entries shows 5 and 10.
    ''' First and Previous are enabled only after the first entry, and Next and Last only before the
    ''' last. An empty list also clears the form's fields.
    ''' </summary>
    Private Sub RecordCount()
        Try
            Dim TurnF As Boolean = False
            Dim TurnL As Boolean = False
            Dim CCntR As Integer
            Dim CCntT As Integer
            CCntT = LisNo.Items.Count
            CCntR = LisNo.SelectedIndex + 1
            RECORDSLABEL.Text = Clsmain.GetMsg("FromN") + CCntR.ToString + Clsmain.GetMsg("ToN") + CCntT.ToString
            If LisNo.SelectedIndex > 0 Then TurnF = True
            If LisNo.SelectedIndex < LisNo.Items.Count - 1 Then TurnL = True
            BtnFirst.Enabled = TurnF
            BtnPrevious.Enabled = TurnF
            BtnNext.Enabled = TurnL
            BtnLast.Enabled = TurnL
            If CCntT = 0 Then
                CLEARDATA()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BtnFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFirst.Click
        BTNFIRSTRECORD()
    End Sub

#End Region

    ''' <summary>
    ''' When the FYear flag is True, every button that changes data is switched off, and nothing
    ''' here switches them back on.
    ''' </summary>
    Sub ArchiveFiles()
        If FYear = True Then
            Me.BtnUndo.Enabled = False
            Me.BtnSave.Enabled = False
            Me.BtnNew.Enabled = False
            Me.BtnEdit.Enabled = False
            Me.BtnDelete.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Opens the branch copy form as a modal dialog, with no refresh afterwards.
    ''' </summary>
    Private Sub BtnCopyAcc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCopyAcc.Click
        Dim CopyAcc As New FrmTreeAccountCopyBranch
        CopyAcc.ShowDialog()
    End Sub
    ''' <summary>
    ''' Allows digits (48 to 57), the decimal point (46) and Backspace (8). Several points can be
    ''' typed; Val reads up to the second one, so "1.2.3" saves as 1.2.
    ''' </summary>
    Private Sub TxtMaximum_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtRepayment.KeyPress, TxtMaximum.KeyPress
        If ((Asc(e.KeyChar) >= 48) And (Asc(e.KeyChar) <= 57)) = True Then
            Exit Sub
        ElseIf Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
            Exit Sub
        Else
            e.Handled = True
        End If
    End Sub
    Private Sub TxtMaximum_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtMaximum.TextChanged
    End Sub

    ''' <summary>
    ''' Opens the debit-limit form as a modeless child of the same MDI parent.
    ''' </summary>
    Private Sub BtnDebitLimit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDebitLimit.Click
        Dim LimitDebit As New FrmDebitLimit
        LimitDebit.MdiParent = Me.MdiParent
        LimitDebit.Show()
    End Sub

    ''' <summary>
    ''' Sets JoinCostCenter to match CmbType on every AccID in the list that Clsmain.LoadTreeDate
    ''' returns for the current account, called with the AllN message text. That list is inserted
    ''' as-is into the IN clause. Errors close the connection and are shown to the user.
    ''' </summary>
    Function UpdateAccountDebitOrCredit()
        Dim cn As New SqlConnection
        Try
            Dim AllChildAccont As String = Clsmain.LoadTreeDate(Clsmain.GetMsg("AllN"), Me.TxtAccountNo.Text, "")
            cn.ConnectionString = SqlConstring
            cn.Open()
            Dim cmd As New SqlCommand
            cmd.Connection = cn
            cmd.CommandType = CommandType.Text
            cmd.Parameters.Clear()
            If Me.CmbType.SelectedIndex = 0 Then
                cmd.CommandText = "Update TreeAccount set JoinCostCenter='True' where AccID In (" & AllChildAccont & ")"
            Else
                cmd.CommandText = "Update TreeAccount set JoinCostCenter='False' where AccID In (" & AllChildAccont & ")"
            End If
            cmd.ExecuteNonQuery()
            cn.Close()
        Catch ex As Exception
            cn.Close()
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
    End Function

    ''' <summary>
    ''' Switches the keyboard layout to match the field that has focus, Arabic here and English in
    ''' the handler below.
    ''' </summary>
    Private Sub TxtAccountNameArb_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtAccountNameArb.GotFocus
        SetKeyboardLanguage("ar-SA")
    End Sub
    Private Sub TxtAccountNameArb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtAccountNameArb.TextChanged

    End Sub
    Private Sub TxtAccountNameEng_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtAccountNameEng.GotFocus
        SetKeyboardLanguage("en")
    End Sub
    Private Sub TxtAccountNameEng_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtAccountNameEng.TextChanged

    End Sub

    ''' <summary>
    ''' Each keystroke refreshes ListBoxSeach with the accounts whose number contains the typed
    ''' text, showing their names in the UI language.
    ''' </summary>
    Private Sub TxtAccoNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtAccoNo.TextChanged
        If currentLanguage = "ar-Sa" Then
            SearchTabNo("AccName", "AccID", Me.TxtAccoNo.Text, Me.ListBoxSeach)
        ElseIf currentLanguage = "en-Us" Then
            SearchTabNo("AccNameEng", "AccID", Me.TxtAccoNo.Text, Me.ListBoxSeach)
        End If
    End Sub
    ''' <summary>
    ''' Binds the rows matching ValueIn to COMBO, showing Filed1 and using AccID as the value. The
    ''' column names are inserted into the SQL text, while the search value is passed as a
    ''' parameter. For example, ValueIn "12" becomes like '%12%' and matches 112 and 1203. Errors
    ''' leave the list as it was.
    ''' </summary>
    Public Function SearchTabNo(ByVal Filed1 As String, ByVal FiledValueIn As String, ByVal ValueIn As String, ByVal COMBO As Object)
        Try
            Dim CMD As SqlClient.SqlDataAdapter
            Dim SQL As String
            Dim CN As New SqlConnection
            Dim DS As New DataSet
            CN.ConnectionString = SqlConstring
            DS.EnforceConstraints = False
            CN.Open()
            SQL = ""
            SQL = "Select " + Filed1 + " ,AccID from TreeAccount where " + FiledValueIn + "  like N'%' + @ValueIn + N'%'"
            CMD = New SqlClient.SqlDataAdapter(SQL, CN)
            CMD.SelectCommand.Parameters.AddWithValue("@ValueIn", ValueIn)
            DS.Clear()
            CMD.Fill(DS, "Tab")
            COMBO.DataSource = DS.Tables(0)
            COMBO.DisplayMember = Filed1
            COMBO.ValueMember = "AccID"
            DS.EnforceConstraints = True
            CMD.Dispose()
            CN.Close()
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' A node's Name is its AccID, so the selection becomes the candidate parent or the account to
    ''' open. The root "Node0" maps to 0.
    ''' </summary>
    Private Sub TreeViewAccount_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeViewAccount.AfterSelect
        Try
            AccNoR = TreeViewAccount.SelectedNode.Name.ToString
            If AccNoR = "Node0" Then AccNoR = 0
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Double-clicking opens the selected account by its number. The root node, mapped to "0", is
    ''' ignored.
    ''' </summary>
    Private Sub TreeViewAccount_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TreeViewAccount.MouseDoubleClick
        If AccNoR = "0" Then Exit Sub
        LisNo.Text = AccNoR
        GetAccShow()
    End Sub

    ''' <summary>
    ''' Selecting a search result highlights the matching tree node. Errors are swallowed, including
    ''' those raised while SearchTabNo is still rebinding the list.
    ''' </summary>
    Private Sub ListBoxSeach_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBoxSeach.SelectedIndexChanged
        Try
            ACCOUNTSEARCH(Me.ListBoxSeach.SelectedValue, Me.ListBoxSeach.Text)
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Depth-first search by trimmed text that returns the first node whose text matches, or
    ''' Nothing.
    ''' </summary>
    Private Function GetNode(ByVal text As String, _
                            ByVal parentCollection As TreeNodeCollection) As TreeNode
        For Each node As TreeNode In parentCollection
            If node.Text.Trim = text.Trim Then
                Return node
            End If
            'we haven't found the node in the current node's text, let's search the current node's
            'children
            If node.GetNodeCount(False) > 0 Then
                Dim foundNode As TreeNode = GetNode(text, node.Nodes)
                'if we have found a node in the current node's children, then return that node
                If Not foundNode Is Nothing Then
                    Return foundNode
                End If
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Rebuilds a node's text as "AccID || name", the format FillGridSearch writes. FillGridSearch
    ''' adds a leading space, which GetNode's Trim cancels out. Nodes highlighted earlier keep their
    ''' colour until the tree is rebuilt; if no node matches, setting BackColor throws and the Catch
    ''' ignores it.
    ''' </summary>
    Public Function ACCOUNTSEARCH(ByVal AccNoR As String, ByVal Name As String)
        Try
            AccNoR = AccNoR + " || " + Name
            TreeViewAccount.SelectedNode = GetNode("" + AccNoR + "", TreeViewAccount.Nodes)
            TreeViewAccount.SelectedNode.BackColor = Color.PaleTurquoise
            TreeViewAccount.SelectedNode.ForeColor = Color.Black
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Sets the keyboard layout to the UI language when the name search box gets focus.
    ''' </summary>
    Private Sub TxtAccName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtAccName.GotFocus
        If currentLanguage = "ar-Sa" Then
            SetKeyboardLanguage("ar-SA")
        ElseIf currentLanguage = "en-Us" Then
            SetKeyboardLanguage("en")
        End If
    End Sub
    ''' <summary>
    ''' Same live search as TxtAccoNo_TextChanged, but it matches on the name column of the UI
    ''' language.
    ''' </summary>
    Private Sub TxtAccName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtAccName.TextChanged
        If currentLanguage = "ar-Sa" Then
            SearchTabNo("AccName", "AccName", Me.TxtAccName.Text, Me.ListBoxSeach)
        ElseIf currentLanguage = "en-Us" Then
            SearchTabNo("AccNameEng", "AccNameEng", Me.TxtAccName.Text, Me.ListBoxSeach)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same PIN gate as a single delete. After the dialog closes, the last record and the
    ''' tree are reloaded, since accounts may have been removed.
    ''' </summary>
    Private Sub BtnDeleteMlut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDeleteMlut.Click
        If Not ClsPer.HasPermission(PermissionString, 581) Then
            Dim PASSF As New Classes.FrmConfimPasswordPIN
            PASSF.ShowDialog()
            If PASSF.P = 0 Then
                Exit Sub
            End If
        End If
        Dim DeleteMulty As New FrmTreeAccountDelete
        DeleteMulty.ShowDialog()
        BTNLASTRECORD()
        ShowTree()
    End Sub

End Class
