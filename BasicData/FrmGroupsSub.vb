Imports System.Data.SqlClient
Imports Classes
Imports Reports
Public Class FrmGroupsSub
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Mode flag read by BTNSAVEANDUPDATERECORD and Validations: BTNADDRECORD sets it to False so
    ''' Save inserts and checks the number for duplicates, and BTNUPDATERECORD sets it to True so
    ''' Save updates instead.
    ''' </summary>
    Dim X As Boolean = True
    Private Sub FrmGroupsSub_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The Arabic layout is used as designed; only English mirrors the controls inside group
        ' boxes, and this is done before anything is filled or enabled.
        If currentLanguage = "ar-Sa" Then
        ElseIf currentLanguage = "en-Us" Then
            flipflop()
        End If
        ' Index 1 makes the search box match by name by default; index 0 matches by group number
        ' in TxtSearch_TextChanged and BTNPRINTED.
        Me.CmbSearch.SelectedIndex = 1
        FillCom()
        ' The permission string must be loaded before BTNENABLEDTRUE, because that method calls
        ' SetThisFormPermissions, which reads it.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        BTNENABLEDTRUE()
        SetThisFormPermissions()
        ArchiveFiles()
        ' Shows the record for whatever item FillCom left selected, so the form does not open with
        ' empty fields.
        LisBSearch_SelectedIndexChanged(sender, e)
    End Sub
    ''' <summary>
    ''' Mirrors each control inside a top-level GroupBox horizontally for left-to-right display.
    ''' Controls directly on the form and deeper nested controls are not moved.
    ''' </summary>
    Sub flipflop()
        Dim myc As Control
        Dim myc2 As Control

        For Each myc In Me.Controls
            If TypeOf (myc) Is GroupBox Then
                For Each myc2 In myc.Controls
                    With myc2
                        ' New Left = container width minus the control's right edge. For example,
                        ' a box 400 wide with a child at Left 20 and Width 100 gives 400 - (20 +
                        ' 100) = 280, so the gap moves from the left side to the right.
                        .Location = New System.Drawing.Point(Val(myc.Width - (myc2.Left + myc2.Width)), myc2.Top)
                    End With
                Next
            End If
        Next
    End Sub
    Sub ArchiveFiles()
        ' When FYear is True, every editing button is forced off after the permissions are
        ' applied, leaving only browse, print and exit.
        If FYear = True Then
            Me.BtnUndo.Enabled = False
            Me.BtnSave.Enabled = False
            Me.BtnNew.Enabled = False
            Me.BtnEdit.Enabled = False
            Me.BtnDelete.Enabled = False
        End If
    End Sub
    Private Sub SetThisFormPermissions()
        ' Each button is enabled only if the permission string grants that right; New, Edit,
        ' Delete and Print are all recalculated on every call.
        BtnNew.Enabled = ClsPer.HasPermission(PermissionString, Per.NewRec)
        BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, Per.EditRec)
        BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, Per.DeletRec)
        BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, Per.PrintRec)
    End Sub
    ' ملئ كمبولست
    Sub FillCom()
        If currentLanguage = "ar-Sa" Then
            ' Loads the group list with MainData rows whose MFrmValue is 17, showing the Arabic or
            ' English name column and using MDCode as the list value that ShowBranches later looks
            ' up.
            Clsmain.FILLCOMBOBOX6("MainData", "MName", "MDCode", "MFrmValue", "17", Me.LisBSearch)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("MainData", "MNameEng", "MDCode", "MFrmValue", "17", Me.LisBSearch)
        End If

    End Sub
    Private ClsPer As New ClsPermissions()

    ''' <summary>
    ''' Blanks text boxes and combo boxes on the form and one level below, such as those inside a
    ''' GroupBox. Controls nested deeper are not cleared.
    ''' </summary>
    Private Sub CLEARDATA()
        Dim Ctrl1 As Object, Ctrl2 As Control
        For Each Ctrl1 In Me.Controls
            If TypeOf Ctrl1 Is TextBox Or TypeOf Ctrl1 Is ComboBox Then Ctrl1.Text = ""
            For Each Ctrl2 In Ctrl1.Controls
                If TypeOf Ctrl2 Is TextBox Or TypeOf Ctrl2 Is ComboBox Then Ctrl2.Text = ""
            Next
        Next

    End Sub
    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        BTNADDRECORD()
    End Sub
    '''''''''''''''''''''''add نقل زر
    Public Sub BTNADDRECORD()
        ' Flag set to False means the next Save inserts, and Validations then rejects a number
        ' already used.
        Me.X = False
        CLEARDATA()
        BtnEnableFalse()
        TxtUnitNo.ReadOnly = False
        ' The internal ID and the visible group number come from two separate helper queries on
        ' MainData. Only the number query is limited to MFrmValue 17, so numbering is per form
        ' while the ID is table-wide.
        TxtUnitID.Text = Clsmain.MaxRecord2("MainData", "MDCode")
        TxtUnitNo.Text = Clsmain.MaxRecord4("MainData", "MDCodeID", "MFrmValue", 17)
        TxtUnitArb.Focus()
    End Sub
    ''' <summary>
    ''' Walks the whole control tree depth-first and disables text boxes, combo boxes and panels.
    ''' The search box and its mode selector are re-enabled afterwards, so browsing still works in
    ''' read-only mode.
    ''' </summary>
    Public Sub EnableFalseTextBox(ByVal root As Control)
        For Each ctrl As Control In root.Controls
            EnableFalseTextBox(ctrl)
            If TypeOf ctrl Is TextBox Then CType(ctrl, TextBox).Enabled = False
            If TypeOf ctrl Is ComboBox Then CType(ctrl, ComboBox).Enabled = False
            If TypeOf ctrl Is Panel Then CType(ctrl, Panel).Enabled = False
        Next
        Me.TxtSearch.Enabled = True
        Me.CmbSearch.Enabled = True
    End Sub
    ''' <summary>
    ''' Same walk as EnableFalseTextBox, but it enables every text box, combo box and panel for
    ''' editing.
    ''' </summary>
    Public Sub EnableTrueTextBox(ByVal root As Control)
        For Each ctrl As Control In root.Controls
            EnableTrueTextBox(ctrl)
            If TypeOf ctrl Is TextBox Then CType(ctrl, TextBox).Enabled = True
            If TypeOf ctrl Is ComboBox Then CType(ctrl, ComboBox).Enabled = True
            If TypeOf ctrl Is Panel Then CType(ctrl, Panel).Enabled = True
        Next
        Me.TxtSearch.Enabled = True
        Me.CmbSearch.Enabled = True
    End Sub
    ''' <summary>
    ''' Puts the form into browse mode: Save and Undo off, the other buttons on, the list usable and
    ''' inputs locked. It then reapplies permissions and the FYear lock, so those rules can only
    ''' turn buttons back off.
    ''' </summary>
    Private Sub BTNENABLEDTRUE()
        BtnUndo.Enabled = False
        BtnSave.Enabled = False
        BtnNew.Enabled = True
        BtnEdit.Enabled = True
        BtnExit.Enabled = True
        BtnDelete.Enabled = True
        BtnPrint.Enabled = True
        LisBSearch.Enabled = True
        EnableFalseTextBox(Me)
        SetThisFormPermissions()
        ArchiveFiles()
    End Sub
    ' BTNENABLED  FAlSE
    Private Sub BtnEnableFalse()
        BtnSave.Enabled = True
        BtnUndo.Enabled = True
        BtnNew.Enabled = False
        BtnEdit.Enabled = False
        BtnExit.Enabled = False
        BtnDelete.Enabled = False
        BtnPrint.Enabled = False
        LisBSearch.Enabled = False
        EnableTrueTextBox(Me)
    End Sub

    Private Sub BTNSAVEANDUPDATERECORD()
        ' Nothing is written unless Validations passes; the X flag then chooses insert or update.
        If Validations() = True Then
            If Me.X = False Then
                SAVERECORD()
            ElseIf Me.X = True Then
                UPDATERECORD()
            End If
        End If
    End Sub
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()
    End Sub
    ''' <summary>
    ''' If the other language's name is left blank, it is filled from the current language's name,
    ''' so both name columns are saved with a value.
    ''' </summary>
    Sub TestLanguege()
        'اجراء تهديف في حالة كانت اللغه عربي
        If currentLanguage = "ar-Sa" And TxtUnitEng.Text.Trim = "" Then
            TxtUnitEng.Text = TxtUnitArb.Text
            'اجراء تهديف في حالة كانت اللغه انكيلزي
        ElseIf currentLanguage = "en-Us" And TxtUnitArb.Text.Trim = "" Then
            TxtUnitArb.Text = TxtUnitEng.Text
        End If

    End Sub

    ''' <summary>
    ''' The result starts as True and becomes False at the first failing check, which shows a
    ''' message and focuses the offending box. Order: number present, name in the current language
    ''' present, number unused (new records only), then name unique.
    ''' </summary>
    Function Validations() As Boolean
        TestLanguege()
        Validations = True
        If TxtUnitNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectNoN"), Clsmain.GetMsg("HeaderRepN"))
            TxtUnitNo.Focus()
            Return False
        End If
        If currentLanguage = "ar-Sa" Then
            If TxtUnitArb.Text = "" Then
                MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))
                TxtUnitArb.Focus()
                Validations = False
                Exit Function
            End If
        ElseIf currentLanguage = "en-Us" Then
            If TxtUnitEng.Text = "" Then
                MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))
                TxtUnitEng.Focus()
                Validations = False
                Exit Function
            End If
        End If
        If Me.X = False Then
            ' For a new record, any count other than "0" means the number already exists under
            ' MFrmValue 17. For example, entering 5 when group 5 exists shows NoFoundN and blocks
            ' the save.
            If Clsmain.GetCount5("MainData", "MDCodeID", TxtUnitNo.Text, "MFrmValue", 17) = "0" Then
            Else
                MessageBox.Show(Clsmain.GetMsg("NoFoundN"), Clsmain.GetMsg("HeaderRepN"))
                TxtUnitNo.Focus()
                Validations = False
                Exit Function
            End If
        End If
        If currentLanguage = "ar-Sa" Then
            ' The name check also passes the current group number to the helper; any nonzero count
            ' stops the save with NameFoundN.
            If Clsmain.GetCountNot7("MainData", "MName", TxtUnitArb.Text, "MFrmValue", 17, "MDCodeID", TxtUnitNo.Text) = "0" Then
            Else
                MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
                TxtUnitArb.Focus()
                Validations = False
                Exit Function
            End If
        ElseIf currentLanguage = "en-Us" Then
            If Clsmain.GetCountNot7("MainData", "MNameEng", TxtUnitEng.Text, "MFrmValue", 17, "MDCodeID", TxtUnitNo.Text) = "0" Then
            Else
                MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
                TxtUnitEng.Focus()
                Validations = False
                Exit Function
            End If
        Else

        End If


    End Function
    ''''''''''''''''add in sql
    Sub SAVERECORD()

        ' The connection is opened before the Try, and it is closed and the command disposed after
        ' the Try, whether or not the insert failed.
        Dim CMD As SqlCommand
        Dim CONN As New SqlConnection
        CONN.ConnectionString = SqlConstring
        CONN.Open()

        CMD = New SqlCommand
        CMD.Connection = CONN
        CMD.CommandType = CommandType.StoredProcedure
        Try
            ' Parameters are added and then filled by index, so the value order below must match
            ' the order in which they were added.
            CMD.CommandText = "Insert_MainDataBasic"

            CMD.Parameters.Add("@MDCode", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@MDCodeID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@MBranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@MName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@MNotes", SqlDbType.NText).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@MFrmValue", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@MAccID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@MNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input


            CMD.Parameters(0).Value = TxtUnitID.Text
            CMD.Parameters(1).Value = TxtUnitNo.Text
            CMD.Parameters(2).Value = BranchID
            CMD.Parameters(3).Value = TxtUnitArb.Text
            CMD.Parameters(4).Value = TxtUnitNotes.Text
            ' MFrmValue is always 17 and MAccID always 0 for records from this form.
            CMD.Parameters(5).Value = 17
            CMD.Parameters(6).Value = 0
            CMD.Parameters(7).Value = TxtUnitEng.Text
            Dim ro4 As Integer
            ro4 = CMD.ExecuteNonQuery()

            ' The audit entry is written once ExecuteNonQuery returns, even if no rows were
            ' affected; action code 0 is used for insert, 1 for update and 2 for delete.
            Call Clsmain.SaveAllTransfer("إضافة مجموعة", 221, 0, TxtUnitNo.Text, 0)
            ' Returns to browse mode and reloads the list only when a row was inserted; otherwise
            ' the form stays in edit mode with the typed data.
            If ro4 > 0 Then
                TxtUnitNo.ReadOnly = True
                BTNENABLEDTRUE()
                FillCom()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
        CMD.Dispose()
        CONN.Close()
    End Sub
    '''''''''''''''''update in sql
    Sub UPDATERECORD()

        ' Same parameter layout and connection handling as SAVERECORD, but it calls the update
        ' procedure, which receives MDCode and MDCodeID together with the new values.
        Dim CMD As SqlCommand
        Dim CONN As New SqlConnection
        CONN.ConnectionString = SqlConstring
        CONN.Open()

        CMD = New SqlCommand
        CMD.Connection = CONN
        CMD.CommandType = CommandType.StoredProcedure
        Try
            CMD.CommandText = "Update_MainDataBasic"
            CMD.Parameters.Add("@MDCode", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@MDCodeID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@MBranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@MName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@MNotes", SqlDbType.NText).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@MFrmValue", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@MAccID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@MNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input

            CMD.Parameters(0).Value = TxtUnitID.Text
            CMD.Parameters(1).Value = TxtUnitNo.Text
            CMD.Parameters(2).Value = BranchID
            CMD.Parameters(3).Value = TxtUnitArb.Text
            CMD.Parameters(4).Value = TxtUnitNotes.Text
            CMD.Parameters(5).Value = 17
            CMD.Parameters(6).Value = 0
            CMD.Parameters(7).Value = TxtUnitEng.Text
            Dim ro4 As Integer
            ro4 = CMD.ExecuteNonQuery()
            Call Clsmain.SaveAllTransfer("تعديل مجموعة", 221, 1, TxtUnitNo.Text, 0)

            If ro4 > 0 Then
                TxtUnitNo.ReadOnly = True
                BTNENABLEDTRUE()
                ' FillCom rebuilds the list, so the selected position is saved and restored to
                ' keep the edited group selected. For example, if index 3 was selected before the
                ' reload, index 3 is selected again afterwards.
                Dim SelectIndex1 As Integer = LisBSearch.SelectedIndex
                FillCom()
                LisBSearch.SelectedIndex = SelectIndex1

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
        CMD.Dispose()
        CONN.Close()
    End Sub
    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        Call BTNUPDATERECORD()
    End Sub
    Sub BTNUPDATERECORD()
        ' An empty number means no record is loaded, so there is nothing to edit.
        If TxtUnitNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If
        ' Users without the BdataPass permission must pass the PIN dialog; the edit is abandoned
        ' when the dialog's P is 0.
        If ClsPer.HasPermission(PermissionString, Per.BdataPass) = False Then

            Dim FT As New Classes.FrmConfimPasswordPIN
            FT.ShowDialog()
            If FT.P = 0 Then
                Exit Sub
            End If
        End If

        Me.X = True
        BtnEnableFalse()

    End Sub
    Private Sub BtnUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUndo.Click
        Call BTNUNDORECORD()
    End Sub
    ''' <summary>
    ''' Discards edits by returning to browse mode and reloading the currently selected record from
    ''' the database.
    ''' </summary>
    Sub BTNUNDORECORD()
        BTNENABLEDTRUE()
        TxtUnitNo.ReadOnly = True
        ShowBranches(LisBSearch.SelectedValue)
    End Sub
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        DELETEDRECORD()
    End Sub

    ''' <summary>
    ''' Keyboard shortcuts only act when the matching button is enabled, so they follow the same
    ''' mode and permission rules as the mouse. The function never sets a return value, so it
    ''' returns False and the key continues through normal processing. Enter is turned into Tab to
    ''' move between fields.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Enter Then
            Call SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.F8 Then
            If BtnDelete.Enabled = True Then
                Call DELETEDRECORD()
            Else
            End If
        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then
                Call BTNPRINTED()
            Else
            End If
        End If
        If keyData = Keys.F2 Then
            If BtnNew.Enabled = True Then
                Call BTNADDRECORD()
            Else
            End If
        End If
        If keyData = Keys.F6 Then
            If BtnUndo.Enabled = True Then
                Call BTNUNDORECORD()
            Else
            End If
        End If
        If keyData = Keys.F3 Then
            If BtnEdit.Enabled = True Then
                Call BTNUPDATERECORD()
            Else
            End If
        End If
        If keyData = Keys.F5 Then
            If BtnSave.Enabled = True Then
                Call BTNSAVEANDUPDATERECORD()
            Else
            End If
        End If
        If keyData = Keys.Escape Then
            If BtnExit.Enabled = True Then
                Call Me.Close()
            Else
            End If
        End If
    End Function
    ''''''''''''''''''''''''''delete from sql
    Sub DELETEDRECORD()

        ' An empty number means no record is loaded, so there is nothing to delete.
        If TxtUnitNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If
        Dim MSG As String
        ' The Yes/No prompt defaults to No (Button2), so pressing Enter by accident does not
        ' delete.
        MSG = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
        If MSG = vbYes Then
            ' The PIN check comes after the confirmation, and cancelling it leaves the record
            ' untouched.
            If ClsPer.HasPermission(PermissionString, Per.BdataPass) = False Then

                Dim FT As New Classes.FrmConfimPasswordPIN
                FT.ShowDialog()
                If FT.P = 0 Then
                    Exit Sub
                End If
            End If
            Dim CONN As New SqlConnection
            CONN.ConnectionString = SqlConstring
            CONN.Open()
            Dim CMD As New SqlCommand
            CMD.Connection = CONN
            CMD.CommandType = CommandType.Text
            Try
                ' Deletes by visible group number within MFrmValue 17, not by the internal MDCode.
                CMD.CommandText = "Delete from dbo.MainData   where  MDCodeID =@MDCodeID And MFrmValue=17"
                CMD.Parameters.AddWithValue("@MDCodeID", TxtUnitNo.Text)
                Dim RowsAffected As Integer
                RowsAffected = CMD.ExecuteNonQuery()
                Call Clsmain.SaveAllTransfer("حذف مجموعة", 221, 2, TxtUnitNo.Text, 0)
                ' After a successful delete the fields are cleared and the list reloaded; the
                ' audit entry above is written either way.
                If RowsAffected > 0 Then
                    CLEARDATA()
                    FillCom()
                End If

            Catch ex As Exception
                ' Any database error, for example a row still referenced elsewhere, shows a fixed
                ' NotDeleteN message instead of the exception text.
                MessageBox.Show(Clsmain.GetMsg("NotDeleteN"), Clsmain.GetMsg("HeaderRepN"))
            End Try
            CMD.Dispose()
            CONN.Close()
        Else
            Exit Sub
        End If
    End Sub
    ''''''''''''''''''''''''search
    Private Sub LisBSearch_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LisBSearch.SelectedIndexChanged
        ' Errors are swallowed, because the selection can change while the list is being refilled.
        Try
            ShowBranches(LisBSearch.SelectedValue)
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Loads one MainData row by MDCode (the list's value, not the visible number) and copies its
    ''' fields into the text boxes. If no row matches or an error occurs, the boxes keep their
    ''' previous contents, and the function returns Nothing.
    ''' </summary>
    Public Function ShowBranches(ByVal ValueID As String)
        Dim conn As New SqlConnection
        Try
            Dim cmd As SqlCommand
            conn.ConnectionString = SqlConstring
            cmd = New SqlCommand
            cmd.Connection = conn
            conn.Open()
            cmd.CommandText = "select * from MainData where MDCode =@MDCode And MFrmValue=17"
            cmd.Parameters.AddWithValue("@MDCode", ValueID)
            Dim dr As SqlDataReader
            dr = cmd.ExecuteReader()
            If dr.Read Then
                TxtUnitID.Text = dr.Item("MDCode").ToString
                TxtUnitNo.Text = dr.Item("MDCodeID").ToString
                TxtUnitArb.Text = dr.Item("MName").ToString
                TxtUnitEng.Text = dr.Item("MNameEng").ToString
                TxtUnitNotes.Text = dr.Item("MNotes").ToString


            End If
            dr.Close()
            conn.Close()
        Catch ex As Exception

        Finally
            ' The Finally block closes the connection again, so it is also closed when Open or the
            ' reader throws.
            conn.Close()
        End Try

    End Function

    Private Sub TxtSearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtSearch.TextChanged
        ' Index 0 filters by group number while still showing the name for the current language;
        ' index 1 filters on the name column itself. Each keystroke refills LisBSearch, which in
        ' turn fires its selection handler.
        If Me.CmbSearch.SelectedIndex = 0 Then
            Clsmain.SearchTabNo8("MainData", If(currentLanguage = "en-Us", "MNameEng", "MName"), "MDCode", "MDCodeID", Me.TxtSearch.Text, "MFrmValue", 17, Me.LisBSearch)
        ElseIf Me.CmbSearch.SelectedIndex = 1 Then
            If currentLanguage = "ar-Sa" Then
                Clsmain.SearchTabNo8("MainData", "MName", "MDCode", "MName", Me.TxtSearch.Text, "MFrmValue", 17, Me.LisBSearch)
            ElseIf currentLanguage = "en-Us" Then
                Clsmain.SearchTabNo8("MainData", "MNameEng", "MDCode", "MNameEng", Me.TxtSearch.Text, "MFrmValue", 17, Me.LisBSearch)
            Else

            End If
        End If
    End Sub

    Private Sub TxtUnitNo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtUnitNo.KeyPress
        ' Lets through Enter (13), Backspace (8), the 0 character and digits only. For example,
        ' typing "a" sets Handled, so the character never reaches the box.
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub TxtUnitNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtUnitNo.TextChanged

    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        Call BTNPRINTED()
    End Sub

    ''' <summary>
    ''' Builds the report query from the same search box and mode as the list. Single quotes are
    ''' doubled because the text is placed inside an N'...' literal; for example, O'Neil becomes
    ''' like N'O''Neil%'. The search always matches from the start of the value.
    ''' </summary>
    Public Function BTNPRINTED()
        Try
            Dim Sq1 As String = ""
            Dim DS1 As New DSReport
            Dim SearchText As String = Replace(Me.TxtSearch.Text, "'", "''")
            ' An empty search prints every group for MFrmValue 17.
            If Me.TxtSearch.Text = "" Then
                Sq1 = "Select * from ViewMainData where MFrmValue=17"
            ElseIf Me.CmbSearch.SelectedIndex = 0 Then
                Sq1 = "Select * from ViewMainData where MFrmValue=17 and MDCodeID  like N'" & SearchText & "%'"

            ElseIf Me.CmbSearch.SelectedIndex = 1 Then
                If currentLanguage = "ar-Sa" Then
                    Sq1 = "Select * from ViewMainData where MFrmValue=17 and MName  like N'" & SearchText & "%'"
                ElseIf currentLanguage = "en-Us" Then
                    Sq1 = "Select * from ViewMainData where MFrmValue=17 and MNameEng  like N'" & SearchText & "%'"
                End If
            End If
            Dim Report As String = ""
            ' The report file is picked by language from the application folder. With any other
            ' language setting the path stays empty, and so does the query when searching by name.
            If currentLanguage = "ar-Sa" Then
                Report = Application.StartupPath & "\Groups.rpt"
            ElseIf currentLanguage = "en-Us" Then
                Report = Application.StartupPath & "\GroupsEng.rpt"
            End If

            Dim RPT As New ClsReport
            Call RPT.SetvaluesForReport(Sq1, DS1, Report, "ViewMainData")
            Dim f As New FrmMainReport
            f.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
    End Function

    Private Sub TxtUnitArb_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtUnitArb.GotFocus
        ' Switches the input keyboard to match the field: Arabic for the Arabic name, English for
        ' the English name.
        SetKeyboardLanguage("ar-SA")
    End Sub

    Private Sub TxtUnitEng_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtUnitArb.TextChanged

    End Sub

    Private Sub TxtUnitEng_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtUnitEng.GotFocus
        SetKeyboardLanguage("en")
    End Sub


End Class
