' Maintains the MainData rows with MFrmValue 2 in Arabic or English, using a list, edit fields,
' toolbar buttons and matching function keys. Selecting a list entry passes its MDCode to
' ShowBranches, which fills the fields. New or Edit set the field X to choose insert or update and
' unlock the fields, and Save runs Validations before SAVERECORD or UPDATERECORD. Each insert,
' update or delete is logged through Clsmain.SaveAllTransfer and then reloads the list with
' FillCom. View-mode button states come from BTNENABLEDTRUE, which applies permissions and the
' FYear lock last; edit mode comes from BtnEnableFalse. A row can point at another row through
' PerNo, which is picked in FrmTreeGroups.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports Microsoft.Win32
Imports System.Windows.Forms
Imports VB = Microsoft.VisualBasic
Imports Classes
Imports Reports
Public Class FrmGroups
    ''' <summary>
    ''' Every list fill, lookup, message text and audit call in this form goes through this one
    ''' helper instance.
    ''' </summary>
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Save-mode flag. BTNADDRECORD sets it False so that BTNSAVEANDUPDATERECORD inserts, and
    ''' BTNUPDATERECORD sets it True so that it updates. Validations runs the number-exists check
    ''' only while it is False. It starts as True, so a Save without New takes the update path.
    ''' </summary>
    Dim X As Boolean = True
    ''' <summary>
    ''' Checks PermissionString against numeric codes for SetThisFormPermissions and for the PIN
    ''' fallback in edit and delete.
    ''' </summary>
    Dim ClsPer As New ClsPermissions
    ''' <summary>
    ''' The order of these steps matters. Controls are mirrored and the list filled before the
    ''' permission string is read. BTNENABLEDTRUE turns the buttons on, so SetThisFormPermissions
    ''' and ArchiveFiles must run after it to switch some off again. Last, the current list
    ''' selection is loaded into the fields.
    ''' </summary>
    Private Sub FrmGroups_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The Arabic UI keeps the layout unchanged; only the English UI mirrors the controls.
        If currentLanguage = "ar-Sa" Then
        Else
            If currentLanguage = "en-Us" Then
                Call flipflop()
            End If
        End If
        ' Index 1 makes the search box match on names; index 0 would match on numbers (see
        ' TxtSearch_TextChanged).
        CmbSearch.SelectedIndex = 1
        FillCom()
        ' PermissionString must be filled before SetThisFormPermissions runs, because that method
        ' sets the button states from this value.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        Call BTNENABLEDTRUE()
        Call SetThisFormPermissions()
        Call ArchiveFiles()
        Call LisBSearch_SelectedIndexChanged(sender, e)
    End Sub

    ''' <summary>
    ''' Mirrors each control inside every top-level GroupBox horizontally. Example: a control at
    ''' Left 10 with Width 50 in a 300-wide box moves to Left 300 - (10 + 50) = 240. Controls placed
    ''' directly on the form, or nested deeper than a group box's direct children, are not moved.
    ''' </summary>
    Public Sub flipflop()
        Dim c As Control
        Dim p As Control
        For Each c In Controls
            If TypeOf c Is GroupBox Then
                For Each p In c.Controls
                    With p

                        .Location = New Point(Val(c.Width - (p.Left + p.Width)), p.Top)
                    End With
                Next
            End If
        Next c


    End Sub

    ''' <summary>
    ''' Locks every editing button when FYear is True. It runs after the permission step, so this
    ''' lock overrides any granted permission.
    ''' </summary>
    Public Sub ArchiveFiles()
        If FYear = True Then
            BtnUndo.Enabled = False
            BtnSave.Enabled = False
            BtnNew.Enabled = False
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Each of these four buttons follows one permission code. Save, Undo and Exit are not set
    ''' here.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        BtnNew.Enabled = ClsPer.HasPermission(PermissionString, 121)
        BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 122)
        BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, 123)
        BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, 124)
    End Sub
    
    ''' <summary>
    ''' Refills LisBSearch with MFrmValue 2 rows, using the name column for the current language and
    ''' passing MDCode. ShowBranches later looks rows up by MDCode using the list's SelectedValue.
    ''' </summary>
    Sub FillCom()
        If currentLanguage = "ar-Sa" Then
            Call Clsmain.FILLCOMBOBOX6("MainData", "MName", "MDCode", "MFrmValue", "2", LisBSearch)
        ElseIf currentLanguage = "en-Us" Then
            Call Clsmain.FILLCOMBOBOX6("MainData", "MNameEng", "MDCode", "MFrmValue", "2", LisBSearch)
        End If
    End Sub
    ''' <summary>
    ''' Reaches only the form's own controls and their direct children; text boxes or combos nested
    ''' deeper keep their text.
    ''' </summary>
    Private Sub CLEARDATA()
        ' CLEAR DATA IN EACH CONTROL IN TEXTBOX  OR COMBO BOX
        For Each ctrl In Me.Controls
            With ctrl
                If TypeOf ctrl Is TextBox Or TypeOf ctrl Is ComboBox Then .Text = ""
                For Each p As Control In ctrl.Controls
                    With p
                        If TypeOf p Is TextBox Or TypeOf p Is ComboBox Then .Text = ""

                    End With
                Next
            End With
        Next
    End Sub

    Private Sub BtnNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        Call BTNADDRECORD()
    End Sub
    ''' <summary>
    ''' Enters insert mode. X = False routes the next Save to SAVERECORD, and the fields are cleared
    ''' and unlocked. TxtUnitID (saved as MDCode) and TxtUnitNo (saved as MDCodeID) are prefilled
    ''' from Clsmain. The number box is editable only in this mode.
    ''' </summary>
    Sub BTNADDRECORD()
        X = False
        Call CLEARDATA()
        Call BtnEnableFalse()
        TxtUnitNo.ReadOnly = False
        TxtUnitID.Text = Clsmain.MaxRecord2("MainData", "MDCode")
        TxtUnitNo.Text = Clsmain.MaxRecord4("MainData", "MDCodeID", "MFrmValue", 2)
        ' SAVERECORD writes the combo index into MNotes, so a new record starts with index 0.
        CmbActive.SelectedIndex = 0
        TxtUnitArb.Focus()
    End Sub
    ''' <summary>
    ''' Walks the control tree depth-first, disabling every text box, combo box and panel. It then
    ''' re-enables the two search controls so that browsing still works in view mode.
    ''' </summary>
    Sub EnableFalseTextBox(ByVal root As Control)
        For Each ctrl As Control In root.Controls
            Call EnableFalseTextBox(ctrl)
            If TypeOf ctrl Is TextBox Then CType(ctrl, TextBox).Enabled = False
            If TypeOf ctrl Is ComboBox Then CType(ctrl, ComboBox).Enabled = False
            If TypeOf ctrl Is Panel Then CType(ctrl, Panel).Enabled = False
        Next
        TxtSearch.Enabled = True
        CmbSearch.Enabled = True
    End Sub
    ''' <summary>
    ''' Does the same walk as EnableFalseTextBox but enables the controls; it runs when New or Edit
    ''' unlocks the fields.
    ''' </summary>
    Sub EnableTrueTextBox(ByVal root As Control)

        For Each ctrl As Control In root.Controls
            Call EnableTrueTextBox(ctrl)
            If TypeOf ctrl Is TextBox Then CType(ctrl, TextBox).Enabled = True
            If TypeOf ctrl Is ComboBox Then CType(ctrl, ComboBox).Enabled = True
            If TypeOf ctrl Is Panel Then CType(ctrl, Panel).Enabled = True
        Next
        TxtSearch.Enabled = True
        CmbSearch.Enabled = True
    End Sub
    ''' <summary>
    ''' View mode: fields are locked and the action buttons are turned on. Permissions and the FYear
    ''' lock are then reapplied, because the lines above enabled every action button regardless of
    ''' rights.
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
        BtnBrowse.Enabled = False
        Call EnableFalseTextBox(Me)
        Call SetThisFormPermissions()
        Call ArchiveFiles()
    End Sub
    ''' <summary>
    ''' Edit mode: only Save and Undo stay actionable. The list and Exit are locked so that the
    ''' selection cannot change mid-edit, and BtnBrowse opens for picking the linked row.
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
        BtnBrowse.Enabled = True
        Call EnableTrueTextBox(Me)
    End Sub
    ''' <summary>
    ''' Nothing is written unless Validations passes; X then chooses insert or update.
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
        Call BTNSAVEANDUPDATERECORD()
    End Sub
    ''' <summary>
    ''' Copies the current-language name into a blank name box for the other language, so both name
    ''' columns receive a value on save. Example: in the Arabic UI with an empty English box, the
    ''' Arabic name is copied across.
    ''' </summary>
    Sub TestLanguege()
        If currentLanguage = "ar-Sa" And TxtUnitEng.Text.Trim = "" Then
            TxtUnitEng.Text = TxtUnitArb.Text
        ElseIf currentLanguage = "en-Us" And TxtUnitArb.Text.Trim = "" Then
            TxtUnitArb.Text = TxtUnitEng.Text
        End If
    End Sub
    ''' <summary>
    ''' Checks run in order, and the first failure shows a message, focuses the field and returns
    ''' False. The checks are: number present, current-language name present, number not already in
    ''' use (insert only), name not duplicated, and TxtUnitID not equal to TxtMainNo. Counts from
    ''' Clsmain are compared with the string "0"; any other result blocks saving.
    ''' </summary>
    Function Validations() As Boolean
        Call TestLanguege()
        Validations = True
        If TxtUnitNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectNoN"), Clsmain.GetMsg("HeaderRepN"))
            TxtUnitNo.Focus()
            Validations = False
            Exit Function

        ElseIf currentLanguage = "ar-Sa" Then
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
        '' Check Class if Exist
        If X = False Then
            ' This check runs only in insert mode, since an edited record already owns its number.
            If Clsmain.GetCount5("MainData", "MDCodeID", TxtUnitNo.Text, "MFrmValue", "2") = "0" Then
            Else
                MessageBox.Show(Clsmain.GetMsg("NoFoundN"), Clsmain.GetMsg("HeaderRepN"))
                TxtUnitNo.Focus()
                Validations = False
                Exit Function
            End If
        End If
        '' Check Class Name If Duplicated 
        If currentLanguage = "ar-Sa" Then
            ' The name check runs in both insert and update mode and passes the current number as
            ' an extra argument.
            If Clsmain.GetCountNot7("MainData", "MName", TxtUnitArb.Text, "MFrmValue", "2", "MDCodeID", TxtUnitNo.Text) = "0" Then
            Else
                MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
                TxtUnitArb.Focus()
                Validations = False
                Exit Function
            End If
        ElseIf currentLanguage = "en-Us" Then
            If Clsmain.GetCountNot7("MainData", "MNameEng", TxtUnitEng.Text, "MFrmValue", "2", "MDCodeID", TxtUnitNo.Text) = "0" Then
            Else
                MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
                TxtUnitEng.Focus()
                Validations = False
                Exit Function
            End If
        End If
        ' TxtMainNo holds the MDCode picked through BtnBrowse, which is saved as PerNo. If it
        ' equals this row's own MDCode, the row would point at itself.
        If TxtUnitID.Text = TxtMainNo.Text Then
            MessageBox.Show(Clsmain.GetMsg("NotGroupItem"), Clsmain.GetMsg("HeaderRepN"))
            TxtUnitArb.Focus()
            Validations = False
        Else
        End If
    End Function
    ''' <summary>
    ''' Inserts one MainData row from the form fields. If a row was written, it returns to view mode
    ''' and reloads the list. The connection is opened before the Try, so a failure to open is not
    ''' caught here.
    ''' </summary>
    Sub SAVERECORD()
        Dim Conn As New SqlConnection
        Conn.ConnectionString = SqlConstring
        Conn.Open()
        Dim Cmd As New SqlCommand
        Cmd.Connection = Conn
        Cmd.CommandType = CommandType.Text
        Try
            Cmd.CommandText = "INSERT INTO [dbo].[MainData]([MDCode],[MDCodeID],[MBranchID],[MName],[MNotes],[MFrmValue],[MAccID],[PerNo],[MNameEng]) VALUES  (@MDCode, @MDCodeID,@MBranchID,@MName, @MNotes, @MFrmValue, @MAccID,@PerNo,@MNameEng)"
            Cmd.Parameters.Add("@MDCode", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@MDCodeID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@MBranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@MName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@MNotes", SqlDbType.NText).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@MFrmValue", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@MAccID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@PerNo", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@MNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input

            ' Values are set by index, so they must stay in the same order as the Add calls above:
            ' 0 is MDCode and 8 is MNameEng.
            Cmd.Parameters(0).Value = TxtUnitID.Text
            Cmd.Parameters(1).Value = TxtUnitNo.Text
            Cmd.Parameters(2).Value = BranchID
            Cmd.Parameters(3).Value = TxtUnitArb.Text
            ' The combo index is stored in MNotes, and ShowBranches reads it back into
            ' CmbActive.SelectedIndex.
            Cmd.Parameters(4).Value = CmbActive.SelectedIndex
            Cmd.Parameters(5).Value = 2
            Cmd.Parameters(6).Value = 0
            ' Val turns a blank or non-numeric linked number into 0.
            Cmd.Parameters(7).Value = Val(TxtMainNo.Text)
            Cmd.Parameters(8).Value = TxtUnitEng.Text
            Dim Count As Integer = Cmd.ExecuteNonQuery
            ' This log call runs before the row count is checked, so it happens even when nothing
            ' was inserted. The third argument is 0 here, 1 in UPDATERECORD and 2 in
            ' DELETEDRECORD.
            Call Clsmain.SaveAllTransfer("إضافة تصنيف", 2, 0, TxtUnitNo.Text, "0")
            If Count > 0 Then
                TxtUnitNo.ReadOnly = True
                Call BTNENABLEDTRUE()
                Call FillCom()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
        Cmd.Dispose()
        Conn.Close()
    End Sub
    Sub UPDATERECORD()
        Dim Conn As New SqlConnection
        Conn.ConnectionString = SqlConstring
        Conn.Open()
        Dim Cmd As New SqlCommand
        Cmd.Connection = Conn
        Cmd.CommandType = CommandType.Text
        Try
            Cmd.CommandText = "UPDATE [dbo].[MainData] SET [MDCode] = @MDCode,[MDCodeID] = @MDCodeID,[MBranchID] = @MBranchID,[MName] = @MName,[MNotes] = @MNotes,[MFrmValue] = @MFrmValue,[MAccID] = @MAccID,[PerNo]=@PerNo,[MNameEng] = @MNameEng WHERE MDCode= @MDCode"
            Cmd.Parameters.Add("@MDCode", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@MDCodeID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@MBranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@MName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@MNotes", SqlDbType.NText).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@MFrmValue", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@MAccID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@PerNo", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@MNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input

            Cmd.Parameters(0).Value = TxtUnitID.Text
            Cmd.Parameters(1).Value = TxtUnitNo.Text
            Cmd.Parameters(2).Value = BranchID
            Cmd.Parameters(3).Value = TxtUnitArb.Text
            Cmd.Parameters(4).Value = CmbActive.SelectedIndex
            Cmd.Parameters(5).Value = 2
            Cmd.Parameters(6).Value = 0
            Cmd.Parameters(7).Value = Val(TxtMainNo.Text)
            Cmd.Parameters(8).Value = TxtUnitEng.Text
            Dim Count As Integer = Cmd.ExecuteNonQuery
            Call Clsmain.SaveAllTransfer("تعديل تصنيف", 2, 1, TxtUnitNo.Text, "0")
            If Count > 0 Then
                TxtUnitNo.ReadOnly = True
                Call BTNENABLEDTRUE()
                ' FillCom rebuilds the list, so the index is saved and restored to keep the same
                ' position selected after the refill.
                Dim sele As Integer = LisBSearch.SelectedIndex
                Call FillCom()
                LisBSearch.SelectedIndex = sele

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
        Cmd.Dispose()
        Conn.Close()
    End Sub

    Private Sub BtnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        Call BTNUPDATERECORD()
    End Sub
    ''' <summary>
    ''' Edit needs a loaded record. Users without the LISTEditMainDatas permission must get through
    ''' FrmConfimPasswordPIN, and a P of 0 after the dialog cancels the edit. Only after these
    ''' checks is X set to True and the form unlocked.
    ''' </summary>
    Sub BTNUPDATERECORD()
        If TxtUnitNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        Else
            If Not ClsPer.HasPermission(PermissionString, ePermissions.LISTEditMainDatas) Then
                Dim PIN As New Classes.FrmConfimPasswordPIN
                PIN.ShowDialog()
                If PIN.P = 0 Then
                    Exit Sub
                End If
            End If
            X = True
            Call BtnEnableFalse()
        End If
    End Sub

    Private Sub BtnUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUndo.Click
        Call BTNUNDORECORD()
    End Sub
    ''' <summary>
    ''' Discards the edits by returning to view mode and reloading the selected row from the
    ''' database over the fields.
    ''' </summary>
    Sub BTNUNDORECORD()
        Call BTNENABLEDTRUE()
        TxtUnitNo.ReadOnly = True
        Call ShowBranches(LisBSearch.SelectedValue)
    End Sub
    Private Sub BtnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    Private Sub BtnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        Call DELETEDRECORD()
    End Sub
    ''' <summary>
    ''' The shortcuts mirror the buttons: F2 New, F3 Edit, F5 Save, F6 Undo, F8 Delete, F4 Print and
    ''' Esc Exit. Each fires only while its button is enabled, so mode, permission and FYear rules
    ''' apply to keys too. Enter is turned into Tab to move between fields.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If keyData = (Keys.Enter) Then
            SendKeys.Send("{TAB}")

        ElseIf keyData = (Keys.F8) Then
            If BtnDelete.Enabled = True Then
                Call DELETEDRECORD()
            Else
                Exit Function
            End If

        ElseIf keyData = (Keys.F4) Then
            If BtnPrint.Enabled = True Then
                Call BTNPRINTED()
            Else
                Exit Function

            End If
        ElseIf keyData = (Keys.F2) Then

            If BtnNew.Enabled = True Then
                Call BTNADDRECORD()
            Else
                Exit Function
            End If
        ElseIf keyData = (Keys.F6) Then

            If BtnUndo.Enabled = True Then
                Call BTNUNDORECORD()
            Else
                Exit Function
            End If
        ElseIf keyData = (Keys.F3) Then
            If BtnEdit.Enabled = True Then

                Call BTNUPDATERECORD()
            Else
                Exit Function
            End If
        ElseIf keyData = (Keys.F5) Then

            If BtnSave.Enabled = True Then
                Call BTNSAVEANDUPDATERECORD()

            Else
                Exit Function

            End If
        ElseIf keyData = (Keys.Escape) Then
            If BtnExit.Enabled = True Then
                Me.Close()

            Else
                Exit Function
            End If
        End If
    End Function
    ''' <summary>
    ''' Deletes the MainData rows with this MDCodeID and MFrmValue 2. A Yes/No prompt that defaults
    ''' to No comes first, followed by the same PIN fallback as editing. Any database error shows a
    ''' fixed message instead of the exception text.
    ''' </summary>
    Sub DELETEDRECORD()
        If TxtUnitNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If

        Dim msg As String
        msg = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
        If msg = vbYes Then


            If Not ClsPer.HasPermission(PermissionString, ePermissions.LISTEditMainDatas) Then
                Dim PIN As New Classes.FrmConfimPasswordPIN
                PIN.ShowDialog()
                If PIN.P = 0 Then
                    Exit Sub
                End If
            End If
            Dim Conn As New SqlConnection
            Conn.ConnectionString = SqlConstring
            Conn.Open()
            Dim Cmd As New SqlCommand
            Cmd.Connection = Conn
            Cmd.CommandType = CommandType.Text
            Try
                Cmd.CommandText = "Delete from dbo.MainData   where  MDCodeID =@MDCodeID And MFrmValue=2"
                ' The WHERE clause matches on MDCodeID, taken from TxtUnitNo, whereas ShowBranches
                ' and UPDATERECORD match on MDCode.
                Cmd.Parameters.AddWithValue("@MDCodeID", TxtUnitNo.Text)
                Dim Count As Integer = Cmd.ExecuteNonQuery
                Call Clsmain.SaveAllTransfer("حذف تصنيف", 2, 2, TxtUnitNo.Text, "0")
                ' Only a delete that removed a row clears the fields and reloads the list; the log
                ' call above runs either way.
                If Count > 0 Then
                    Call CLEARDATA()
                    Call FillCom()
                End If
            Catch ex As Exception
                MessageBox.Show(Clsmain.GetMsg("NotDeleteN"), Clsmain.GetMsg("HeaderRepN"))
            End Try
            Cmd.Dispose()
            Conn.Close()
        Else
            Exit Sub

        End If
    End Sub
    
    ''' <summary>
    ''' Exceptions are ignored here, so a selection that cannot be loaded leaves the previous values
    ''' in the fields.
    ''' </summary>
    Private Sub LisBSearch_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LisBSearch.SelectedIndexChanged
        Try
            ShowBranches(LisBSearch.SelectedValue)
        Catch ex As Exception
        End Try
    End Sub

    
    ''' <summary>
    ''' Keeps TxtMainCostCenter in step with TxtMainNo, whether the number was set by ShowBranches,
    ''' by BtnBrowse or by typing. If an error occurs, the name box keeps its old text.
    ''' </summary>
    Private Sub TxtMainNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtMainNo.TextChanged
        Try
            If currentLanguage = "ar-Sa" Then
                TxtMainCostCenter.Text = Clsmain.GetEnter6("MainData", "MName", "MFrmValue", "2", "MDCode", TxtMainNo.Text)
            ElseIf currentLanguage = "en-Us" Then
                TxtMainCostCenter.Text = Clsmain.GetEnter6("MainData", "MNameEng", "MFrmValue", "2", "MDCode", TxtMainNo.Text)
            End If
        Catch ex As Exception
        End Try
    End Sub
    
    ''' <summary>
    ''' Loads the row whose MDCode equals ValueID and whose MFrmValue is 2. If no row matches, the
    ''' fields keep their old values. Setting TxtMainNo triggers TxtMainNo_TextChanged, which fills
    ''' the linked name. Errors end the function silently, and Finally closes the connection.
    ''' </summary>
    Public Function ShowBranches(ByVal ValueID As String)
        Dim Conn As New SqlConnection
        Try
            Conn.ConnectionString = SqlConstring
            Dim Cmd As New SqlCommand
            Cmd.Connection = Conn
            Conn.Open()
            Cmd.CommandText = "select * from MainData where MDCode =@MDCode And MFrmValue=2"
            Cmd.Parameters.AddWithValue("@MDCode", ValueID)
            Dim DR As SqlDataReader = Cmd.ExecuteReader
            If DR.Read Then
                TxtUnitID.Text = DR("MDCode").ToString
                TxtUnitNo.Text = DR("MDCodeID").ToString
                TxtUnitArb.Text = DR("MName").ToString
                TxtUnitEng.Text = DR("MNameEng").ToString
                TxtMainNo.Text = Val(DR("PerNo").ToString)
                ' MNotes holds the combo index written by SAVERECORD; an empty value gives index
                ' 0.
                CmbActive.SelectedIndex = Val(DR("MNotes").ToString)
            End If
            DR.Close()
            Conn.Close()
        Catch ex As Exception
            Exit Function
        Finally
            Conn.Close()
        End Try
    End Function
    
    ''' <summary>
    ''' Index 0 searches by number (MDCodeID) and shows the name for the current language. Index 1
    ''' searches the current language's name column. In both cases the results replace the contents
    ''' of LisBSearch.
    ''' </summary>
    Private Sub TxtSearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtSearch.TextChanged
        If CmbSearch.SelectedIndex = 0 Then
            Call Clsmain.SearchTabNo8("MainData", If(currentLanguage = "en-Us", "MNameEng", "MName"), "MDCode", "MDCodeID", TxtSearch.Text, "MFrmValue", "2", LisBSearch)
        ElseIf CmbSearch.SelectedIndex = 1 Then
            If currentLanguage = "ar-Sa" Then
                Call Clsmain.SearchTabNo8("MainData", "MName", "MDCode", "MName", TxtSearch.Text, "MFrmValue", "2", LisBSearch)
            ElseIf currentLanguage = "en-Us" Then
                Call Clsmain.SearchTabNo8("MainData", "MNameEng", "MDCode", "MNameEng", TxtSearch.Text, "MFrmValue", "2", LisBSearch)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Accepts digits, Enter (13), Backspace (8) and code 0 and drops every other typed key, so the
    ''' number box only takes digits from the keyboard.
    ''' </summary>
    Private Sub TxtUnitNo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtUnitNo.KeyPress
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
    ''' Builds a ViewMainData query that treats the search box as a prefix on the same field the
    ''' search mode uses. Single quotes are doubled, so ab'c becomes LIKE N'ab''c%'. An empty search
    ''' box prints every MFrmValue 2 row. The report file is chosen by language.
    ''' </summary>
    Function BTNPRINTED()
        Try
            Dim sql As String = ""
            Dim ds As New DSReport
            If TxtSearch.Text = "" Then
                sql = "Select * from ViewMainData where MFrmValue=2"
            Else
                If CmbSearch.SelectedIndex = 0 Then
                    sql = "Select * from ViewMainData where MFrmValue=2 and MDCodeID  like N'" & TxtSearch.Text.Replace("'", "''") & "%'"
                ElseIf CmbSearch.SelectedIndex = 1 Then
                    If currentLanguage = "ar-Sa" Then
                        sql = "Select * from ViewMainData where MFrmValue=2 and MName  like N'" & TxtSearch.Text.Replace("'", "''") & "%'"
                    ElseIf currentLanguage = "en-Us" Then
                        sql = "Select * from ViewMainData where MFrmValue=2 and MNameEng  like N'" & TxtSearch.Text.Replace("'", "''") & "%'"
                    End If
                End If
            End If
            Dim RPTPATH As String = ""
            If currentLanguage = "ar-Sa" Then
                RPTPATH = Application.StartupPath & "\ClassesIt.rpt"
            ElseIf currentLanguage = "en-Us" Then
                RPTPATH = Application.StartupPath & "\ClassesItEng.rpt"
            End If
            Dim r As New ClsReport
            ' ClsReport receives the query, the dataset, the report path and the table name before
            ' FrmMainReport is shown.
            r.SetvaluesForReport(sql, ds, RPTPATH, "ViewMainData")
            Dim f As New FrmMainReport
            f.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
    End Function

    Private Sub GroupBox3_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox3.Enter

    End Sub

    ''' <summary>
    ''' The keyboard layout follows the field: Arabic for TxtUnitArb and English for TxtUnitEng.
    ''' </summary>
    Private Sub TxtUnitArb_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtUnitArb.GotFocus
        Call SetKeyboardLanguage("ar-SA")
    End Sub

    Private Sub TxtUnitEng_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtUnitArb.TextChanged

    End Sub

    Private Sub TxtUnitEng_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtUnitEng.GotFocus
        Call SetKeyboardLanguage("en")
    End Sub

    ''' <summary>
    ''' After the modal FrmTreeGroups closes, its GroNo becomes the linked number. A value of "0"
    ''' skips the name lookup and the focus move. The lookup repeats what TxtMainNo_TextChanged
    ''' already does when the text changes.
    ''' </summary>
    Private Sub BtnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrowse.Click
        Dim Frm As New FrmTreeGroups
        Frm.ShowDialog()
        TxtMainNo.Text = Frm.GroNo
        If TxtMainNo.Text.ToString <> "0" Then
            If currentLanguage = "ar-Sa" Then
                TxtMainCostCenter.Text = Clsmain.GetEnter6("MainData", "MName", "MFrmValue", "2", "MDCode", TxtMainNo.Text)
            ElseIf currentLanguage = "en-Us" Then
                TxtMainCostCenter.Text = Clsmain.GetEnter6("MainData", "MNameEng", "MFrmValue", "2", "MDCode", TxtMainNo.Text)
            End If
            TxtUnitArb.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Opens the same tree modally for viewing only; nothing is read back from it.
    ''' </summary>
    Private Sub BtnBrowseTree_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrowseTree.Click
        Dim Frm As New FrmTreeGroups
        Frm.ShowDialog()
      
    End Sub
End Class
