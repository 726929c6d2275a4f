''' <summary>
''' Maintains the MainData rows tagged MFrmValue 20, each with a number, an Arabic name, an English
''' name and notes. A searchable list selects a row, and ShowBranches loads that row into the text
''' boxes. New and Edit switch the form into an edit mode, and Save closes it by running an insert
''' or update stored procedure. The form moves between two states: BTNENABLEDTRUE is browse mode and
''' BtnEnableFalse is edit mode. The X field records which edit began, and BTNSAVEANDUPDATERECORD
''' reads it to choose insert or update. Insert, update and delete each also log through
''' SaveAllTransfer, and the function keys mirror the buttons only while those buttons are enabled.
''' </summary>
Public Class FrmGroupsProvider
    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Selects the save path: False (set by BTNADDRECORD) inserts and True (set by BTNUPDATERECORD)
    ''' updates. It starts True, so any save before New counts as an update.
    ''' </summary>
    Dim X As Boolean = True
    Dim ClsPer As New Classes.ClsPermissions
    Private Sub FrmGroupsProvider_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The Arabic layout is the designed one and needs no change. English mirrors the controls;
        ' any other language value leaves the layout as it is.
        If currentLanguage = "ar-Sa" Then

        ElseIf currentLanguage = "en-Us" Then
            Me.flipflop()
        End If
        ' Index 1 makes name search the default; index 0 searches by number, as
        ' TxtSearch_TextChanged and BTNPRINTED show.
        CmbSearch.SelectedIndex = 1
        FillCom()
        ' PermissionString must be loaded before BTNENABLEDTRUE, because that method calls
        ' SetThisFormPermissions, which reads it.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        BTNENABLEDTRUE()
        SetThisFormPermissions()
        ArchiveFiles()
        ' Loads whatever item FillCom left selected, so the fields show a record as soon as the
        ' form opens.
        Call LisBSearch_SelectedIndexChanged(sender, e)
    End Sub
    Sub flipflop()
        ' on liste tous les controles du formulaire Courant
        For Each ctn As Control In Me.Controls
            ' on verifie le type du controle
            If TypeOf ctn Is GroupBox Then
                ' Only controls directly inside a GroupBox that sits on the form are moved. Nested
                ' containers and controls placed straight on the form keep their positions.
                Dim cont As GroupBox = DirectCast(ctn, GroupBox)
                ' on liste tous les controles du GroupBox
                For Each ctnChild As Control In cont.Controls
                    ' Mirrors each control horizontally within its group. For example, with a
                    ' group width of 400 and a control at Left 20 and Width 100, the new Left is
                    ' 400 - 120 = 280.
                    With ctnChild
                        '@# On recupere le Left et le Width de chaque Controle 
                        ' Pour savoir quelle position le controle doit avoir par rapport 
                        ' au coté droit du formulaire.
                        .Location = New Point(Val(ctn.Width - (ctnChild.Left + ctnChild.Width)), ctnChild.Top)
                    End With
                Next
            End If
        Next
    End Sub
    Public Sub ArchiveFiles()
        ' Runs after the buttons have been enabled, so when FYear is True it overrides both the
        ' browse defaults and the permission results.
        If FYear = True Then
            BtnUndo.Enabled = False
            BtnSave.Enabled = False
            BtnNew.Enabled = False
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        End If
    End Sub
    Private Sub SetThisFormPermissions()
        ' Each button gets its own permission code. Save and Undo are left alone, since they
        ' belong to edit mode.
        BtnNew.Enabled = ClsPer.HasPermission(PermissionString, 662)
        BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 663)
        BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, 664)
        BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, 665)
    End Sub
    Sub FillCom()
        If currentLanguage = "ar-Sa" Then
            ' The visible text comes from the name column that matches the interface language.
            ' Both branches pass MDCode, the column that ShowBranches later matches against the
            ' selected value.
            Clsmain.FILLCOMBOBOX6("MainData", "MName", "MDCode", "MFrmValue", "20", LisBSearch)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("MainData", "MNameEng", "MDCode", "MFrmValue", "20", LisBSearch)
        End If
    End Sub
    Private Sub CLEARDATA()
        ' Works on the form's own controls and one level inside each of them, using late binding
        ' through Object. Text boxes and combo boxes nested deeper keep their text.
        For Each ControlTextInGroupBox In Me.Controls
            If TypeOf ControlTextInGroupBox Is TextBox Or TypeOf ControlTextInGroupBox Is ComboBox Then
                DirectCast(ControlTextInGroupBox, Object).Text = ""
            End If
            For Each ControlTextInTabPage As Control In DirectCast(ControlTextInGroupBox, Object).Controls
                If TypeOf ControlTextInTabPage Is TextBox Or TypeOf ControlTextInTabPage Is ComboBox Then
                    With ControlTextInTabPage
                        .Text = ""
                    End With
                End If
            Next
        Next
    End Sub
    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        Call BTNADDRECORD()
    End Sub
    Public Sub BTNADDRECORD()
        ' X must be False before BTNSAVEANDUPDATERECORD runs, or the new entry would be sent to
        ' the update procedure.
        X = False
        CLEARDATA()
        BtnEnableFalse()
        ' The number can be typed only while adding. Save and Undo set ReadOnly back to True.
        TxtUnitNo.ReadOnly = False
        ' Both proposed values are read from MainData. The number lookup is limited to MFrmValue
        ' 20, while the MDCode lookup covers the whole table.
        TxtUnitID.Text = Clsmain.MaxRecord2("MainData", "MDCode")
        TxtUnitNo.Text = Clsmain.MaxRecord4("MainData", "MDCodeID", "MFrmValue", "20")
        TxtUnitArb.Focus()
    End Sub
    Public Sub EnableFalseTextBox(ByVal root As Control)
        ' Recurses depth-first, so text boxes, combo boxes and panels at any nesting depth are
        ' disabled.
        For Each ctl As Control In root.Controls
            EnableFalseTextBox(ctl)
            If TypeOf ctl Is TextBox Then DirectCast(ctl, TextBox).Enabled = False
            If TypeOf ctl Is ComboBox Then DirectCast(ctl, ComboBox).Enabled = False
            If TypeOf ctl Is Panel Then DirectCast(ctl, Panel).Enabled = False
        Next
        ' The search box and search-mode combo are re-enabled after the sweep, so searching stays
        ' possible in browse mode.
        TxtSearch.Enabled = True
        CmbSearch.Enabled = True
    End Sub
    Public Sub EnableTrueTextBox(ByVal root As Control)
        For Each ctl As Control In root.Controls
            ' Mirror image of EnableFalseTextBox: it enables inputs at every depth, and the search
            ' controls stay enabled as well.
            EnableTrueTextBox(ctl)
            If TypeOf ctl Is TextBox Then DirectCast(ctl, TextBox).Enabled = True
            If TypeOf ctl Is ComboBox Then DirectCast(ctl, ComboBox).Enabled = True
            If TypeOf ctl Is Panel Then DirectCast(ctl, Panel).Enabled = True
        Next
        TxtSearch.Enabled = True
        CmbSearch.Enabled = True
    End Sub
    Private Sub BTNENABLEDTRUE()
        ' Browse mode turns everything on first. SetThisFormPermissions and ArchiveFiles then turn
        ' buttons off, so they must run last.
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
    Private Sub BtnEnableFalse()
        BtnSave.Enabled = True
        BtnUndo.Enabled = True
        BtnNew.Enabled = False
        BtnEdit.Enabled = False
        BtnExit.Enabled = False
        BtnDelete.Enabled = False
        BtnPrint.Enabled = False
        ' The list is disabled during an edit so a selection change cannot run ShowBranches and
        ' overwrite the values being typed.
        LisBSearch.Enabled = False
        EnableTrueTextBox(Me)
    End Sub
    Private Sub BTNSAVEANDUPDATERECORD()
        ' Nothing is written unless every check in Validations passes. A failed check has already
        ' shown its message and moved focus to the field.
        If Validations() = True Then
            If X = False Then
                SAVERECORD()
            ElseIf X = True Then
                UPDATERECORD()
            End If
        End If
    End Sub
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        Call BTNSAVEANDUPDATERECORD()
    End Sub
    Sub TestLanguege()
        ' Fills the empty name in the other language with the name that was typed. For example, in
        ' Arabic mode with the English box blank, the English name becomes a copy of the Arabic
        ' one, so both name columns get a value.
        If currentLanguage = "ar-Sa" And TxtUnitEng.Text.Trim = "" Then
            TxtUnitEng.Text = TxtUnitArb.Text
        ElseIf currentLanguage = "en-Us" And TxtUnitArb.Text.Trim = "" Then
            TxtUnitArb.Text = TxtUnitEng.Text
        End If
    End Sub
    Function Validations() As Boolean
        Call TestLanguege()
        ' The function returns True unless a check below returns False. The checks run in order:
        ' number present, current-language name present, number unused (insert only), name unused.
        Validations = True
        If TxtUnitNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectNoN"), Clsmain.GetMsg("HeaderRepN"))
            TxtUnitNo.Focus()
            Return False

        ElseIf currentLanguage = "ar-Sa" Then
            If TxtUnitArb.Text = "" Then
                MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))
                TxtUnitArb.Focus()
                Return False
            End If
        ElseIf currentLanguage = "en-Us" Then
            If TxtUnitEng.Text = "" Then
                MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))
                TxtUnitEng.Focus()
                Return False

            End If
        End If
        If X = False Then
            ' A count of "0" (compared as a string) means the number is free. This check runs only
            ' for inserts, because an update keeps its existing number.
            If Clsmain.GetCount5("MainData", "MDCodeID", TxtUnitNo.Text, "MFrmValue", "20") = "0" Then
            Else
                MessageBox.Show(Clsmain.GetMsg("NoFoundN"), Clsmain.GetMsg("HeaderRepN"))
                TxtUnitNo.Focus()
                Return False

            End If
        End If
        If currentLanguage = "ar-Sa" Then
            ' The current-language name is checked among MFrmValue 20 rows, and the current number
            ' is passed as well. The check passes only when the returned count is "0".
            If Clsmain.GetCountNot7("MainData", "MName", TxtUnitArb.Text, "MFrmValue", "20", "MDCodeID", TxtUnitNo.Text) = "0" Then
            Else
                MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
                TxtUnitArb.Focus()
                Return False

            End If
        ElseIf currentLanguage = "en-Us" Then
            If Clsmain.GetCountNot7("MainData", "MNameEng", TxtUnitEng.Text, "MFrmValue", "20", "MDCodeID", TxtUnitNo.Text) = "0" Then
            Else
                MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
                TxtUnitEng.Focus()
                Return False

            End If
        End If


    End Function
    Sub SAVERECORD()
        Dim SqlConnectionclass As New Data.SqlClient.SqlConnection
        SqlConnectionclass.ConnectionString = SqlConstring
        SqlConnectionclass.Open()
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = SqlConnectionclass
        cmd.CommandType = CommandType.StoredProcedure
        ' An error from the insert or the log is caught and shown in a message, and the form stays in
        ' edit mode with Save and Undo still on. Open sits outside the Try, so a connection
        ' failure reaches the caller.
        Try
            cmd.CommandText = "Insert_MainDataBasic"
            cmd.Parameters.Add("@MDCode", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@MDCodeID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@MBranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@MName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@MNotes", SqlDbType.NText).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@MFrmValue", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@MAccID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@MNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input

            ' Values are set by position, so the index here must match the order in which the
            ' parameters were added above. Text values for Int parameters are converted when the
            ' command runs.
            cmd.Parameters(0).Value = TxtUnitID.Text
            cmd.Parameters(1).Value = TxtUnitNo.Text
            cmd.Parameters(2).Value = BranchID
            cmd.Parameters(3).Value = TxtUnitArb.Text
            cmd.Parameters(4).Value = TxtUnitNotes.Text
            ' MFrmValue is always 20, which keeps the row inside this form's set. MAccID is always
            ' 0.
            cmd.Parameters(5).Value = 20
            cmd.Parameters(6).Value = 0
            cmd.Parameters(7).Value = TxtUnitEng.Text
            Dim RowsInserted As Integer = cmd.ExecuteNonQuery()
            'Insert_Trans
            Clsmain.SaveAllTransfer("إضافة مجموعة مورد", 215, 0, TxtUnitNo.Text, "0")
            ' The form returns to browse mode and reloads the list only when the database confirms
            ' a row. Otherwise it stays in edit mode.
            If RowsInserted > 0 Then
                TxtUnitNo.ReadOnly = True
                BTNENABLEDTRUE()

                FillCom()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
        cmd.Dispose()
        SqlConnectionclass.Close()

    End Sub
    Sub UPDATERECORD()

        Dim SqlConnectionclass As New Data.SqlClient.SqlConnection
        SqlConnectionclass.ConnectionString = SqlConstring
        ' Open sits outside the Try, as in SAVERECORD, so a connection failure is not caught here.
        SqlConnectionclass.Open()
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = SqlConnectionclass
        cmd.CommandType = CommandType.StoredProcedure
        Try
            cmd.CommandText = "Update_MainDataBasic"
            cmd.Parameters.Add("@MDCode", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@MDCodeID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@MBranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@MName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@MNotes", SqlDbType.NText).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@MFrmValue", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@MAccID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@MNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input

            ' Sends the same eight parameters, in the same order, as SAVERECORD, but to the update
            ' procedure.
            cmd.Parameters(0).Value = TxtUnitID.Text
            cmd.Parameters(1).Value = TxtUnitNo.Text
            cmd.Parameters(2).Value = BranchID
            cmd.Parameters(3).Value = TxtUnitArb.Text
            cmd.Parameters(4).Value = TxtUnitNotes.Text
            cmd.Parameters(5).Value = 20
            cmd.Parameters(6).Value = 0
            cmd.Parameters(7).Value = TxtUnitEng.Text
            Dim RowsInserted As Integer = cmd.ExecuteNonQuery()
            'Insert_Trans
            Clsmain.SaveAllTransfer("تعديل مجموعة مورد", 215, 1, TxtUnitNo.Text, "0")
            If RowsInserted > 0 Then
                TxtUnitNo.ReadOnly = True
                BTNENABLEDTRUE()
                ' FillCom rebinds the list, so the list position is saved before the rebind and
                ' restored after it.
                Dim PoIndex As Integer = LisBSearch.SelectedIndex
                FillCom()
                LisBSearch.SelectedIndex = PoIndex
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
        cmd.Dispose()
        SqlConnectionclass.Close()

    End Sub
    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        Call BTNUPDATERECORD()
    End Sub
    Public Sub BTNUPDATERECORD()
        ' An empty number means no record is loaded, so there is nothing to edit.
        If TxtUnitNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditN"), Clsmain.GetMsg("HeaderRepN"))
        Else
            ' A user without this permission can still edit after passing the PIN dialog. If the
            ' dialog's P comes back as 0, nothing changes.
            If ClsPer.HasPermission(PermissionString, ePermissions.LISTEditMainDatas) = False Then
                Dim FrmConfimPasswordPINnn As New Classes.FrmConfimPasswordPIN
                FrmConfimPasswordPINnn.ShowDialog()
                If FrmConfimPasswordPINnn.P = 0 Then Exit Sub
            End If

            ' TxtUnitNo.ReadOnly is not cleared here, unlike in BTNADDRECORD, so the number stays
            ' as loaded while the other fields are edited.
            X = True
            BtnEnableFalse()
        End If
    End Sub
    Private Sub BtnUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUndo.Click
        Call BTNUNDORECORD()
    End Sub
    Public Sub BTNUNDORECORD()
        BTNENABLEDTRUE()
        TxtUnitNo.ReadOnly = True
        ' Reloads the selected row from the database, discarding anything typed. After an
        ' abandoned New, this brings back the record that was selected before.
        Call ShowBranches(LisBSearch.SelectedValue)
    End Sub
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        Call DELETEDRECORD()
    End Sub
    '########################################################################
    '########################################################################
    '########################################################################
    '#################### تعريف زرار الادخال ###############################
    '########################################################################
    '########################################################################
    '########################################################################
    '@# Event Define Process Cmd Key keyPress Record   
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        '@# Event Enabled Enter Like Tap 
        If keyData = Keys.Enter Then
            ' Enter moves focus to the next control, like Tab.
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
        '@# Event Enabled   F8  Delete Record   
        If keyData = Keys.F8 Then
            ' Each shortcut acts only while its button is enabled, so keys follow the same mode,
            ' permission and FYear rules as the buttons. The function returns False on every path,
            ' so the key also goes on to normal processing.
            If BtnDelete.Enabled = True Then DELETEDRECORD() Else Exit Function
        End If
        '@# Event Enabled   F4  Print Record   
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then BTNPRINTED() Else Exit Function
        End If
        If keyData = Keys.F2 Then
            If BtnNew.Enabled = True Then Call BTNADDRECORD() Else Exit Function
        End If

        '@# Event Enabled   F6  Undo Record   
        If keyData = Keys.F6 Then
            If BtnUndo.Enabled = True Then Call BTNUNDORECORD Else Exit Function
        End If
        '@# Event Enabled   F3  Update Record   
        If keyData = Keys.F3 Then
            If BtnEdit.Enabled = True Then Call BTNUPDATERECORD() Else Exit Function
        End If
        '@# Event Enabled   F5  Save Record   
        If keyData = Keys.F5 Then
            If BtnSave.Enabled = True Then Call BTNSAVEANDUPDATERECORD() Else Exit Function
        End If
        '@# Event Enabled   Esc  Exit   
        If keyData = Keys.Escape Then
            If BtnExit.Enabled = True Then Me.Close() Else Exit Function
        End If
        '@# End Event Define Process Cmd Key keyPress Record   
    End Function
    Sub DELETEDRECORD()
        If TxtUnitNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteN"), Clsmain.GetMsg("HeaderRepN"))
        Else
            ' Button2 makes No the default answer, so pressing Enter on the prompt does not
            ' delete.
            Dim result As String = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
            If result = DialogResult.Yes Then
                ' The same permission-or-PIN gate as BTNUPDATERECORD. It is checked only after the
                ' user has confirmed the delete.
                If ClsPer.HasPermission(PermissionString, ePermissions.LISTEditMainDatas) = False Then
                    Dim FrmConfimPasswordPINnn As New Classes.FrmConfimPasswordPIN
                    FrmConfimPasswordPINnn.ShowDialog()
                    If FrmConfimPasswordPINnn.P = 0 Then Exit Sub
                End If

                Dim SqlConnectionclass As New Data.SqlClient.SqlConnection
                SqlConnectionclass.ConnectionString = SqlConstring
                SqlConnectionclass.Open()
                Dim cmd As New SqlClient.SqlCommand
                cmd.Connection = SqlConnectionclass
                cmd.CommandType = CommandType.Text
                Try
                    ' Deletes by the typed number within MFrmValue 20. The number is sent as a
                    ' parameter, not spliced into the SQL text.
                    cmd.CommandText = "Delete from dbo.MainData " & _
                    " where  MDCodeID = @MDCodeID And MFrmValue=20"
                    cmd.Parameters.AddWithValue("@MDCodeID", TxtUnitNo.Text)

                    Dim RowsInserted As Integer = cmd.ExecuteNonQuery()
                    Clsmain.SaveAllTransfer("حذف مجموعة مورد", 215, 2, TxtUnitNo.Text, "0")
                    ' On success the fields are cleared and the list is rebuilt. Any exception
                    ' shows the fixed NotDeleteN message instead of the exception text.
                    If RowsInserted > 0 Then
                        CLEARDATA()
                        FillCom()
                    End If

                Catch ex As Exception
                    MessageBox.Show(Clsmain.GetMsg("NotDeleteN"), Clsmain.GetMsg("HeaderRepN"))
                End Try
                cmd.Dispose()
                SqlConnectionclass.Close()
            Else
                Exit Sub
            End If
        End If
    End Sub
    Private Sub LisBSearch_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LisBSearch.SelectedIndexChanged
        Try

            ' Errors from the lookup are swallowed, so a bad or empty selection leaves the fields
            ' unchanged.
            ShowBranches(LisBSearch.SelectedValue)

        Catch ex As Exception

        End Try
    End Sub
    Public Function ShowBranches(ByVal ValueID As String)
        Dim con As New Data.SqlClient.SqlConnection
        Try
            con.ConnectionString = SqlConstring
            Dim cmd As New Data.SqlClient.SqlCommand

            cmd.Connection = con
            con.Open()


            ' Looks up by MDCode, the value column of the list. The MFrmValue 20 filter keeps the
            ' lookup to this form's rows.
            cmd.CommandText = "select * from MainData where MDCode = @MDCode And MFrmValue=20"
            cmd.Parameters.AddWithValue("@MDCode", ValueID)


            Dim dr As Data.SqlClient.SqlDataReader = cmd.ExecuteReader

            ' Only the first matching row is read. If nothing matches, the text boxes keep their
            ' previous values.
            If dr.Read = True Then
                TxtUnitID.Text = dr.Item("MDCode").ToString
                TxtUnitNo.Text = dr.Item("MDCodeID").ToString
                TxtUnitArb.Text = dr.Item("MName").ToString
                TxtUnitEng.Text = dr.Item("MNameEng").ToString
                TxtUnitNotes.Text = dr.Item("MNotes").ToString
            End If
            dr.Close()
            con.Close()
        Catch ex As Exception

        Finally
            ' Finally closes the connection even when the query throws. The function returns no
            ' value, and callers ignore it.
            con.Close()
        End Try
    End Function
    Private Sub TxtSearch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSearch.TextChanged
        ' Index 0 matches the typed text against the number column and shows names in the current
        ' language. Index 1 matches against the name column of the current language.
        If CmbSearch.SelectedIndex = 0 Then
            Clsmain.SearchTabNo8("MainData", If(currentLanguage = "en-Us", "MNameEng", "MName"), "MDCode", "MDCodeID", TxtSearch.Text, "MFrmValue", "20", LisBSearch)
        ElseIf CmbSearch.SelectedIndex = 1 Then
            If currentLanguage = "ar-Sa" Then
                Clsmain.SearchTabNo8("MainData", "MName", "MDCode", "MName", TxtSearch.Text, "MFrmValue", "20", LisBSearch)
            ElseIf currentLanguage = "en-Us" Then
                Clsmain.SearchTabNo8("MainData", "MNameEng", "MDCode", "MNameEng", TxtSearch.Text, "MFrmValue", "20", LisBSearch)
            End If
        End If
    End Sub
    Private Sub TxtUnitNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtUnitNo.KeyPress
        ' Lets through Enter, the zero character, Backspace and digits, and swallows every other
        ' key. For example, '7' is typed, while 'a' and '-' are blocked.
        If (Asc(e.KeyChar) = Keys.Enter) OrElse (Asc(e.KeyChar) = CType(0, Global.System.Windows.Forms.Keys)) OrElse (Asc(e.KeyChar) = Keys.Back) OrElse (IsNumeric(e.KeyChar)) Then
        Else
            e.Handled = True
        End If
    End Sub
    Private Sub TxtUnitNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtUnitNo.TextChanged

    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    Public Function BTNPRINTED()
        Try

            Dim strsql As String = ""
            Dim DS As New Reports.DSReport

            ' The report filter follows the search box: empty text prints every row with MFrmValue
            ' 20. Otherwise the number or the name must start with the typed text.
            If TxtSearch.Text = "" Then
                strsql = "Select * from ViewMainData where MFrmValue=20"
            ElseIf CmbSearch.SelectedIndex = 0 Then
                ' Single quotes are doubled so the text stays inside the N'...' literal. For
                ' example, O'Ha becomes N'O''Ha%'.
                strsql = "Select * from ViewMainData where MFrmValue=20 and MDCodeID  like N'" & TxtSearch.Text.Replace("'", "''") & "%'"
            ElseIf CmbSearch.SelectedIndex = 1 Then
                If currentLanguage = "ar-Sa" Then
                    strsql = "Select * from ViewMainData where MFrmValue=20 and MName  like N'" & TxtSearch.Text.Replace("'", "''") & "%'"
                ElseIf currentLanguage = "en-Us" Then
                    strsql = "Select * from ViewMainData where MFrmValue=20 and MNameEng  like N'" & TxtSearch.Text.Replace("'", "''") & "%'"
                End If
            End If

            Dim ReportPath As String = ""
            If currentLanguage = "ar-Sa" Then
                ' The report file is picked by language from the application folder. Its view name
                ' must match the "ViewMainData" table name passed below.
                ReportPath = Application.StartupPath & "\GroupsProvider.rpt"

            ElseIf currentLanguage = "en-Us" Then
                ReportPath = Application.StartupPath & "\GroupsProviderEng.rpt"


            End If
            Dim RPTView As New Reports.ClsReport
            RPTView.SetvaluesForReport(strsql, DS, ReportPath, "ViewMainData")

            Dim report As New Reports.FrmMainReport
            ' The report window opens without blocking, so the form stays usable while it is
            ' shown.
            report.Show()


        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
    End Function

    Private Sub GroupBox3_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox3.Enter
    End Sub
    Private Sub TxtUnitArb_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtUnitArb.GotFocus
        ' Focusing the Arabic name box switches the keyboard to Arabic input, and the English box
        ' switches it back to English.
        SetKeyboardLanguage("ar-SA")
    End Sub
    Private Sub TxtUnitEng_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtUnitArb.TextChanged

    End Sub
    Private Sub TxtUnitEng_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtUnitEng.GotFocus
        SetKeyboardLanguage("en")
    End Sub
End Class
