' Maintains the MainData rows whose MFrmValue is 11 through a Windows form. A list box filled by
' FillCom or TxtSearch selects a row, and ShowBranches loads that row into the text boxes. The
' New, Edit, Save, Undo and Delete buttons, or their function keys in ProcessCmdKey, drive the
' edit cycle. Field X carries the mode between steps: BTNADDRECORD sets it False so Save inserts,
' and BTNUPDATERECORD sets it True so Save updates. BTNENABLEDTRUE and BtnEnableFalse switch
' between a browsing state with inputs disabled and an editing state with inputs enabled, and
' every return to browsing reapplies permissions and the fyear lock. SAVERECORD, UPDATERECORD,
' DELETEDRECORD and ShowBranches each open their own connection from SqlConstring.
Imports System.Data.SqlClient
Imports Classes
Public Class FrmGroupsAsset
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Mode flag read by BTNSAVEANDUPDATERECORD and Validations: False after BTNADDRECORD selects
    ''' the insert path, and True after BTNUPDATERECORD selects the update path.
    ''' </summary>
    Dim X As Boolean = True
    Dim ClsPer As New ClsPermissions

    ''' <summary>
    ''' PermissionString is loaded before BTNENABLEDTRUE runs, because that method's
    ''' SetThisFormPermissions call reads it.
    ''' </summary>
    Private Sub FrmGroupsAsset_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If currentLanguage = "ar-Sa" Then
        ElseIf currentLanguage = "en-Us" Then
            ' In English mode the controls inside each group box are mirrored horizontally.
            Call flipflop()
        End If

        ' Index 1 makes TxtSearch_TextChanged and BTNPRINTED search by name, and index 0 makes
        ' them search by number.
        CmbSearch.SelectedIndex = 1
        Call FillCom()

        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)

        Call BTNENABLEDTRUE()
        Call SetThisFormPermissions()
        Call ArchiveFiles()
        ' Loads the row that the freshly filled list has selected, so the fields are populated
        ' when the form opens.
        Call LisBSearch_SelectedIndexChanged(sender, e)

    End Sub

    ''' <summary>
    ''' Mirrors each direct child of every top-level GroupBox across the box's width and keeps its
    ''' Top. Example: with a box width of 300, a child at Left 20 with width 100 moves to Left
    ''' 300-(20+100)=180. Controls nested deeper, or placed outside group boxes, are not moved.
    ''' </summary>
    Sub flipflop()
        Dim fliposc As Control
        Dim flipopt As Control

        For Each fliposc In Me.Controls
            If TypeOf fliposc Is GroupBox Then

                For Each flipopt In fliposc.Controls
                    With flipopt

                        .Location = New System.Drawing.Point(Val(fliposc.Width - (flipopt.Left + flipopt.Width)), flipopt.Top)

                    End With
                Next
            End If

        Next
    End Sub

    ''' <summary>
    ''' When the global fyear is True, every editing button is disabled regardless of permissions.
    ''' Callers run it after SetThisFormPermissions so that it overrides whatever that method
    ''' enabled.
    ''' </summary>
    Sub ArchiveFiles()
        If fyear = True Then

            BtnUndo.Enabled = False
            BtnSave.Enabled = False
            BtnNew.Enabled = False
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Each button's state comes from the loaded PermissionString and overrides the blanket True
    ''' set by BTNENABLEDTRUE. Exit, Undo and Save are left untouched here.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        BtnNew.Enabled = ClsPer.HasPermission(PermissionString, ePermissions.AssetUnitNew)
        BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, ePermissions.AssetUnitEdit)
        BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, ePermissions.AssetUnitDelete)
        BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, ePermissions.AssetUnitPrint)
    End Sub

    ''' <summary>
    ''' Refills LisBSearch from MainData rows with MFrmValue 11, showing the Arabic or English name
    ''' column by language with MDCode as the value. Any other language leaves the list as it was.
    ''' </summary>
    Sub FillCom()
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX6("MainData", "MName", "MDCode", "MFrmValue", "11", LisBSearch)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("MainData", "MNameEng", "MDCode", "MFrmValue", "11", LisBSearch)
        End If
    End Sub
    ''' <summary>
    ''' Blanks the text of TextBox and ComboBox controls on the form and one level inside its
    ''' containers. Controls nested deeper than that keep their text.
    ''' </summary>
    Private Sub CLEARDATA()
        For Each objErosol As Object In Me.Controls
            With objErosol

                If TypeOf (objErosol) Is TextBox Or TypeOf (objErosol) Is ComboBox Then
                    objErosol.Text = ""
                End If

            End With
            For Each objErosolInAForEach As Control In objErosol.Controls
                If TypeOf (objErosolInAForEach) Is TextBox Or TypeOf (objErosolInAForEach) Is ComboBox Then
                    With objErosolInAForEach
                        .Text = ""
                    End With
                End If
            Next
        Next

    End Sub

    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        Call BTNADDRECORD()
    End Sub
    ''' <summary>
    ''' Starts insert mode: X becomes False so the next Save goes to SAVERECORD, and the number
    ''' field becomes editable. TxtUnitID and TxtUnitNo are prefilled from Clsmain's MaxRecord
    ''' helpers, with the number scoped to MFrmValue 11, and the user may still change TxtUnitNo
    ''' before saving.
    ''' </summary>
    Sub BTNADDRECORD()
        X = False
        Call CLEARDATA()
        Call BtnEnableFalse()
        TxtUnitNo.ReadOnly = False
        TxtUnitID.Text = Clsmain.MaxRecord2("MainData", "MDCode")
        TxtUnitNo.Text = Clsmain.MaxRecord4("MainData", "MDCodeID", "MFrmValue", 11)
        TxtUnitArb.Focus()
    End Sub
    ''' <summary>
    ''' Disables every TextBox, ComboBox and Panel at any depth, recursing into children before
    ''' checking the control itself. It then re-enables the search box and its mode selector so
    ''' browsing keeps working.
    ''' </summary>
    Sub EnableFalseTextBox(ByVal root As Control)
        For Each c As Control In root.Controls
            EnableFalseTextBox(c)
            If TypeOf (c) Is TextBox Then
                DirectCast(c, TextBox).Enabled = False
            End If
            If TypeOf (c) Is ComboBox Then
                DirectCast(c, ComboBox).Enabled = False
            End If
            If TypeOf (c) Is Panel Then
                DirectCast(c, Panel).Enabled = False
            End If
        Next
        TxtSearch.Enabled = True
        CmbSearch.Enabled = True

    End Sub
    ''' <summary>
    ''' Counterpart of EnableFalseTextBox that enables the same control types at every depth.
    ''' </summary>
    Sub EnableTrueTextBox(ByVal root As Control)
        For Each c As Control In root.Controls
            EnableTrueTextBox(c)
            If TypeOf (c) Is TextBox Then
                DirectCast(c, TextBox).Enabled = True
            End If
            If TypeOf (c) Is ComboBox Then
                DirectCast(c, ComboBox).Enabled = True
            End If
            If TypeOf (c) Is Panel Then
                DirectCast(c, Panel).Enabled = True
            End If
        Next
        TxtSearch.Enabled = True
        CmbSearch.Enabled = True

    End Sub
    ''' <summary>
    ''' Browse state: Save and Undo are off, the other buttons are on, and inputs are disabled.
    ''' Permissions and the fyear lock are applied last, so they can turn buttons back off.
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
        Call EnableFalseTextBox(Me)
        Call SetThisFormPermissions()
        Call ArchiveFiles()
    End Sub
    ''' <summary>
    ''' Edit state: only Save and Undo stay usable, the list is locked so the loaded row cannot
    ''' change mid-edit, and inputs are enabled.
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
        Call EnableTrueTextBox(Me)
    End Sub
    ''' <summary>
    ''' Nothing is written unless Validations passes, and X then picks insert or update.
    ''' </summary>
    Private Sub BTNSAVEANDUPDATERECORD()
        If Validations() = True Then
            If X = False Then
                Call SAVERECORD()
            ElseIf X = True Then
                Call UPDATERECORD()
            End If
        End If
    End Sub
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()
    End Sub

    ''' <summary>
    ''' Copies the name typed in the current language into the other-language field when that field
    ''' is blank. Example: in ar-Sa with TxtUnitEng blank, the Arabic name is copied into
    ''' TxtUnitEng, so both name columns are stored.
    ''' </summary>
    Sub TestLanguege()
        If currentLanguage = "ar-Sa" And TxtUnitEng.Text.Trim() = "" Then
            TxtUnitEng.Text = TxtUnitArb.Text
        ElseIf currentLanguage = "en-Us" And TxtUnitArb.Text.Trim() = "" Then
            TxtUnitArb.Text = TxtUnitEng.Text
        End If
    End Sub
    ''' <summary>
    ''' Stops at the first failed check, showing a message, focusing the field and returning False.
    ''' The checks run in this order: the number is present, the name in the current language is
    ''' present, the number is unused under MFrmValue 11 (on insert only), and a GetCountNot7 lookup
    ''' on the name, also given the number, returns "0".
    ''' </summary>
    Function Validations() As Boolean
        TestLanguege()

        Validations = True

        If TxtUnitNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectNoN"), Clsmain.GetMsg("HeaderRepN"))

            TxtUnitNo.Focus()
            Validations = False
            Exit Function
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

        ' Only inserts check the number against existing rows. On an update the row's own number
        ' is already stored, so this count would find it.
        If X = False Then
            If Clsmain.GetCount5("MainData", "MDCodeID", TxtUnitNo.Text, "MFrmValue", "11") = "0" Then


            Else
                MessageBox.Show(Clsmain.GetMsg("NoFoundN"), Clsmain.GetMsg("HeaderRepN"))

                TxtUnitNo.Focus()
                Validations = False
                Exit Function
            End If
        End If

        If currentLanguage = "ar-Sa" Then
            If Clsmain.GetCountNot7("MainData", "MName", TxtUnitArb.Text, "MFrmValue", "11", "MDCodeID", TxtUnitNo.Text) = "0" Then

            Else
                MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))

                TxtUnitArb.Focus()

                Validations = False
            End If
        ElseIf currentLanguage = "en-Us" Then
            If Clsmain.GetCountNot7("MainData", "MNameEng", TxtUnitEng.Text, "MFrmValue", "11", "MDCodeID", TxtUnitNo.Text) = "0" Then

            Else
                MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))

                TxtUnitEng.Focus()
                Validations = False
            End If
        Else
        End If
    End Function
    ''' <summary>
    ''' Inserts through Insert_MainDataBasic with parameters addressed by position, so the order of
    ''' the Add calls must match the index assignments below. Text values assigned to Int parameters
    ''' are converted when the command executes, and a conversion error lands in the Catch.
    ''' </summary>
    Sub SAVERECORD()

        Dim con As New SqlConnection
        con.ConnectionString = SqlConstring
        con.Open()
        Dim cmd As New SqlCommand
        cmd.Connection = con
        cmd.CommandType = CommandType.StoredProcedure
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

            cmd.Parameters(0).Value = TxtUnitID.Text
            cmd.Parameters(1).Value = TxtUnitNo.Text
            cmd.Parameters(2).Value = BranchID
            cmd.Parameters(3).Value = TxtUnitArb.Text
            cmd.Parameters(4).Value = TxtUnitNotes.Text
            ' MFrmValue is fixed at 11 and MAccID at 0 for every row this form writes.
            cmd.Parameters(5).Value = 11
            cmd.Parameters(6).Value = 0
            cmd.Parameters(7).Value = TxtUnitEng.Text

            Dim result As Integer = cmd.ExecuteNonQuery()
            ' SaveAllTransfer runs right after execution and before result is checked. It receives
            ' 0 here, 1 in UPDATERECORD and 2 in DELETEDRECORD.
            Clsmain.SaveAllTransfer("إضافة مجموعة أصل", 85, 0, Me.TxtUnitNo.Text, 0)
            ' Only a positive affected-row count returns the form to browse mode and reloads the
            ' list; otherwise the form stays in edit mode.
            If result > 0 Then
                TxtUnitNo.ReadOnly = True

                Call BTNENABLEDTRUE()
                Call FillCom()
            End If

        Catch ex As System.Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
        cmd.Dispose()
        con.Close()
    End Sub

    ''' <summary>
    ''' Uses the same parameter layout as SAVERECORD but calls Update_MainDataBasic, keyed by
    ''' TxtUnitID and TxtUnitNo as ShowBranches loaded them.
    ''' </summary>
    Sub UPDATERECORD()
        Dim con As New SqlConnection
        con.ConnectionString = SqlConstring
        con.Open()
        Dim cmd As New SqlCommand
        cmd.Connection = con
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


            cmd.Parameters(0).Value = TxtUnitID.Text
            cmd.Parameters(1).Value = TxtUnitNo.Text
            cmd.Parameters(2).Value = BranchID
            cmd.Parameters(3).Value = TxtUnitArb.Text
            cmd.Parameters(4).Value = TxtUnitNotes.Text
            cmd.Parameters(5).Value = 11
            cmd.Parameters(6).Value = 0
            cmd.Parameters(7).Value = TxtUnitEng.Text


            Dim result As Integer = cmd.ExecuteNonQuery()
            Clsmain.SaveAllTransfer("تعديل مجموعة أصل", 85, 1, Me.TxtUnitNo.Text, 0)
            If result > 0 Then
                TxtUnitNo.ReadOnly = True

                Call BTNENABLEDTRUE()
                ' The list position is saved before FillCom refills the list and restored
                ' afterwards. It points at the edited row only if the refill keeps the same order.
                Dim SeachNow As Integer = LisBSearch.SelectedIndex
                Call FillCom()
                LisBSearch.SelectedIndex = SeachNow
            End If

        Catch ex As System.Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
        cmd.Dispose()
        con.Close()
    End Sub
    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        Call BTNUPDATERECORD()
    End Sub
    ''' <summary>
    ''' Requires a loaded row. Without the LISTEditMainDatas permission, FrmConfimPasswordPIN is
    ''' shown modally and a P of 0 cancels. Only after these checks does X become True and the form
    ''' enter edit mode.
    ''' </summary>
    Sub BTNUPDATERECORD()
        If TxtUnitNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditN"), Clsmain.GetMsg("HeaderRepN"))

            Exit Sub
        End If

        If Not ClsPer.HasPermission(PermissionString, ePermissions.LISTEditMainDatas) Then
            Dim FrmP As New FrmConfimPasswordPIN
            FrmP.ShowDialog()
            If FrmP.P = 0 Then
                Exit Sub
            End If
        End If
        X = True
        BtnEnableFalse()
    End Sub
    Private Sub BtnUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUndo.Click
        Call BTNUNDORECORD()
    End Sub
    ''' <summary>
    ''' Discards edits by returning to browse mode and reloading the list's selected row from the
    ''' database. A record begun with New is dropped, and the fields show the current selection
    ''' again.
    ''' </summary>
    Sub BTNUNDORECORD()
        Call BTNENABLEDTRUE()
        TxtUnitNo.ReadOnly = True
        ShowBranches(LisBSearch.SelectedValue)
    End Sub
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        Call DELETEDRECORD()
    End Sub
    ''' <summary>
    ''' Enter moves focus like Tab. F2, F3, F4, F5, F6, F8 and Escape run new, edit, print, save,
    ''' undo, delete and close, each only while its button is enabled, so the keys obey the same
    ''' permission and mode state as the buttons. The function returns its default False, so the key
    ''' also continues to normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If

        If keyData = Keys.F8 Then
            If BtnDelete.Enabled Then
                Call DELETEDRECORD()
            Else
            End If
        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled Then
                Call BTNPRINTED()
            Else
            End If
        End If
        If keyData = Keys.F2 Then
            If BtnNew.Enabled Then
                Call BTNADDRECORD()
            Else
            End If
        End If
        If keyData = Keys.F6 Then
            If BtnUndo.Enabled Then
                Call BTNUNDORECORD()
            Else
            End If
        End If
        If keyData = Keys.F3 Then
            If BtnEdit.Enabled Then
                Call BTNUPDATERECORD()
            Else
            End If
        End If
        If keyData = Keys.F5 Then
            If BtnSave.Enabled Then
                Call BTNSAVEANDUPDATERECORD()

            Else
            End If
        End If
        If keyData = Keys.Escape Then
            If BtnExit.Enabled Then
                Me.Close()
            Else
            End If
        End If
    End Function

    ''' <summary>
    ''' Asks for confirmation with No as the default button, then applies the same PIN fallback as
    ''' editing before deleting the row that matches TxtUnitNo and MFrmValue 11.
    ''' </summary>
    Sub DELETEDRECORD()
        Dim str As String


        If TxtUnitNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteN"), Clsmain.GetMsg("HeaderRepN"))

            Exit Sub
        End If

        ' The numeric dialog result is held in a String and compared with vbYes through VB's
        ' implicit conversion.
        str = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)

        If str = vbYes Then

            If Not ClsPer.HasPermission(PermissionString, ePermissions.LISTEditMainDatas) Then
                Dim FrmP As New FrmConfimPasswordPIN
                FrmP.ShowDialog()
                If FrmP.P = 0 Then
                    Exit Sub
                End If
            End If

            Dim con As New SqlConnection
            con.ConnectionString = SqlConstring
            con.Open()
            Dim cmd As New SqlCommand
            cmd.Connection = con
            cmd.CommandType = CommandType.Text
            Try

                cmd.CommandText = "Delete from dbo.MainData   where  MDCodeID =@MDCodeID And MFrmValue=11"
                cmd.Parameters.AddWithValue("@MDCodeID", TxtUnitNo.Text)

                Dim result As Integer = cmd.ExecuteNonQuery()

                ' SaveAllTransfer runs even when no row matched. Clearing the fields and refilling
                ' the list happen only when a row was removed.
                Clsmain.SaveAllTransfer("حذف مجموعة أصل", 85, 2, Me.TxtUnitNo.Text, 0)
                If result > 0 Then
                    Call CLEARDATA()
                    Call FillCom()
                End If
            Catch ex As Exception
                ' Any failure shows the fixed NotDeleteN message rather than the exception text.
                MessageBox.Show(Clsmain.GetMsg("NotDeleteN"), Clsmain.GetMsg("HeaderRepN"))
            End Try
            cmd.Dispose()
            con.Close()
        Else
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Any exception raised while loading the selected row is ignored, so a selection change never
    ''' shows an error.
    ''' </summary>
    Private Sub LisBSearch_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LisBSearch.SelectedIndexChanged
        Try
            ShowBranches(LisBSearch.SelectedValue)
        Catch ex As Exception
        End Try


    End Sub
    ''' <summary>
    ''' Loads the first MainData row with the given MDCode and MFrmValue 11 into the five fields.
    ''' When nothing matches, the fields keep their previous contents. Errors are ignored, and the
    ''' Finally block closes the connection in either case.
    ''' </summary>
    Function ShowBranches(ByVal ValueID As String)
        Dim con As New SqlConnection
        Try
            con.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            cmd.Connection = con
            con.Open()

            cmd.CommandText = "select * from MainData where MDCode =@MDCode And MFrmValue=11"
            cmd.Parameters.AddWithValue("@MDCode", ValueID)

            Dim dr As SqlDataReader
            dr = cmd.ExecuteReader
            If dr.Read Then

                TxtUnitID.Text = dr.Item("MDCode").ToString
                TxtUnitNo.Text = dr.Item("MDCodeID").ToString
                TxtUnitArb.Text = dr.Item("MName").ToString
                TxtUnitEng.Text = dr.Item("MNameeng").ToString
                TxtUnitNotes.Text = dr.Item("MNotes").ToString

            End If
            dr.Close()
            con.Close()
        Catch ex As Exception
        Finally
            con.Close()
        End Try


    End Function
    ''' <summary>
    ''' Both modes are limited to MFrmValue 11 and send their results to LisBSearch through
    ''' SearchTabNo8. Index 0 passes MDCodeID where index 1 passes the name column for the current
    ''' language.
    ''' </summary>
    Private Sub TxtSearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtSearch.TextChanged
        If CmbSearch.SelectedIndex = 0 Then
            Clsmain.SearchTabNo8("MainData", If(currentLanguage = "en-Us", "MNameEng", "MName"), "MDCode", "MDCodeID", TxtSearch.Text, "MFrmValue", 11, LisBSearch)
        ElseIf CmbSearch.SelectedIndex = 1 Then

            If currentLanguage = "ar-Sa" Then
                Clsmain.SearchTabNo8("MainData", "MName", "MDCode", "MName", TxtSearch.Text, "MFrmValue", 11, LisBSearch)
            ElseIf currentLanguage = "en-Us" Then
                Clsmain.SearchTabNo8("MainData", "MNameEng", "MDCode", "MNameEng", TxtSearch.Text, "MFrmValue", 11, LisBSearch)
            End If
        End If
    End Sub
    Private Sub TxtUnitNo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtUnitNo.KeyPress
        ' Accepts only digits plus Enter (13), the null character (0) and Backspace (8). Any other
        ' key is swallowed through Handled, though pasted text is not filtered here.
        If Not (Asc(e.KeyChar) = 13 OrElse Asc(e.KeyChar) = 0 OrElse Asc(e.KeyChar) = 8 OrElse IsNumeric(e.KeyChar)) Then
            e.Handled = True
        End If
    End Sub
    Private Sub TxtUnitNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtUnitNo.TextChanged

    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        Call BTNPRINTED()
    End Sub

    ''' <summary>
    ''' Builds a query on ViewMainData filtered to MFrmValue 11. When TxtSearch has text, the query
    ''' also keeps only values starting with it in the column chosen by CmbSearch. It then passes
    ''' the query and a language-specific .rpt path to ClsReport and shows the report form. Single
    ''' quotes are doubled, so typing it's gives N'it''s%'.
    ''' </summary>
    Function BTNPRINTED()
        Try
            Dim str As String
            str = ""
            Dim RPT As New Reports.DSReport
            If TxtSearch.Text = "" Then
                str = "Select * from ViewMainData where MFrmValue=11"
            ElseIf CmbSearch.SelectedIndex = 0 Then
                str = "Select * from ViewMainData where MFrmValue=11 and MDCodeID  like N'" & TxtSearch.Text.Replace("'", "''") & "%'"
            ElseIf CmbSearch.SelectedIndex = 1 Then
                If currentLanguage = "ar-Sa" Then
                    str = "Select * from ViewMainData where MFrmValue=11 and MName  like N'" & TxtSearch.Text.Replace("'", "''") & "%'"
                ElseIf currentLanguage = "en-Us" Then
                    str = "Select * from ViewMainData where MFrmValue=11 and MNameEng  like N'" & TxtSearch.Text.Replace("'", "''") & "%'"
                End If
            End If

            Dim ReportName = ""
            If currentLanguage = "ar-Sa" Then
                ReportName = System.Windows.Forms.Application.StartupPath & "\GroupsAssets.rpt"
            ElseIf currentLanguage = "en-Us" Then
                ReportName = System.Windows.Forms.Application.StartupPath & "\GroupsAssetsEng.rpt"
            End If

            Dim Clr As New Reports.ClsReport
            Clr.SetvaluesForReport(str, RPT, ReportName, "ViewMainData")
            Dim frm As New Reports.FrmMainReport
            frm.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
    End Function

    Private Sub TxtUnitArb_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtUnitArb.GotFocus
        ' Switches the keyboard input language to Arabic whenever the Arabic name field gains
        ' focus.
        SetKeyboardLanguage("ar-SA")
    End Sub

    Private Sub TxtUnitEng_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtUnitArb.TextChanged

    End Sub

    Private Sub TxtUnitEng_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtUnitEng.GotFocus
        ' Switches the keyboard input language to English whenever the English name field gains
        ' focus.
        SetKeyboardLanguage("en")
    End Sub
End Class
