' Maintains the MainData rows whose MFrmValue is 1, using a form that switches between a browse
' mode and an edit mode. Load fills the search list, reads the user's permission string and enters
' browse mode. Picking an entry in the list loads that row into the text boxes through
' ShowBranches. New and Edit switch to edit mode and set the field X, which Save reads to choose
' between the insert and the update stored procedures once Validations passes. Undo and a
' successful save return to browse mode, and delete, search and print use the same MFrmValue
' filter.
Imports System.Data.SqlClient
Imports Classes
Imports Reports
Public Class FrmUnits
    ''' <summary>
    ''' Shared helper object for lookups, list filling, message text and the transfer log used
    ''' throughout the form.
    ''' </summary>
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Edit-mode flag. BTNADDRECORD sets it False and BTNUPDATERECORD sets it True, and both
    ''' BTNSAVEANDUPDATERECORD and Validations branch on it. It starts True, so a save without New
    ''' counts as an update.
    ''' </summary>
    Dim X As Boolean = True
    Dim ClsPer As New ClsPermissions
    Private Sub FrmUnits_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Only "en-Us" mirrors the layout; the Arabic layout is used as designed, and any other
        ' language value leaves it unchanged.
        If currentLanguage = "ar-Sa" Then
        ElseIf currentLanguage = "en-Us" Then
            flipflop()
        End If

        ' Index 1 makes name search the default for TxtSearch_TextChanged and BTNPRINTED; index 0
        ' searches by number.
        CmbSearch.SelectedIndex = 1
        ' The list must be filled before the SelectedIndexChanged call at the end, which loads the
        ' selected row into the fields.
        FillCom()
        ' PermissionString has to be read before BTNENABLEDTRUE, because SetThisFormPermissions
        ' checks it to switch buttons off.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        ' This enables the buttons the permissions allow, and ArchiveFiles runs last so that it
        ' can still lock editing.
        BTNENABLEDTRUE()
        ArchiveFiles()
        LisBSearch_SelectedIndexChanged(sender, e)
    End Sub
    ''' <summary>
    ''' Mirrors each direct child of every top-level GroupBox horizontally. For example, in a
    ''' 400-wide box, a control at Left 20 with Width 100 moves to Left 400 - (20 + 100) = 280.
    ''' Controls outside group boxes, or nested deeper, keep their place.
    ''' </summary>
    Public Sub flipflop()
        For Each D As Control In Me.Controls
            If TypeOf (D) Is GroupBox Then
                For Each DD As Control In D.Controls
                    With DD
                        .Location = New System.Drawing.Point(Val(D.Width - (DD.Left + DD.Width)), DD.Top)
                    End With
                Next
            End If
        Next
    End Sub

    Public Sub ArchiveFiles()
        ' Print and Exit are left as browse mode and the permission check set them, so viewing and
        ' printing still work.
        If FYear = True Then
            BtnUndo.Enabled = False
            BtnSave.Enabled = False
            BtnNew.Enabled = False
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        End If
    End Sub

    Private Sub SetThisFormPermissions()
        ' Each numeric code gates one button. This runs after BTNENABLEDTRUE has set the buttons
        ' to True, so it can only switch them off.
        BtnNew.Enabled = ClsPer.HasPermission(PermissionString, 117)
        BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 118)
        BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, 119)
        BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, 120)
    End Sub

    ''' <summary>
    ''' Fills LisBSearch with the names in the current language, passing MDCode as the value column.
    ''' ShowBranches later queries by that MDCode.
    ''' </summary>
    Public Sub FillCom()
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX6("MainData", "MName", "MDCode", "MFrmValue", "1", LisBSearch)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("MainData", "MNameEng", "MDCode", "MFrmValue", "1", LisBSearch)
        End If
    End Sub

    ''' <summary>
    ''' Clears text boxes and combo boxes at the top level and one level down, such as inside a
    ''' GroupBox. Controls nested deeper keep their text.
    ''' </summary>
    Private Sub CLEARDATA()
        For Each i As Object In Me.Controls
            Dim X As Object = i
            If TypeOf (i) Is TextBox Or TypeOf (i) Is ComboBox Then
                X.Text = ""
            End If
            For Each xi As Control In i.Controls
                If TypeOf (xi) Is TextBox Or TypeOf (xi) Is ComboBox Then
                    With xi
                        .Text = ""
                    End With
                End If
            Next
        Next
    End Sub

    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        BTNADDRECORD()
    End Sub

    Public Sub BTNADDRECORD()
        ' False marks a pending insert, so Save calls SAVERECORD and Validations checks that the
        ' number is unused.
        X = False
        CLEARDATA()
        BtnEnableFalse()
        ' The number is writable only in add mode. Edit mode leaves it read-only, so UPDATERECORD
        ' always targets the number that was loaded.
        TxtUnitNo.ReadOnly = False

        ' Both keys are proposed from the helper's MaxRecord calls. The number is scoped to rows
        ' with MFrmValue 1, and the user may overwrite it before saving.
        TxtUnitID.Text = Clsmain.MaxRecord2("MainData", "MDCode")
        TxtUnitNo.Text = Clsmain.MaxRecord4("MainData", "MDCodeID", "MFrmValue", 1)
        TxtUnitArb.Focus()
    End Sub

    ''' <summary>
    ''' Recurses depth-first, so every TextBox, ComboBox and Panel at any depth is disabled. The
    ''' search box and search combo are then re-enabled, so searching still works in browse mode.
    ''' </summary>
    Public Sub EnableFalseTextBox(ByVal root As Control)
        For Each ctrl As Control In root.Controls
            EnableFalseTextBox(ctrl)
            If TypeOf ctrl Is TextBox Then _
                CType(ctrl, TextBox).Enabled = False
            If TypeOf ctrl Is ComboBox Then _
                CType(ctrl, ComboBox).Enabled = False
            If TypeOf ctrl Is Panel Then _
                CType(ctrl, Panel).Enabled = False
        Next

        TxtSearch.Enabled = True
        CmbSearch.Enabled = True
    End Sub

    ''' <summary>
    ''' Mirror of EnableFalseTextBox, used when entering edit mode. It enables all inputs at any
    ''' depth along with the search controls.
    ''' </summary>
    Public Sub EnableTrueTextBox(ByVal root As Control)
        For Each ctrl As Control In root.Controls
            EnableTrueTextBox(ctrl)
            If TypeOf ctrl Is TextBox Then _
                CType(ctrl, TextBox).Enabled = True
            If TypeOf ctrl Is ComboBox Then _
                CType(ctrl, ComboBox).Enabled = True
            If TypeOf ctrl Is Panel Then _
                CType(ctrl, Panel).Enabled = True
        Next
        TxtSearch.Enabled = True
        CmbSearch.Enabled = True
    End Sub

    ''' <summary>
    ''' Browse mode: Save and Undo are off and the other buttons on, with the list selectable and
    ''' inputs disabled. SetThisFormPermissions runs last so that its results are not overwritten.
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
    End Sub

    ''' <summary>
    ''' Edit mode, the reverse of BTNENABLEDTRUE. The list is disabled so that a new selection
    ''' cannot make ShowBranches overwrite the fields mid-edit.
    ''' </summary>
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
        ' Nothing is written unless Validations returns True. It has already shown a message and
        ' focused the offending box.
        If Validations() Then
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
    ''' Copies the name from the current language into the other name box when that box is blank.
    ''' For example, in "ar-Sa" with an empty English name, TxtUnitEng receives the Arabic text, so
    ''' both columns get a value.
    ''' </summary>
    Public Sub TestLanguege()
        If currentLanguage = "ar-Sa" And TxtUnitEng.Text.Trim = "" Then
            TxtUnitEng.Text = TxtUnitArb.Text
        ElseIf currentLanguage = "en-Us" And TxtUnitArb.Text.Trim = "" Then
            TxtUnitArb.Text = TxtUnitEng.Text
        End If
    End Sub

    ''' <summary>
    ''' Checks run in this order: number present, name in the current language present, number
    ''' unused (add mode only), then name not already used. The first three stop at their first
    ''' failure; the name check is last and only sets the result. For a language other than the two
    ''' handled, only the number checks apply.
    ''' </summary>
    Public Function Validations() As Boolean
        TestLanguege()
        Validations = True
        If TxtUnitNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectNoN"), Clsmain.GetMsg("HeaderRepN"))
            TxtUnitNo.Focus()
            Validations = False
        Else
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
            If X = False Then
                ' The count must come back as the string "0" among MFrmValue 1 rows; any other
                ' result blocks the insert.
                If Clsmain.GetCount5("MainData", "MDCodeID", TxtUnitNo.Text, "MFrmValue", 1) = "0" Then
                Else
                    MessageBox.Show(Clsmain.GetMsg("NoFoundN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtUnitNo.Focus()
                    Validations = False
                    Exit Function
                End If
            End If
            If currentLanguage = "ar-Sa" Then
                ' The current number is passed as well, so the count is given the row being saved.
                ' The result must be "0" for the save to go ahead.
                If Clsmain.GetCountNot7("MainData", "MName", TxtUnitArb.Text, "MFrmValue", 1, "MDCodeID", TxtUnitNo.Text) = "0" Then
                Else
                    MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtUnitArb.Focus()
                    Validations = False
                End If
            ElseIf currentLanguage = "en-Us" Then
                If Clsmain.GetCountNot7("MainData", "MNameEng", TxtUnitEng.Text, "MFrmValue", 1, "MDCodeID", TxtUnitNo.Text) = "0" Then
                Else
                    MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtUnitEng.Focus()
                    Validations = False
                End If
            Else : End If
        End If
    End Function

    ''' <summary>
    ''' Inserts the form's fields through the Insert_MainDataBasic stored procedure, with MFrmValue
    ''' fixed at 1 and MAccID at 0. The parameters are set by position, so their order must match
    ''' the Add calls above.
    ''' </summary>
    Public Sub SAVERECORD()
        Dim Strsql As SqlCommand
        Dim CSQL As New SqlConnection
        CSQL.ConnectionString = SqlConstring
        CSQL.Open()
        Strsql = New SqlCommand
        Strsql.Connection = CSQL
        Strsql.CommandType = CommandType.StoredProcedure
        Try
            Strsql.CommandText = "Insert_MainDataBasic"
            Strsql.Parameters.Add("@MDCode", SqlDbType.Int).Direction = ParameterDirection.Input
            Strsql.Parameters.Add("@MDCodeID", SqlDbType.Int).Direction = ParameterDirection.Input
            Strsql.Parameters.Add("@MBranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            Strsql.Parameters.Add("@MName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            Strsql.Parameters.Add("@MNotes", SqlDbType.NText).Direction = ParameterDirection.Input
            Strsql.Parameters.Add("@MFrmValue", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Strsql.Parameters.Add("@MAccID", SqlDbType.Int).Direction = ParameterDirection.Input
            Strsql.Parameters.Add("@MNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            Strsql.Parameters(0).Value = TxtUnitID.Text
            Strsql.Parameters(1).Value = TxtUnitNo.Text
            Strsql.Parameters(2).Value = BranchID
            Strsql.Parameters(3).Value = TxtUnitArb.Text
            Strsql.Parameters(4).Value = TxtUnitNotes.Text
            Strsql.Parameters(5).Value = 1
            Strsql.Parameters(6).Value = 0
            Strsql.Parameters(7).Value = TxtUnitEng.Text
            Dim effects As Integer = Strsql.ExecuteNonQuery()

            ' The log entry is written whatever the row count, before effects is checked.
            Clsmain.SaveAllTransfer("إضافة وحده", 3, 0, TxtUnitNo.Text, 0)

            ' Browse mode and the list reload happen only when a row was inserted. Otherwise,
            ' including when an exception is caught here, the form stays in edit mode with Save
            ' still enabled.
            If effects > 0 Then
                TxtUnitNo.ReadOnly = True
                BTNENABLEDTRUE()
                FillCom()
            End If
        Catch ex As Exception
        End Try
        Strsql.Dispose()
        CSQL.Close()
    End Sub

    ''' <summary>
    ''' Same parameter layout and positions as SAVERECORD, sent to Update_MainDataBasic. It differs
    ''' only in the log entry, the error message and keeping the list selection.
    ''' </summary>
    Public Sub UPDATERECORD()
        Dim Strsql As SqlCommand
        Dim CSQL As New SqlConnection
        CSQL.ConnectionString = SqlConstring
        CSQL.Open()
        Strsql = New SqlCommand
        Strsql.Connection = CSQL
        Strsql.CommandType = CommandType.StoredProcedure
        Try
            Strsql.CommandText = "Update_MainDataBasic"
            Strsql.Parameters.Add("@MDCode", SqlDbType.Int).Direction = ParameterDirection.Input
            Strsql.Parameters.Add("@MDCodeID", SqlDbType.Int).Direction = ParameterDirection.Input
            Strsql.Parameters.Add("@MBranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            Strsql.Parameters.Add("@MName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            Strsql.Parameters.Add("@MNotes", SqlDbType.NText).Direction = ParameterDirection.Input
            Strsql.Parameters.Add("@MFrmValue", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Strsql.Parameters.Add("@MAccID", SqlDbType.Int).Direction = ParameterDirection.Input
            Strsql.Parameters.Add("@MNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            Strsql.Parameters(0).Value = TxtUnitID.Text
            Strsql.Parameters(1).Value = TxtUnitNo.Text
            Strsql.Parameters(2).Value = BranchID
            Strsql.Parameters(3).Value = TxtUnitArb.Text
            Strsql.Parameters(4).Value = TxtUnitNotes.Text
            Strsql.Parameters(5).Value = 1
            Strsql.Parameters(6).Value = 0
            Strsql.Parameters(7).Value = TxtUnitEng.Text
            Dim effects As Integer = Strsql.ExecuteNonQuery()

            Clsmain.SaveAllTransfer("تعديل وحدة", 3, 1, TxtUnitNo.Text, 0)

            If effects > 0 Then
                TxtUnitNo.ReadOnly = True
                BTNENABLEDTRUE()
                ' This local X is the list position, not the edit-mode field. The position is
                ' saved before FillCom refills the list and restored afterwards, so the edited
                ' entry stays selected.
                Dim X As Integer
                X = LisBSearch.SelectedIndex
                FillCom()
                LisBSearch.SelectedIndex = X
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
        Strsql.Dispose()
        CSQL.Close()
    End Sub

    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        BTNUPDATERECORD()
    End Sub

    Public Sub BTNUPDATERECORD()
        ' An empty number means no row is loaded, so there is nothing to edit.
        If TxtUnitNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If

        ' Without the edit permission, the user must pass the PIN dialog. If its P is 0, the
        ' method returns before edit mode is entered.
        If ClsPer.HasPermission(PermissionString, ePermissions.LISTEditMainDatas) = False Then
            Dim ConFrm As New Classes.FrmConfimPasswordPIN
            ConFrm.ShowDialog()
            If ConFrm.P = 0 Then Exit Sub
        End If

        X = True

        BtnEnableFalse()
    End Sub
    Private Sub BtnUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUndo.Click
        BTNUNDORECORD()
    End Sub

    ''' <summary>
    ''' Cancels an add or edit by returning to browse mode and reloading the selected row from the
    ''' database, which overwrites the typed values. If no row matches, the typed values remain.
    ''' </summary>
    Public Sub BTNUNDORECORD()
        BTNENABLEDTRUE()
        TxtUnitNo.ReadOnly = True
        ShowBranches(LisBSearch.SelectedValue)
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Close()
    End Sub

    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        DELETEDRECORD()
    End Sub

    ''' <summary>
    ''' Enter is turned into Tab, so it moves between fields. Each function key runs the same
    ''' routine as its button, but only while that button is enabled, so shortcuts follow the mode
    ''' and permissions. No return value is assigned, so every path returns False.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If (keyData = System.Windows.Forms.Keys.Enter) Then
            SendKeys.Send("{TAB}")
        End If
        Select Case keyData
            Case System.Windows.Forms.Keys.F8
                If BtnDelete.Enabled = True Then
                    DELETEDRECORD()
                Else
                    Exit Function
                End If
            Case System.Windows.Forms.Keys.F4
                If BtnPrint.Enabled = True Then
                    BTNPRINTED()
                Else
                    Exit Function
                End If
            Case System.Windows.Forms.Keys.F2
                If BtnNew.Enabled = True Then
                    BTNADDRECORD()
                Else
                    Exit Function
                End If
            Case System.Windows.Forms.Keys.F6
                If BtnUndo.Enabled = True Then
                    BTNUNDORECORD()
                Else
                    Exit Function
                End If
            Case System.Windows.Forms.Keys.F3
                If BtnEdit.Enabled = True Then
                    BTNUPDATERECORD()
                Else
                    Exit Function
                End If
            Case System.Windows.Forms.Keys.F5
                If BtnSave.Enabled = True Then
                    BTNSAVEANDUPDATERECORD()
                Else
                    Exit Function
                End If
            Case System.Windows.Forms.Keys.Escape
                If BtnExit.Enabled = True Then
                    Close()
                Else
                    Exit Function
                End If
        End Select
    End Function

    ''' <summary>
    ''' Deletes the row whose MDCodeID is the current number among MFrmValue 1 rows. It first needs
    ''' a loaded number, a Yes answer, and either the edit permission or a passed PIN check.
    ''' </summary>
    Public Sub DELETEDRECORD()
        Dim Str As String
        If TxtUnitNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If

        ' The second button, No, is the default, so pressing Enter does not delete.
        Str = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)

        If Str <> vbYes Then
            Exit Sub
        End If

        If ClsPer.HasPermission(PermissionString, ePermissions.LISTEditMainDatas) = False Then
            Dim ConFrm As New Classes.FrmConfimPasswordPIN
            ConFrm.ShowDialog()
            If ConFrm.P = 0 Then Exit Sub
        End If

        Dim db As New SqlClient.SqlConnection
        db.ConnectionString = SqlConstring
        db.Open()
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = db
        cmd.CommandType = CommandType.Text
        Try
            cmd.CommandText = "Delete from dbo.MainData   where  MDCodeID =@MDCodeID And MFrmValue=1"
            cmd.Parameters.AddWithValue("@MDCodeID", TxtUnitNo.Text)
            Dim effects As Integer = cmd.ExecuteNonQuery()

            Clsmain.SaveAllTransfer("حذف وحدة", 3, 2, TxtUnitNo.Text, 0)

            ' The fields are cleared and the list is refilled only when a row was actually
            ' removed. The log call above runs either way.
            If effects > 0 Then
                CLEARDATA()
                FillCom()
            End If
        Catch ex As Exception
            MessageBox.Show(Clsmain.GetMsg("NotDeleteN"), Clsmain.GetMsg("HeaderRepN"))
        End Try
        cmd.Dispose()
        db.Close()
    End Sub

    ''' <summary>
    ''' Errors while loading the selected row are swallowed, so an empty or invalid selection leaves
    ''' the fields as they were.
    ''' </summary>
    Private Sub LisBSearch_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LisBSearch.SelectedIndexChanged
        Try
            ShowBranches(LisBSearch.SelectedValue)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Loads the row whose MDCode equals ValueID into the five text boxes. If no row matches, the
    ''' boxes keep their old text. The function returns no value, and the connection is closed again
    ''' in Finally whatever the outcome.
    ''' </summary>
    Public Function ShowBranches(ByVal ValueID As String)
        Dim db As New SqlClient.SqlConnection
        Try
            db.ConnectionString = SqlConstring
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = db
            db.Open()
            cmd.CommandText = "select * from MainData where MDCode =@MDCode And MFrmValue=1"
            cmd.Parameters.AddWithValue("@MDCode", ValueID)
            Dim rd As SqlClient.SqlDataReader = cmd.ExecuteReader
            If rd.Read() Then
                TxtUnitID.Text = rd("MDCode").ToString
                TxtUnitNo.Text = rd("MDCodeID").ToString
                TxtUnitArb.Text = rd("MName").ToString
                TxtUnitEng.Text = rd("MNameEng").ToString
                TxtUnitNotes.Text = rd("MNotes").ToString
            End If
            rd.Close()
            db.Close()
        Catch ex As Exception
        Finally
            db.Close()
        End Try
    End Function

    ''' <summary>
    ''' Index 0 filters on the number column MDCodeID while showing names in the current language.
    ''' Index 1 filters on the name column itself. Results go into LisBSearch.
    ''' </summary>
    Private Sub TxtSearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtSearch.TextChanged
        If CmbSearch.SelectedIndex = 0 Then
            Clsmain.SearchTabNo8("MainData", If(currentLanguage = "en-Us", "MNameEng", "MName"), "MDCode", "MDCodeID", TxtSearch.Text, "MFrmValue", 1, LisBSearch)
        ElseIf CmbSearch.SelectedIndex = 1 Then
            If currentLanguage = "ar-Sa" Then
                Clsmain.SearchTabNo8("MainData", "MName", "MDCode", "MName", TxtSearch.Text, "MFrmValue", 1, LisBSearch)
            ElseIf currentLanguage = "en-Us" Then
                Clsmain.SearchTabNo8("MainData", "MNameEng", "MDCode", "MNameEng", TxtSearch.Text, "MFrmValue", 1, LisBSearch)
            End If
        End If
    End Sub

    Private Sub TxtUnitNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtUnitNo.KeyPress
        ' Only digits, Enter (13), Backspace (8) and the null character pass. Any other key, for
        ' example "a", is marked handled and never reaches the box.
        If Asc(e.KeyChar) = 13 OrElse Asc(e.KeyChar) = 0 OrElse Asc(e.KeyChar) = 8 OrElse IsNumeric(e.KeyChar) Then
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub TxtUnitNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtUnitNo.TextChanged

    End Sub

    Private Sub BtnPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub

    ''' <summary>
    ''' Builds a ViewMainData query with the same filter as the current search, picks the report
    ''' file for the current language, passes both to ClsReport and then opens FrmMainReport.
    ''' </summary>
    Public Function BTNPRINTED()
        Try
            Dim mySQL As String = ""
            Dim myDataSet As DSReport = New DSReport
            ' Single quotes are doubled because the search text is placed inside an N'...' literal
            ' with a trailing %, making it a prefix match. For example, O'B becomes O''B%.
            Dim SearchText As String = TxtSearch.Text.Replace("'", "''")
            ' An empty search prints every MFrmValue 1 row, whatever the search mode.
            If TxtSearch.Text = "" Then
                mySQL = "Select * from ViewMainData where MFrmValue=1"

            ElseIf CmbSearch.SelectedIndex = 0 Then
                mySQL = "Select * from ViewMainData where MFrmValue=1 and MDCodeID  like N'" & SearchText & "%'"
            ElseIf CmbSearch.SelectedIndex = 1 Then
                If currentLanguage = "ar-Sa" Then
                    mySQL = "Select * from ViewMainData where MFrmValue=1 and MName  like N'" & SearchText & "%'"
                ElseIf currentLanguage = "en-Us" Then
                    mySQL = "Select * from ViewMainData where MFrmValue=1 and MNameEng  like N'" & SearchText & "%'"
                End If
            End If
            Dim ReportName As String = ""
            If currentLanguage = "ar-Sa" Then
                ReportName = Application.StartupPath & "\Units.rpt"
            ElseIf currentLanguage = "en-Us" Then
                ReportName = Application.StartupPath & "\UnitsEng.rpt"
            End If
            Dim objRpt As New ClsReport
            objRpt.SetvaluesForReport(mySQL, myDataSet, ReportName, "ViewMainData")

            Dim FRM As FrmMainReport = New FrmMainReport
            FRM.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try

    End Function

    Private Sub TxtUnitArb_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtUnitArb.GotFocus
        ' Switches the keyboard to Arabic while the Arabic name has focus; TxtUnitEng switches it
        ' to English.
        SetKeyboardLanguage("ar-SA")
    End Sub

    ''' <summary>
    ''' Despite its name, this handles TxtUnitArb.TextChanged, and its body is empty.
    ''' </summary>
    Private Sub TxtUnitEng_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtUnitArb.TextChanged

    End Sub

    Private Sub TxtUnitEng_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtUnitEng.GotFocus
        SetKeyboardLanguage("en")
    End Sub
End Class
