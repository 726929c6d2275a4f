' Maintains the warehouse rows of the BranchsAndWarehouse table, always those with BWType = 1,
' through a browse/edit form backed by SQL Server. On load, the form applies the language layout
' and fills the search list. It reads the user's permission string and then shows the selected
' record. New and Edit switch the form into an editing state, with the X flag telling Save whether
' to insert or update. Save runs Validations first, which may also create or rename the linked
' TreeAccount entry, and then calls a stored procedure. Selecting an item in LisBSearch reloads
' the text boxes through ShowBranches, keyed by BWCode.
Imports Classes
Imports System.Data.SqlClient
Public Class FrmWarehouse
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Save mode flag: False after New (insert), True after Edit (update). It starts True, so Save
    ''' before any New call updates.
    ''' </summary>
    Dim X As Boolean = True
    Dim ClsPer As New ClsPermissions

    ''' <summary>
    ''' The order matters: BTNENABLEDTRUE enables every button, and the permission and archive
    ''' checks after it then disable some. Running them in reverse would re-enable locked buttons.
    ''' </summary>
    Private Sub FrmWarehouse_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If currentLanguage = "ar-Sa" Then
            'default
        ElseIf currentLanguage = "en-Us" Then
            flipflop()
        End If
        ' Index 1 is name search; index 0 searches by branch number (see TxtSearch_TextChanged).
        CmbSearch.SelectedIndex = 1
        FillCom()
        ' The permission string must be loaded before SetThisFormPermissions and the Edit/Delete
        ' PIN checks read it.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        BTNENABLEDTRUE()
        SetThisFormPermissions()
        ArchiveFiles()
        ' Called by hand so the record for the list's initial selection appears without a click.
        LisBSearch_SelectedIndexChanged(sender, e)
    End Sub
    ''' <summary>
    ''' Mirrors the layout for left-to-right display. Each direct child of a top-level GroupBox gets
    ''' Left = container width − (Left + Width). Example: in a 400-wide box, a child at Left 20 with
    ''' Width 100 moves to 280. Controls outside GroupBoxes and deeper-nested children keep their
    ''' positions.
    ''' </summary>
    Sub flipflop()
        For Each _Control As Control In Me.Controls
            If TypeOf (_Control) Is GroupBox Then
                For Each _ControlCh As Control In _Control.Controls
                    _ControlCh.Location = New Point(Val(_Control.Width - (_ControlCh.Left + _ControlCh.Width)) _
                        , _ControlCh.Top)
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' When FYear is set, all buttons that change data are disabled, leaving browse, print and
    ''' exit. It must run after SetThisFormPermissions, or that method would turn them back on.
    ''' </summary>
    Public Sub ArchiveFiles()
        If FYear Then
            BtnUndo.Enabled = False
            BtnSave.Enabled = False
            BtnNew.Enabled = False
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Each button is enabled only if the permission string holds the given code: 101 New, 102
    ''' Edit, 103 Delete, 104 Print.
    ''' </summary>
    Private Sub SetThisFormPermissions()

        Me.BtnNew.Enabled = ClsPer.HasPermission(PermissionString, 101)
        Me.BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 102)
        Me.BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, 103)
        Me.BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, 104)

    End Sub
    ''' <summary>
    ''' Fills LisBSearch with type-1 rows, showing the Arabic or English name and using BWCode as
    ''' the value. ShowBranches relies on that value.
    ''' </summary>
    Sub FillCom()
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaName", "BWCode", "BWType", "1", LisBSearch)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", "BWType", "1", LisBSearch)
        End If
    End Sub
    ''' <summary>
    ''' Clears text and combo boxes only two levels deep: the form's own controls and their direct
    ''' children. Anything nested deeper keeps its text.
    ''' </summary>
    Private Sub CLEARDATA()
        For Each _Control As Object In Me.Controls
            If TypeOf (_Control) Is TextBox Or TypeOf (_Control) Is ComboBox Then
                CType(_Control, Object).Text = ""
            End If
            For Each cont As Control In _Control.Controls
                If TypeOf (cont) Is TextBox Or TypeOf (cont) Is ComboBox Then
                    cont.Text = ""
                End If
            Next

        Next
    End Sub
    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        BTNADDRECORD()
    End Sub
    ''' <summary>
    ''' Enters insert mode and pre-numbers the new record. Example: if the highest numeric BwCodeID
    ''' among warehouses is 7, the branch number becomes 8. If the first warehouse's account has a
    ''' parent of 0, the account box stays empty (CLEARDATA emptied it). Otherwise it gets the
    ''' highest AccID under that parent plus one.
    ''' </summary>
    Sub BTNADDRECORD()
        X = False
        CLEARDATA()
        BtnEnableFalse()
        TxtBranchNo.ReadOnly = False
            TxtBranchID.Text = Clsmain.MaxRecord2("BranchsAndWarehouse", "BWCode")
            TxtBranchNo.Text = Clsmain.MaxAccount("Select max(CAST(BwCodeID AS  Int)) as D from BranchsAndWarehouse where BWType=1") + 1
            If Clsmain.MaxAccount("Select MainAccountNo from TreeAccount where AccID=(select TOP 1 BWAccID as Max from BranchsAndWarehouse where BWType =1)") = 0 Then
            Else
                TxtAccountNo.Text = Clsmain.MaxAccount(" Select Max(AccID) As Max  from TreeAccount where MainAccountNo=(Select MainAccountNo from TreeAccount where AccID=(select TOP 1 BWAccID as Max from BranchsAndWarehouse where BWType =1))") + 1
            End If
            TxtBranchNameArb.Focus()
    End Sub
    ''' <summary>
    ''' Recurses depth-first, disabling every TextBox, ComboBox and Panel in the tree. The two
    ''' search controls are re-enabled at the end of every level, so searching stays possible in
    ''' browse mode.
    ''' </summary>
    Public Sub EnableFalseTextBox(ByVal root As Control)
        For Each c As Control In root.Controls
            EnableFalseTextBox(c)
            If TypeOf c Is TextBox Then
                CType(c, TextBox).Enabled = False
            End If
            If TypeOf c Is ComboBox Then
                CType(c, ComboBox).Enabled = False
            End If
            If TypeOf c Is Panel Then
                CType(c, Panel).Enabled = False
            End If
        Next
        TxtSearch.Enabled = True
        CmbSearch.Enabled = True
    End Sub
    ''' <summary>
    ''' Same walk as EnableFalseTextBox, but enabling the controls for editing.
    ''' </summary>
    Public Sub EnableTrueTextBox(ByVal root As Control)
        For Each c As Control In root.Controls
            EnableTrueTextBox(c)
            If TypeOf c Is TextBox Then
                CType(c, TextBox).Enabled = True
            End If
            If TypeOf c Is ComboBox Then
                CType(c, ComboBox).Enabled = True
            End If
            If TypeOf c Is Panel Then
                CType(c, Panel).Enabled = True
            End If
        Next
        TxtSearch.Enabled = True
        CmbSearch.Enabled = True
    End Sub
    ''' <summary>
    ''' Browse state: Save/Undo off, the other buttons on (permissions are applied separately),
    ''' inputs locked, and the list usable for picking records.
    ''' </summary>
    Private Sub BTNENABLEDTRUE()
        BtnUndo.Enabled = False
        BtnSave.Enabled = False
        BtnNew.Enabled = True
        BtnEdit.Enabled = True
        BtnExit.Enabled = True
        BtnDelete.Enabled = True
        BtnPrint.Enabled = True
        EnableFalseTextBox(Me)
        LisBSearch.Enabled = True
        TxtSearch.Enabled = True
    End Sub
    ''' <summary>
    ''' Editing state. LisBSearch is disabled so a selection change cannot call ShowBranches and
    ''' overwrite unsaved input. Exit is disabled so only Save or Undo leave this state.
    ''' </summary>
    Private Sub BtnEnableFalse()
        BtnSave.Enabled = True
        BtnUndo.Enabled = True
        BtnNew.Enabled = False
        BtnEdit.Enabled = False
        BtnExit.Enabled = False
        BtnDelete.Enabled = False
        BtnPrint.Enabled = False
        EnableTrueTextBox(Me)
        TxtSearch.Enabled = True
        LisBSearch.Enabled = False
    End Sub
    ''' <summary>
    ''' Nothing is written unless Validations returns True; X then picks insert or update.
    ''' </summary>
    Private Sub BTNSAVEANDUPDATERECORD()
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
    ''' When the name for the other language is blank, it copies the name typed for the current
    ''' language. This way both name columns are always filled on save.
    ''' </summary>
    Sub TestLanguege()
        If currentLanguage = "ar-Sa" And TxtBranchNameEng.Text.Trim = "" Then
            TxtBranchNameEng.Text = TxtBranchNameArb.Text
        ElseIf currentLanguage = "en-Us" And TxtBranchNameArb.Text.Trim = "" Then
            TxtBranchNameArb.Text = TxtBranchNameEng.Text
        End If
    End Sub
    ''' <summary>
    ''' Returns True unless a check fails; each failure shows a message, focuses the field and
    ''' returns False. It has side effects: it fills the missing name, sets a blank account to "0",
    ''' and, as its last step, creates or updates the TreeAccount entry before the warehouse row is
    ''' saved.
    ''' </summary>
    Function Validations() As Boolean
        TestLanguege()
        Validations = True

        If TxtBranchNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectNoN"), Clsmain.GetMsg("HeaderRepN"))
            TxtBranchNo.Focus()
            Return False
        End If
        If currentLanguage = "ar-Sa" Then
            If TxtBranchNameArb.Text = "" Then
                MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))
                TxtBranchNameArb.Focus()
                Return False
            End If
        ElseIf currentLanguage = "en-Us" Then
            If TxtBranchNameEng.Text = "" Then
                MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))
                TxtBranchNameEng.Focus()
                Return False
            End If
        End If
        ' A blank account becomes "0", which skips both account checks below and makes the saved
        ' BWAccID 0.
        If TxtAccountNo.Text.ToString = "" Then
            TxtAccountNo.Text = "0"
        End If
        ' The branch number is checked for duplicates only when inserting; when editing, the
        ' number is the record's own.
        If X = False Then
            If Clsmain.GetCount5("BranchsAndWarehouse", "BwCodeID", TxtBranchNo.Text, "BWType", "1") = "0" Then

            Else

                MessageBox.Show(Clsmain.GetMsg("NoFoundN"), Clsmain.GetMsg("HeaderRepN"))
                TxtBranchNo.Focus()
                Return False
            End If
        End If
        If currentLanguage = "ar-Sa" Then
            ' GetCountNot7 receives the current branch number as well as the name; only a result
            ' of "0" lets validation go on.
            If Clsmain.GetCountNot7("BranchsAndWarehouse", "BWBrWaName", TxtBranchNameArb.Text, "BWType", "1", "BwCodeID", TxtBranchNo.Text) = "0" Then

            Else
                MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
                TxtBranchNameArb.Focus()
                Return False
            End If
        ElseIf currentLanguage = "en-Us" Then
            If Clsmain.GetCountNot7("BranchsAndWarehouse", "BWBrWaNameEng", TxtBranchNameEng.Text, "BWType", "1", "BwCodeID", TxtBranchNo.Text) = "0" Then

            Else
                MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
                TxtBranchNameEng.Focus()
                Return False
            End If
        End If
        If TxtAccountNo.Text <> "" Then
                If TxtAccountNo.Text <> "0" Then
                    If Clsmain.GetCountNot7("BranchsAndWarehouse", "BWAccID", TxtAccountNo.Text, "BWType", "1", "BwCodeID", TxtBranchNo.Text) = "0" Then
                    Else
                        MessageBox.Show(Clsmain.GetMsg("ReAccNoN"), Clsmain.GetMsg("HeaderRepN"))
                        TxtBranchNameArb.Focus()
                        Return False
                    End If
                End If
        End If
        ' Repeats the account duplicate check. When it passes, it writes the account: SaveAcc on
        ' insert, UpdateAcc on edit with the new names.
        If TxtAccountNo.Text <> "0" Then
            If TxtAccountNo.Text.ToString <> "" Then
                If Clsmain.GetCountNot7("BranchsAndWarehouse", "BWAccID", TxtAccountNo.Text, "BWType", "1", "BwCodeID", TxtBranchNo.Text) = "0" Then
                    If X = False Then
                        ' The parent account is the MainAccountNo of the warehouse account with
                        ' the highest BWAccID.
                        Clsmain.SaveAcc(TxtAccountNo.Text, TxtBranchNameArb.Text, CStr(Clsmain.MaxAccount("Select MainAccountNo from TreeAccount where AccID=(select Max(BWAccID) as Max from BranchsAndWarehouse where BWType =1)")), "True", "", TxtBranchNameEng.Text, 0, 0)
                    Else
                        Clsmain.UpdateAcc(TxtAccountNo.Text, TxtBranchNameArb.Text, "", TxtBranchNameEng.Text)
                    End If
                Else
                    MessageBox.Show(Clsmain.GetMsg("ReAccNoN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtBranchNameArb.Focus()
                    Return False
                End If
            Else
            End If
        Else
        End If

    End Function
    ''' <summary>
    ''' Inserts through the Insert_Branches stored procedure. Values are assigned by position, so
    ''' the Add calls and the index assignments must stay in the same order. BWType is fixed at 1,
    ''' the image is sent as DBNull and the VAT number as an empty string.
    ''' </summary>
    Sub SAVERECORD()

        Dim _SqlConnection As New SqlConnection
        _SqlConnection.ConnectionString = SqlConstring
        _SqlConnection.Open()
        Dim _sqlCommand As New SqlCommand
        _sqlCommand.Connection = _SqlConnection
        _sqlCommand.CommandType = CommandType.StoredProcedure
        Try
            _sqlCommand.CommandText = "Insert_Branches"
            _sqlCommand.Parameters.Add("@BWCode", SqlDbType.Int).Direction = ParameterDirection.Input
            _sqlCommand.Parameters.Add("@BwCodeID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            _sqlCommand.Parameters.Add("@BWAccID", SqlDbType.Int).Direction = ParameterDirection.Input
            _sqlCommand.Parameters.Add("@BWBrWaName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            _sqlCommand.Parameters.Add("@BWPerson", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            _sqlCommand.Parameters.Add("@BWPhone", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            _sqlCommand.Parameters.Add("@BWFax", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            _sqlCommand.Parameters.Add("@BWAddress", SqlDbType.NVarChar, 250).Direction = ParameterDirection.Input
            _sqlCommand.Parameters.Add("@BWType", SqlDbType.Int).Direction = ParameterDirection.Input
            _sqlCommand.Parameters.Add("@BWMobile", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            _sqlCommand.Parameters.Add("@NotIm ", SqlDbType.Int).Direction = ParameterDirection.Input
            _sqlCommand.Parameters.Add("@BWImage", SqlDbType.Image).Direction = ParameterDirection.Input
            _sqlCommand.Parameters.Add("@BWVatNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            _sqlCommand.Parameters.Add("@BWBrWaNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            _sqlCommand.Parameters(0).Value = TxtBranchID.Text
            _sqlCommand.Parameters(1).Value = TxtBranchNo.Text
            _sqlCommand.Parameters(2).Value = TxtAccountNo.Text
            _sqlCommand.Parameters(3).Value = TxtBranchNameArb.Text
            _sqlCommand.Parameters(4).Value = TxtBranchContactArb.Text
            _sqlCommand.Parameters(5).Value = TxtBranchPhone.Text
            _sqlCommand.Parameters(6).Value = TxtBranchFax.Text
            _sqlCommand.Parameters(7).Value = TxtBranchAddressArb.Text
            _sqlCommand.Parameters(8).Value = 1
            _sqlCommand.Parameters(9).Value = TxtMobile.Text
            _sqlCommand.Parameters(10).Value = 1
            _sqlCommand.Parameters(11).Value = DBNull.Value
            _sqlCommand.Parameters(12).Value = ""
            _sqlCommand.Parameters(13).Value = TxtBranchNameEng.Text
            Dim ii As Integer = _sqlCommand.ExecuteNonQuery
            ' An audit entry is written whenever the procedure returns without error, even if no
            ' row was affected. The third argument is 0 for add, 1 for edit and 2 for delete.
            Clsmain.SaveAllTransfer("إضافه مستودع", 1, 0, TxtBranchNo.Text, 0)
            ' Only a positive affected-row count returns the form to browse mode and reloads the
            ' list.
            If ii > 0 Then
                    TxtBranchNo.ReadOnly = True
                    BTNENABLEDTRUE()
                    FillCom()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
        ' The exception is caught above, so disposal and close run on both success and failure.
        _sqlCommand.Dispose()
        _SqlConnection.Close()
    End Sub
    ''' <summary>
    ''' Mirror of SAVERECORD using Update_Branches with the same parameter order. BWCode, taken from
    ''' the loaded record, identifies the row.
    ''' </summary>
    Sub UPDATERECORD()

        Dim _SqlConnection As New SqlConnection
        _SqlConnection.ConnectionString = SqlConstring
        _SqlConnection.Open()
        Dim _sqlCommand As New SqlCommand
        _sqlCommand.Connection = _SqlConnection
        _sqlCommand.CommandType = CommandType.StoredProcedure
        Try
            _sqlCommand.CommandText = "Update_Branches"
            _sqlCommand.Parameters.Add("@BWCode", SqlDbType.Int).Direction = ParameterDirection.Input
            _sqlCommand.Parameters.Add("@BwCodeID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            _sqlCommand.Parameters.Add("@BWAccID", SqlDbType.Int).Direction = ParameterDirection.Input
            _sqlCommand.Parameters.Add("@BWBrWaName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            _sqlCommand.Parameters.Add("@BWPerson", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            _sqlCommand.Parameters.Add("@BWPhone", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            _sqlCommand.Parameters.Add("@BWFax", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            _sqlCommand.Parameters.Add("@BWAddress", SqlDbType.NVarChar, 250).Direction = ParameterDirection.Input
            _sqlCommand.Parameters.Add("@BWType", SqlDbType.Int).Direction = ParameterDirection.Input
            _sqlCommand.Parameters.Add("@BWMobile", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            _sqlCommand.Parameters.Add("@NotIm ", SqlDbType.Int).Direction = ParameterDirection.Input
            _sqlCommand.Parameters.Add("@BWImage", SqlDbType.Image).Direction = ParameterDirection.Input
            _sqlCommand.Parameters.Add("@BWVatNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            _sqlCommand.Parameters.Add("@BWBrWaNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            _sqlCommand.Parameters(0).Value = TxtBranchID.Text
            _sqlCommand.Parameters(1).Value = TxtBranchNo.Text
            _sqlCommand.Parameters(2).Value = TxtAccountNo.Text
            _sqlCommand.Parameters(3).Value = TxtBranchNameArb.Text
            _sqlCommand.Parameters(4).Value = TxtBranchContactArb.Text
            _sqlCommand.Parameters(5).Value = TxtBranchPhone.Text
            _sqlCommand.Parameters(6).Value = TxtBranchFax.Text
            _sqlCommand.Parameters(7).Value = TxtBranchAddressArb.Text
            _sqlCommand.Parameters(8).Value = 1
            _sqlCommand.Parameters(9).Value = TxtMobile.Text
            _sqlCommand.Parameters(10).Value = 1
            _sqlCommand.Parameters(11).Value = DBNull.Value
            _sqlCommand.Parameters(12).Value = ""
            _sqlCommand.Parameters(13).Value = TxtBranchNameEng.Text
            Dim ii As Integer = _sqlCommand.ExecuteNonQuery
            Clsmain.SaveAllTransfer("تعديل مستودع", 1, 1, TxtBranchNo.Text, 0)

            If ii > 0 Then
                    TxtBranchNo.ReadOnly = True
                    BTNENABLEDTRUE()
                    ' FillCom rebuilds the list and loses the selection, so the index is saved and
                    ' restored. Example: with index 3 selected, the list refills and 3 is selected
                    ' again. Restoring it fires SelectedIndexChanged, which reloads the saved
                    ' record from the database.
                    Dim index As Integer = LisBSearch.SelectedIndex()
                    FillCom()
                    LisBSearch.SelectedIndex = index
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
        _sqlCommand.Dispose()
        _SqlConnection.Close()

    End Sub


    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        BTNUPDATERECORD()
    End Sub
    ''' <summary>
    ''' Needs a loaded record. A user without LISTEditMainDatas permission must pass the PIN dialog,
    ''' where P = 0 means it was refused or cancelled. X = True then makes Save update instead of
    ''' insert.
    ''' </summary>
    Sub BTNUPDATERECORD()
        If TxtBranchNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditN"), Clsmain.GetMsg("HeaderRepN"))
        Else
            Dim _FrmConfimPasswordPIN As FrmConfimPasswordPIN
            If ClsPer.HasPermission(PermissionString, ePermissions.LISTEditMainDatas) = False Then
                _FrmConfimPasswordPIN = New FrmConfimPasswordPIN
                _FrmConfimPasswordPIN.ShowDialog()
                If _FrmConfimPasswordPIN.P = 0 Then Exit Sub
            End If
            X = True
            BtnEnableFalse()
        End If
    End Sub

    Private Sub BtnUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUndo.Click
        BTNUNDORECORD()
    End Sub
    ''' <summary>
    ''' Undo repeats the load sequence (buttons, permissions, year lock). It then rereads the
    ''' selected record, discarding any typed changes or a half-entered new record.
    ''' </summary>
    Sub BTNUNDORECORD()
        BTNENABLEDTRUE()
        SetThisFormPermissions()
        ArchiveFiles()
        TxtBranchNo.ReadOnly = True
        ShowBranches(CStr(LisBSearch.SelectedValue))
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        DELETEDRECORD()
    End Sub
    ''' <summary>
    ''' Enter moves focus like Tab. Function keys run their button's action only while that button
    ''' is enabled, so shortcuts follow the same permission and mode state. No value is assigned, so
    ''' the function returns False and each key still goes on to normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.F8 Then
            If BtnDelete.Enabled Then
                DELETEDRECORD()

            Else


            End If
        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled Then
                BTNPRINTED()

            Else


            End If
        End If
        If keyData = Keys.F2 Then
            If BtnNew.Enabled Then
                BTNADDRECORD()

            Else

            End If
        End If
        If keyData = Keys.F6 Then
            If BtnUndo.Enabled Then
                BTNUNDORECORD()
            Else
            End If
        End If
        If keyData = Keys.F3 Then
            If BtnEdit.Enabled Then
                BTNUPDATERECORD()
            Else

            End If
        End If
        If keyData = Keys.F5 Then
            If BtnSave.Enabled Then
                BTNSAVEANDUPDATERECORD()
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
    ''' Needs a loaded record and a Yes answer; the dialog defaults to No. Users without
    ''' LISTEditMainDatas must also pass the PIN dialog. The row is deleted by branch number,
    ''' limited to BWType = 1.
    ''' </summary>
    Sub DELETEDRECORD()
        If TxtBranchNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteN"), Clsmain.GetMsg("HeaderRepN"))
        ElseIf CStr(MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)) = vbYes Then

            If ClsPer.HasPermission(PermissionString, ePermissions.LISTEditMainDatas) = False Then
                Dim _FrmConfimPasswordPIN = New FrmConfimPasswordPIN
                _FrmConfimPasswordPIN.ShowDialog()
                If _FrmConfimPasswordPIN.P = 0 Then Exit Sub
            End If
            Dim _SqlConnection As New SqlConnection
            _SqlConnection.ConnectionString = SqlConstring
            _SqlConnection.Open()
            Dim _sqlCommand As New SqlCommand
            _sqlCommand.Connection = _SqlConnection
            _sqlCommand.CommandType = CommandType.Text
            Try
                _sqlCommand.CommandText = "Delete from dbo.BranchsAndWarehouse   where  BwCodeID =@BwCodeID And BWType=1"
                _sqlCommand.Parameters.AddWithValue("@BwCodeID", TxtBranchNo.Text)
                Dim ii As Integer = _sqlCommand.ExecuteNonQuery
                Clsmain.SaveAllTransfer("حذف مستودع", 1, 2, TxtBranchNo.Text, 0)
                ' On success, the fields are cleared and the list is refilled so the deleted
                ' warehouse disappears.
                If ii > 0 Then
                    CLEARDATA()
                    FillCom()

                End If
            Catch ex As Exception
                ' Every database error shows the same generic message instead of the exception
                ' text.
                MessageBox.Show(Clsmain.GetMsg("NotDeleteN"), Clsmain.GetMsg("HeaderRepN"))
            End Try
            _sqlCommand.Dispose()
            _SqlConnection.Close()

        Else
            Exit Sub
        End If


    End Sub

    ''' <summary>
    ''' Every list selection, including the manual call from Load and the one set in UPDATERECORD,
    ''' reloads the fields. Any exception is swallowed, so a failed load leaves the fields
    ''' unchanged.
    ''' </summary>
    Private Sub LisBSearch_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LisBSearch.SelectedIndexChanged
        Try
            ShowBranches(CStr(LisBSearch.SelectedValue))
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BtnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrowse.Click
        Dim _FrmTreeAccount As New Accounting.FrmTreeAccount
        ' The shared AccNoR takes the dialog's choice, or "0" when the dialog returned Nothing.
        _FrmTreeAccount.ShowDialog() : AccNoR = If(_FrmTreeAccount.AccNoR, "0")
        TxtAccountNo.Text = AccNoR
        ' A chosen account copies its Arabic and English names into the warehouse name boxes.
        If TxtAccountNo.Text.ToString <> "0" Then
            ShowDataReady(AccNoR)
            TxtBranchNameArb.Focus()
        End If
        ' The shared value is reset so the next browse does not see this choice.
        AccNoR = 0
    End Sub
    ''' <summary>
    ''' Reads the first TreeAccount row whose AccID matches and copies its two names. It returns no
    ''' value, and any error only closes the connection.
    ''' </summary>
    Function ShowDataReady(ByVal AccIDR As String)
        Dim _SqlConnection As New SqlConnection
        Try
            _SqlConnection.ConnectionString = SqlConstring
            Dim _sqlCommand As New SqlCommand
            _sqlCommand.Connection = _SqlConnection
            _SqlConnection.Open()
            _sqlCommand.CommandText = "Select AccName,AccNameEng from TreeAccount where AccID =@AccID"
            _sqlCommand.Parameters.AddWithValue("@AccID", AccIDR)
            Dim sdr As SqlDataReader = _sqlCommand.ExecuteReader()
            If sdr.Read Then
                TxtBranchNameArb.Text = sdr("AccName").ToString
                TxtBranchNameEng.Text = sdr("AccNameEng").ToString
            End If
            sdr.Close()

            _SqlConnection.Close()
        Catch ex As Exception
            _SqlConnection.Close()
        End Try
    End Function


    ''' <summary>
    ''' Every key except Backspace is rejected. The account number can only be cleared, or set by
    ''' auto-numbering and the browse dialog.
    ''' </summary>
    Private Sub TxtAccountNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtAccountNo.KeyPress
        If Not (Asc(e.KeyChar) = Keys.Back) Then
            e.Handled = True
        Else

            e.Handled = False
        End If
    End Sub
    ''' <summary>
    ''' Loads one warehouse by its internal BWCode, the value member of LisBSearch, not by the
    ''' visible branch number. If no row matches or an error occurs, the boxes keep their previous
    ''' contents.
    ''' </summary>
    Function ShowBranches(ByVal ValueID As String)
        Dim _SqlConnection As New SqlConnection
        Try
            _SqlConnection.ConnectionString = SqlConstring
            Dim _sqlCommand As New SqlCommand
            _sqlCommand.Connection = _SqlConnection
            _SqlConnection.Open()
            _sqlCommand.CommandText = "select * from BranchsAndWarehouse where BWCode =@BWCode And BWType=1"
            _sqlCommand.Parameters.AddWithValue("@BWCode", ValueID)
            Dim sdr As SqlDataReader = _sqlCommand.ExecuteReader()
          If sdr.Read Then
                TxtBranchID.Text = sdr("BWCode").ToString
                TxtBranchNo.Text = sdr("BwCodeID").ToString
                TxtBranchNameArb.Text = sdr("BWBrWaName").ToString
                TxtBranchNameEng.Text = sdr("BWBrWaNameEng").ToString
                TxtBranchContactArb.Text = sdr("BWPerson").ToString
                TxtBranchAddressArb.Text = sdr("BWAddress").ToString
                TxtBranchFax.Text = sdr("BWFax").ToString
                TxtBranchPhone.Text = sdr("BWPhone").ToString
                TxtMobile.Text = sdr("BWMobile").ToString
                TxtAccountNo.Text = sdr("BWAccID").ToString

            End If
            sdr.Close()

            _SqlConnection.Close()
        Catch ex As Exception
            _SqlConnection.Close()
        End Try
    End Function


    ''' <summary>
    ''' Refills LisBSearch as the user types: by branch number (index 0) or by the name column of
    ''' the current language (index 1).
    ''' </summary>
    Private Sub TxtSearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtSearch.TextChanged
        If CmbSearch.SelectedIndex = 0 Then
            Clsmain.SearchTabNo8("BranchsAndWarehouse", "BWBrWaName", "BWCode", "BwCodeID", TxtSearch.Text, "BWType", 1, LisBSearch)
        ElseIf CmbSearch.SelectedIndex = 1 Then
            If currentLanguage = "ar-Sa" Then
                Clsmain.SearchTabNo8("BranchsAndWarehouse", "BWBrWaName", "BWCode", "BWBrWaName", TxtSearch.Text, "BWType", 1, LisBSearch)
            ElseIf currentLanguage = "en-Us" Then
                Clsmain.SearchTabNo8("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", "BWBrWaNameEng", TxtSearch.Text, "BWType", 1, LisBSearch)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shared by the branch number, phone, fax and mobile boxes. It lets through Enter (13), NUL
    ''' (0), Backspace (8) and digits, and drops everything else.
    ''' </summary>
    Private Sub TxtBranchNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtMobile.KeyPress, TxtBranchPhone.KeyPress, TxtBranchNo.KeyPress, TxtBranchFax.KeyPress
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True

        End If
    End Sub


    Private Sub TxtBranchNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtBranchNo.TextChanged

    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Builds a report query with the same filter as the search box and opens the Arabic or English
    ''' report. Single quotes are doubled inside the N'…' prefix match; for example, input Al'a
    ''' becomes like N'Al''a%'. Any error is swallowed, so a failed report shows nothing.
    ''' </summary>
    Function BTNPRINTED()
        Try
            Dim Str As String = ""
            Dim DS As New Reports.DSReport
            Dim SearchText As String = TxtSearch.Text.Replace("'", "''")
            ' With an empty search box, every warehouse row is printed.
            If TxtSearch.Text = "" Then
                Str = "Select * from BranchsAndWarehouse where BWType=1"
            Else
                If CmbSearch.SelectedIndex = 0 Then
                    Str = "Select * from BranchsAndWarehouse where BWType=1 and BwCodeID  like N'" & SearchText & "%'"
                ElseIf CmbSearch.SelectedIndex = 1 Then
                    If currentLanguage = "ar-Sa" Then
                        Str = "Select * from BranchsAndWarehouse where BWType=1 and BWBrWaName  like N'" & SearchText & "%'"
                    ElseIf currentLanguage = "en-Us" Then
                        Str = "Select * from BranchsAndWarehouse where BWType=1 and BWBrWaNameEng  like N'" & SearchText & "%'"
                    End If
                End If
            End If
            Dim rptpath As String = ""
            If currentLanguage = "ar-Sa" Then
                rptpath = Application.StartupPath & "\Warehouses.rpt"
            ElseIf currentLanguage = "en-Us" Then
                rptpath = Application.StartupPath & "\WarehousesEng.rpt"
            End If


            Dim cls As New Reports.ClsReport
            cls.SetvaluesForReport(Str, DS, rptpath, "BranchsAndWarehouse")
            Dim Report As New Reports.FrmMainReport
            Report.Show()


        Catch ex As Exception

        End Try
    End Function
    Private Sub TxtBranchPhone_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtBranchPhone.TextChanged

    End Sub

    ''' <summary>
    ''' Switches the input language to Arabic when the Arabic name box gets focus.
    ''' </summary>
    Private Sub TxtBranchNameArb_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtBranchNameArb.GotFocus
        SetKeyboardLanguage("ar-SA")
    End Sub

    Private Sub TxtBranchNameArb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtBranchNameArb.TextChanged

    End Sub

    ''' <summary>
    ''' Switches the input language to English for the English name box.
    ''' </summary>
    Private Sub TxtBranchNameEng_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtBranchNameEng.GotFocus
        SetKeyboardLanguage("en")
    End Sub

    Private Sub TxtBranchNameEng_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtBranchNameEng.TextChanged

    End Sub
End Class
