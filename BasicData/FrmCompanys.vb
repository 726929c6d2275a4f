''' <summary>
''' Maintains the MainData rows whose MFrmValue is 6 through a Windows form. A list filled by
''' FillCom selects a row, and ShowBranches loads that row into the text boxes. New and Edit switch
''' the form into an edit mode, and Save or Undo leave it again. The field X carries the mode
''' between these steps: it is False after New, so Save inserts, and True after Edit, so Save
''' updates. BTNENABLEDTRUE and BtnEnableFalse flip the button and input states, and the function
''' keys in ProcessCmdKey reach the same routines only while the matching button is enabled.
''' </summary>
Public Class FrmCompanys

    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Mode flag read by BTNSAVEANDUPDATERECORD and Validations. It starts True and is set True
    ''' again by BTNUPDATERECORD, so Save runs UPDATERECORD. BTNADDRECORD sets it False, so Save
    ''' runs SAVERECORD and Validations adds the check that the number is not already used.
    ''' </summary>
    Dim X As Boolean = True
    Dim ClsPer As New Classes.ClsPermissions

    ''' <summary>
    ''' The order matters. PermissionString must be loaded before BTNENABLEDTRUE, because that
    ''' method calls SetThisFormPermissions, which reads it. The final call shows whichever list
    ''' entry FillCom left selected.
    ''' </summary>
    Private Sub FrmCompanys_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If currentLanguage = "ar-Sa" Then
        ElseIf currentLanguage = "en-Us" Then
            flipflop()
        End If
        ' Index 1 makes TxtSearch match on the name column by default; index 0 matches on
        ' MDCodeID.
        Me.CmbSearch.SelectedIndex = 1
        FillCom()
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        BTNENABLEDTRUE()
        SetThisFormPermissions()
        ArchiveFiles()
        LisBSearch_SelectedIndexChanged(sender, e)
    End Sub
    ''' <summary>
    ''' Mirrors the children of each top-level GroupBox horizontally for the English layout. For
    ''' example, a box 400 wide with a child at Left 30 and Width 100 moves the child to Left 400 -
    ''' (30 + 100) = 270. Controls outside group boxes, and controls nested deeper, keep their
    ''' positions.
    ''' </summary>
    Sub flipflop()
        Dim ctrl As Control
        For Each ctrl In Me.Controls
            If TypeOf ctrl Is GroupBox Then
                Dim childctrl As Control
                For Each childctrl In ctrl.Controls
                    With childctrl
                        .Location = New Point(Val(ctrl.Width - (childctrl.Left + childctrl.Width)), childctrl.Top)
                    End With
                Next
            End If
        Next
    End Sub
    ''' <summary>
    ''' Runs after the permission checks whenever FYear is True, so it can only switch editing
    ''' buttons off. Print and Exit are left alone.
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
    ''' Sets each button straight from its permission code. Because BTNENABLEDTRUE has just set
    ''' these buttons to True, this step can only narrow what is enabled.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        BtnNew.Enabled = ClsPer.HasPermission(PermissionString, 583)
        BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 584)
        BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, 585)
        BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, 586)
    End Sub
    ''' <summary>
    ''' Fills LisBSearch from MainData rows with MFrmValue 6, choosing the display column by
    ''' language. The same value 6 is used for filtering everywhere else in the form.
    ''' </summary>
    Sub FillCom()
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX6("MainData", "MName", "MDCode", "MFrmValue", "6", LisBSearch)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("MainData", "MNameEng", "MDCode", "MFrmValue", "6", LisBSearch)
        End If
    End Sub
    ''' <summary>
    ''' Blanks TextBox and ComboBox text at two depths only: controls placed directly on the form,
    ''' and the children of those controls. Anything nested deeper keeps its text.
    ''' </summary>
    Private Sub CLEARDATA()
        Dim ctrl As Object, Control As System.Windows.Forms.Control
        For Each ctrl In Controls
            With ctrl
                If TypeOf ctrl Is _
                    TextBox Or TypeOf ctrl Is ComboBox Then
                    .Text = ""
                End If
            End With
            For Each Control In ctrl.Controls
                With Control
                    If TypeOf Control Is _
                        TextBox Or TypeOf Control Is ComboBox Then
                        .Text = ""
                    End If
                End With
            Next
        Next
    End Sub
    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        BTNADDRECORD()

    End Sub
    ''' <summary>
    ''' X = False puts Save into insert mode. TxtUnitID and TxtUnitNo are pre-filled from Clsmain
    ''' helpers, and TxtUnitNo is made writable so the user can change the suggested number.
    ''' </summary>
    Public Sub BTNADDRECORD()
        X = False
        CLEARDATA()
        BtnEnableFalse()
        TxtUnitNo.ReadOnly = False
        TxtUnitID.Text = Clsmain.MaxRecord2("MainData", "MDCode")
        TxtUnitNo.Text = Clsmain.MaxRecord4("MainData", "MDCodeID", "MFrmValue", 6)
        TxtUnitArb.Focus()
    End Sub
    ''' <summary>
    ''' Recurses before testing each control, so text boxes, combo boxes and panels at every depth
    ''' are disabled.
    ''' </summary>
    Public Sub EnableFalseTextBox(ByVal root As Control)
        For Each ctrl As Control In root.Controls
            EnableFalseTextBox(ctrl)
            If TypeOf ctrl Is TextBox Then
                DirectCast(ctrl, TextBox).Enabled = False
            End If
            If TypeOf ctrl Is ComboBox Then
                DirectCast(ctrl, ComboBox).Enabled = False
            End If
            If TypeOf ctrl Is Panel Then
                DirectCast(ctrl, Panel).Enabled = False
            End If
        Next
        ' The search box and search-field combo are re-enabled after the recursive pass, so
        ' browsing still works outside edit mode.
        TxtSearch.Enabled = True
        CmbSearch.Enabled = True
    End Sub
    ''' <summary>
    ''' Mirror of EnableFalseTextBox that enables every text box, combo box and panel at any depth
    ''' for editing.
    ''' </summary>
    Public Sub EnableTrueTextBox(ByVal root As Control)
        For Each ctrl As Control In root.Controls
            EnableTrueTextBox(ctrl)
            If TypeOf ctrl Is TextBox Then
                DirectCast(ctrl, TextBox).Enabled = True
            End If
            If TypeOf ctrl Is ComboBox Then
                DirectCast(ctrl, ComboBox).Enabled = True
            End If
            If TypeOf ctrl Is Panel Then
                DirectCast(ctrl, Panel).Enabled = True
            End If
        Next
        TxtSearch.Enabled = True
        CmbSearch.Enabled = True
    End Sub
    ''' <summary>
    ''' Browse state. Buttons are first switched on, then SetThisFormPermissions and ArchiveFiles
    ''' switch off what the user may not use. Calling those two first would let this method
    ''' re-enable them.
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
        Me.BtnBrowse.Enabled = False
        EnableFalseTextBox(Me)
        SetThisFormPermissions()
        ArchiveFiles()
    End Sub
    ''' <summary>
    ''' Edit state. Navigation, printing, deleting and closing are blocked while Save, Undo and the
    ''' parent Browse button are enabled, so a record cannot be switched mid-edit.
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
        Me.BtnBrowse.Enabled = True
        EnableTrueTextBox(Me)
    End Sub
    ''' <summary>
    ''' Does nothing when Validations fails, which leaves the form in edit mode with the offending
    ''' field focused.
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
    ''' Fills a blank name in the other language with the current one. For example, on an ar-Sa
    ''' screen with English left empty, TxtUnitEng receives the Arabic text before validation and
    ''' saving.
    ''' </summary>
    Sub TestLanguege()
        If currentLanguage = "ar-Sa" And TxtUnitEng.Text.Trim = "" Then
            TxtUnitEng.Text = TxtUnitArb.Text
        ElseIf currentLanguage = "en-Us" And TxtUnitArb.Text.Trim = "" Then
            TxtUnitArb.Text = TxtUnitEng.Text
        End If
    End Sub
    ''' <summary>
    ''' Checks run in order and stop at the first failure, each showing a message and focusing its
    ''' field. These checks are the number being present, the current-language name being present,
    ''' the number being new (insert only), the name being unique, and the parent differing from the
    ''' record itself.
    ''' </summary>
    Function Validations() As Boolean
        TestLanguege()
        Validations = True
        If TxtUnitNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectNoN"), Clsmain.GetMsg("HeaderRepN"))
            TxtUnitNo.Focus()
            ' Validations is True at this point, so this comparison evaluates to False, and that
            ' is the value returned.
            Return Validations = False
        End If
        If currentLanguage = "ar-Sa" Then
            If TxtUnitArb.Text = "" Then
                MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))
                TxtUnitArb.Focus()
                Return Validations = False
            End If
        ElseIf currentLanguage = "en-Us" Then
            If TxtUnitEng.Text = "" Then
                MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))
                TxtUnitEng.Focus()
                Return Validations = False
            End If
        End If
        If X = False Then
            ' The empty Then branch means only a count of "0" passes; any other result from
            ' GetCount5 rejects the number.
            If Clsmain.GetCount5("MainData", "MDCodeID", TxtUnitNo.Text, "MFrmValue", "6") = "0" Then
            Else
                MessageBox.Show(Clsmain.GetMsg("NoFoundN"), Clsmain.GetMsg("HeaderRepN"))
                TxtUnitNo.Focus()
                Return Validations = False
            End If
        End If
        If currentLanguage = "ar-Sa" Then
            ' The record's own MDCodeID is passed alongside the name, and only a result of "0"
            ' lets the name through.
            If Clsmain.GetCountNot7("MainData", "MName", TxtUnitArb.Text, "MFrmValue", "6", "MDCodeID", TxtUnitNo.Text) = "0" Then
            Else
                MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
                TxtUnitArb.Focus()
                Return Validations = False
            End If
        ElseIf currentLanguage = "en-Us" Then
            If Clsmain.GetCountNot7("MainData", "MNameEng", TxtUnitEng.Text, "MFrmValue", "6", "MDCodeID", TxtUnitNo.Text) = "0" Then
            Else
                MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
                TxtUnitEng.Focus()
                Return Validations = False
            End If
        End If

        ' TxtMainNo holds the MDCode of the chosen parent, which is saved as PerNo. A record whose
        ' parent equals its own MDCode is refused.
        If TxtUnitID.Text = TxtMainNo.Text Then
            MessageBox.Show(Clsmain.GetMsg("NotCompanyItem"), Clsmain.GetMsg("HeaderRepN"))
            TxtUnitArb.Focus()
            Return Validations = False
        End If


    End Function
    ''' <summary>
    ''' Inserts the form fields as a new MainData row with MFrmValue 6 and MAccID 0. On success it
    ''' returns the form to browse mode and refills the list.
    ''' </summary>
    Public Sub SAVERECORD()
        Dim SqlConn As New SqlClient.SqlConnection
        SqlConn.ConnectionString = SqlConstring
        SqlConn.Open()
        Dim SqlComm As New SqlClient.SqlCommand
        SqlComm.Connection = SqlConn
        SqlComm.CommandType = CommandType.Text
        Try
            SqlComm.CommandText = "INSERT INTO [dbo].[MainData]([MDCode],[MDCodeID],[MBranchID],[MName],[MNotes],[MFrmValue],[MAccID],[PerNo],[MNameEng]) VALUES  (@MDCode, @MDCodeID,@MBranchID,@MName, @MNotes, @MFrmValue, @MAccID,@PerNo,@MNameEng)"
            SqlComm.Parameters.Add("@MDCode", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlComm.Parameters.Add("@MDCodeID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlComm.Parameters.Add("@MBranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlComm.Parameters.Add("@MName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            SqlComm.Parameters.Add("@MNotes", SqlDbType.NText).Direction = ParameterDirection.Input
            SqlComm.Parameters.Add("@MFrmValue", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlComm.Parameters.Add("@MAccID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlComm.Parameters.Add("@PerNo", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlComm.Parameters.Add("@MNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input

            ' Values are assigned by position, so indexes 0 to 8 must stay in the same order as
            ' the Parameters.Add calls above.
            SqlComm.Parameters(0).Value = TxtUnitID.Text
            SqlComm.Parameters(1).Value = TxtUnitNo.Text
            SqlComm.Parameters(2).Value = BranchID
            SqlComm.Parameters(3).Value = TxtUnitArb.Text
            SqlComm.Parameters(4).Value = TxtUnitNotes.Text
            SqlComm.Parameters(5).Value = 6
            SqlComm.Parameters(6).Value = 0
            ' Val turns a blank or non-numeric parent box into 0. For example, "" gives 0 and "12"
            ' gives 12.
            SqlComm.Parameters(7).Value = Val(TxtMainNo.Text)
            SqlComm.Parameters(8).Value = TxtUnitEng.Text

            Dim Check As Integer
            Check = SqlComm.ExecuteNonQuery()
            ' Called after the statement runs, whatever the row count. The third argument is 0
            ' here, 1 in UPDATERECORD and 2 in DELETEDRECORD.
            Clsmain.SaveAllTransfer("إضافة شركه صنع", 4, 0, TxtUnitNo.Text, 0)
            ' An exception skips this block and shows its message, leaving the form in edit mode.
            If Check > 0 Then
                TxtUnitNo.ReadOnly = True
                BTNENABLEDTRUE()
                FillCom()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
        SqlComm.Dispose()
        SqlConn.Close()
    End Sub
    ''' <summary>
    ''' Rewrites every column of the row whose MDCode equals TxtUnitID. TxtUnitID is the key here,
    ''' whereas DELETEDRECORD matches on MDCodeID.
    ''' </summary>
    Public Sub UPDATERECORD()
        Dim SqlConn As New SqlClient.SqlConnection
        SqlConn.ConnectionString = SqlConstring
        SqlConn.Open()
        Dim SqlComm As New SqlClient.SqlCommand
        SqlComm.Connection = SqlConn
        SqlComm.CommandType = CommandType.Text
        Try

            SqlComm.CommandText = "UPDATE [dbo].[MainData] SET [MDCode] = @MDCode,[MDCodeID] = @MDCodeID,[MBranchID] = @MBranchID,[MName] = @MName,[MNotes] = @MNotes,[MFrmValue] = @MFrmValue,[MAccID] = @MAccID,[PerNo]=@PerNo,[MNameEng] = @MNameEng WHERE MDCode= @MDCode"
            SqlComm.Parameters.Add("@MDCode", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlComm.Parameters.Add("@MDCodeID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlComm.Parameters.Add("@MBranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlComm.Parameters.Add("@MName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            SqlComm.Parameters.Add("@MNotes", SqlDbType.NText).Direction = ParameterDirection.Input
            SqlComm.Parameters.Add("@MFrmValue", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlComm.Parameters.Add("@MAccID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlComm.Parameters.Add("@PerNo", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlComm.Parameters.Add("@MNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input

            SqlComm.Parameters(0).Value = TxtUnitID.Text
            SqlComm.Parameters(1).Value = TxtUnitNo.Text
            SqlComm.Parameters(2).Value = BranchID
            SqlComm.Parameters(3).Value = TxtUnitArb.Text
            SqlComm.Parameters(4).Value = TxtUnitNotes.Text
            SqlComm.Parameters(5).Value = 6
            SqlComm.Parameters(6).Value = 0
            SqlComm.Parameters(7).Value = Val(TxtMainNo.Text)

            SqlComm.Parameters(8).Value = TxtUnitEng.Text
            Dim Check As Integer
            Check = SqlComm.ExecuteNonQuery()
            Clsmain.SaveAllTransfer("تعديل شركة صنع", 4, 1, TxtUnitNo.Text, 0)
            If Check > 0 Then
                TxtUnitNo.ReadOnly = True
                BTNENABLEDTRUE()
                ' FillCom rebuilds the list, so the selection is saved by index and put back
                ' afterwards. Setting it fires SelectedIndexChanged, which reloads the row at that
                ' index.
                Dim Ind As Integer = LisBSearch.SelectedIndex
                FillCom()
                LisBSearch.SelectedIndex = Ind
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
        SqlComm.Dispose()
        SqlConn.Close()
    End Sub
    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        BTNUPDATERECORD()
    End Sub
    ''' <summary>
    ''' Requires a loaded record. A user without the LISTEditMainDatas permission must pass
    ''' FrmConfimPasswordPIN; a P of 0 from that dialog leaves the form in browse mode.
    ''' </summary>
    Public Sub BTNUPDATERECORD()
        If TxtUnitNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditN"), Clsmain.GetMsg("HeaderRepN"))
        Else
            Dim P As Integer
            If ClsPer.HasPermission(PermissionString, ePermissions.LISTEditMainDatas) = False Then
                Dim frm As New Classes.FrmConfimPasswordPIN
                frm.ShowDialog()
                P = frm.P
                If P = 0 Then Exit Sub
            End If
            X = True
            BtnEnableFalse()
        End If
    End Sub
    Private Sub BtnUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUndo.Click
        BTNUNDORECORD()
    End Sub


    ''' <summary>
    ''' Discards edits by restoring the browse state and reloading the selected row from the
    ''' database. After an aborted New, this brings back the previous record.
    ''' </summary>
    Public Sub BTNUNDORECORD()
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
    ''' Every hotkey checks the Enabled state of its matching button. Permissions, FYear and edit
    ''' mode therefore limit the keys exactly as they limit the buttons.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Enter is turned into Tab so the user can move from field to field with Enter.
        If keyData = Keys.Enter Then SendKeys.Send("{TAB}")
        If keyData = Keys.F8 Then
            If BtnDelete.Enabled = True Then
                DELETEDRECORD()
            Else
                Exit Function
            End If
        ElseIf keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then
                BTNPRINTED()
            Else
                Exit Function
            End If
        ElseIf keyData = Keys.F2 Then
            If BtnNew.Enabled = True Then
                BTNADDRECORD()
            Else
                Exit Function
            End If
        ElseIf keyData = Keys.F6 Then
            If BtnUndo.Enabled = True Then
                BTNUNDORECORD()
            Else
                Exit Function
            End If
        ElseIf keyData = Keys.F3 Then
            If BtnEdit.Enabled = True Then
                BTNUPDATERECORD()
            Else
                Exit Function
            End If
        ElseIf keyData = Keys.F5 Then
            If BtnSave.Enabled = True Then
                BTNSAVEANDUPDATERECORD()
            Else
                Exit Function
            End If
        ElseIf keyData = Keys.Escape Then
            If BtnExit.Enabled = True Then
                Me.Close()
            Else
                Exit Function
            End If
        End If
    End Function
    ''' <summary>
    ''' Asks for confirmation, with No as the default button. It then applies the same PIN fallback
    ''' as editing and deletes by MDCodeID within MFrmValue 6.
    ''' </summary>
    Public Sub DELETEDRECORD()
        If TxtUnitNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteN"), Clsmain.GetMsg("HeaderRepN"))
        Else
            Dim IMsg As String
            IMsg = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
            If IMsg = vbYes Then
                If ClsPer.HasPermission(PermissionString, ePermissions.LISTEditMainDatas) = False Then
                    Dim frm As New Classes.FrmConfimPasswordPIN
                    frm.ShowDialog()
                    Dim P As Integer = frm.P
                    If P = 0 Then Exit Sub
                End If
                Dim SqlConn As New SqlClient.SqlConnection
                SqlConn.ConnectionString = SqlConstring
                SqlConn.Open()
                Dim SqlComm As New SqlClient.SqlCommand
                SqlComm.Connection = SqlConn
                SqlComm.CommandType = CommandType.Text
                Try
                    ' Deletion matches on MDCodeID from TxtUnitNo, not on MDCode as UPDATERECORD
                    ' does.
                    SqlComm.CommandText = "Delete from dbo.MainData   where  MDCodeID = @MDCodeID And MFrmValue=6"
                    SqlComm.Parameters.AddWithValue("@MDCodeID", TxtUnitNo.Text)
                    Dim Check As Integer
                    Check = SqlComm.ExecuteNonQuery()
                    Clsmain.SaveAllTransfer("حذف شركة صنع", 4, 2, TxtUnitNo.Text, 0)
                    If Check > 0 Then
                        FillCom()
                    End If
                Catch ex As Exception
                    ' Any database error, for example one raised because other rows refer to this
                    ' one, is reported with a fixed message rather than the exception text.
                    MessageBox.Show(Clsmain.GetMsg("NotDeleteN"), Clsmain.GetMsg("HeaderRepN"))
                End Try
                SqlComm.Dispose()
                SqlConn.Close()
            Else
                Exit Sub
            End If
        End If
    End Sub
    ''' <summary>
    ''' Shows the parent's name for the MDCode typed or loaded into TxtMainNo. Lookup errors are
    ''' ignored, so the name box simply keeps its old text.
    ''' </summary>
    Private Sub TxtMainNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtMainNo.TextChanged
        Try
            If currentLanguage = "ar-Sa" Then
                TxtMainCostCenter.Text = Clsmain.GetEnter6("MainData", "MName", "MFrmValue", "6", "MDCode", TxtMainNo.Text)
            ElseIf currentLanguage = "en-Us" Then
                TxtMainCostCenter.Text = Clsmain.GetEnter6("MainData", "MNameEng", "MFrmValue", "6", "MDCode", TxtMainNo.Text)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Loads the chosen row whenever the selection changes, including while FillCom refills the
    ''' list. Errors during that load are ignored.
    ''' </summary>
    Private Sub LisBSearch_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LisBSearch.SelectedIndexChanged
        Try
            ShowBranches(LisBSearch.SelectedValue)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Copies the MainData row with this MDCode and MFrmValue 6 into the text boxes. When no row
    ''' matches, the boxes keep their previous contents. Errors are swallowed, and Finally closes
    ''' the connection on every path.
    ''' </summary>
    Function ShowBranches(ByVal ValueID As String)
        Dim sqlConn As New SqlClient.SqlConnection
        Try
            sqlConn.ConnectionString = SqlConstring
            Dim sqlComm As New SqlClient.SqlCommand
            sqlComm.Connection = sqlConn
            sqlConn.Open()
            sqlComm.CommandText = "select * from MainData where MDCode = @MDCode And MFrmValue=6"
            sqlComm.Parameters.AddWithValue("@MDCode", ValueID)
            Dim reader As SqlClient.SqlDataReader
            reader = sqlComm.ExecuteReader()
            If reader.Read Then
                TxtUnitID.Text = reader("MDCode").ToString
                TxtUnitNo.Text = reader("MDCodeID").ToString
                TxtUnitArb.Text = reader("MName").ToString
                TxtUnitEng.Text = reader("MNameEng").ToString
                TxtUnitNotes.Text = reader("MNotes").ToString
                ' A null or blank PerNo becomes 0 through Val. Setting TxtMainNo also fires its
                ' TextChanged handler, which fills in the parent's name.
                TxtMainNo.Text = Val(reader("PerNo").ToString)
            End If
            reader.Close()
            sqlConn.Close()
        Catch ex As Exception
        Finally
            sqlConn.Close()
        End Try
    End Function
    ''' <summary>
    ''' Refilters LisBSearch on every keystroke. Index 0 matches on MDCodeID and shows names in the
    ''' current language; index 1 matches on that language's name column.
    ''' </summary>
    Private Sub TxtSearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtSearch.TextChanged
        If CmbSearch.SelectedIndex = 0 Then
            Clsmain.SearchTabNo8("MainData", If(currentLanguage = "en-Us", "MNameEng", "MName"), "MDCode", "MDCodeID", TxtSearch.Text, "MFrmValue", 6, LisBSearch)
        ElseIf CmbSearch.SelectedIndex = 1 Then
            If currentLanguage = "ar-Sa" Then
                Clsmain.SearchTabNo8("MainData", "MName", "MDCode", "MName", TxtSearch.Text, "MFrmValue", 6, LisBSearch)
            ElseIf currentLanguage = "en-Us" Then
                Clsmain.SearchTabNo8("MainData", "MNameEng", "MDCode", "MNameEng", TxtSearch.Text, "MFrmValue", 6, LisBSearch)
            End If
        End If
    End Sub
    Private Sub TxtUnitNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtUnitNo.KeyPress
        ' Lets through Enter (13), the null character (0), Backspace (8) and digits. For example,
        ' typing "7" is accepted and typing "a" is swallowed.
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    Private Sub TxtUnitNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtUnitNo.TextChanged
    End Sub
    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Builds a query on ViewMainData that mirrors the current search, then passes it with a
    ''' language-specific .rpt file to ClsReport and opens FrmMainReport. With an empty search box,
    ''' every MFrmValue 6 row is printed.
    ''' </summary>
    Public Function BTNPRINTED()
        Try
            Dim CmdString As String = ""
            Dim Rpt As New Reports.DSReport
            If TxtSearch.Text = "" Then
                CmdString = "Select * from ViewMainData where MFrmValue=6"
            Else
                If CmbSearch.SelectedIndex = 0 Then
                    ' The text is spliced into SQL, so single quotes are doubled. For example,
                    ' O'Neil becomes like N'O''Neil%', which is a prefix match.
                    CmdString = "Select * from ViewMainData where MFrmValue=6 and MDCodeID  like N'" & TxtSearch.Text.Replace("'", "''") & "%'"
                ElseIf CmbSearch.SelectedIndex = 1 Then
                    If currentLanguage = "ar-Sa" Then
                        CmdString = "Select * from ViewMainData where MFrmValue=6 and MName  like N'" & TxtSearch.Text.Replace("'", "''") & "%'"
                    ElseIf currentLanguage = "en-Us" Then
                        CmdString = "Select * from ViewMainData where MFrmValue=6 and MNameEng  like N'" & TxtSearch.Text.Replace("'", "''") & "%'"
                    End If
                End If
            End If
            Dim ReportPath As String = ""
            If currentLanguage = "ar-Sa" Then
                ' Both report files are looked up in the application's startup folder.
                ReportPath = Application.StartupPath() & "\ComapnyItems.rpt"
            ElseIf currentLanguage = "en-Us" Then
                ReportPath = Application.StartupPath() & "\ComapnyItemsEng.rpt"
            End If

            Dim Cls As New Reports.ClsReport
            Cls.SetvaluesForReport(CmdString, Rpt, ReportPath, "ViewMainData")
            Dim Frm As New Reports.FrmMainReport
            Frm.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
    End Function
    Private Sub GroupBox3_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox3.Enter
    End Sub
    Private Sub TxtUnitArb_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtUnitArb.GotFocus
        ' Switches the input language when a name box gains focus, so each box is typed in its own
        ' script.
        SetKeyboardLanguage("ar-SA")
    End Sub
    Private Sub TxtUnitEng_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtUnitArb.TextChanged
    End Sub
    Private Sub TxtUnitEng_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtUnitEng.GotFocus
        SetKeyboardLanguage("en")
    End Sub
    ''' <summary>
    ''' Lets the user pick a parent from FrmTreeCampanys and stores its GroNo in TxtMainNo. The name
    ''' lookup and the focus move happen only when the returned value is not "0".
    ''' </summary>
    Private Sub BtnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrowse.Click
        Dim FRM As New FrmTreeCampanys
        FRM.ShowDialog()
        TxtMainNo.Text = FRM.GroNo
        If TxtMainNo.Text.ToString <> "0" Then
            If currentLanguage = "ar-Sa" Then
                TxtMainCostCenter.Text = Clsmain.GetEnter6("MainData", "MName", "MFrmValue", "6", "MDCode", TxtMainNo.Text)
            ElseIf currentLanguage = "en-Us" Then
                TxtMainCostCenter.Text = Clsmain.GetEnter6("MainData", "MNameEng", "MFrmValue", "6", "MDCode", TxtMainNo.Text)
            End If
            TxtUnitArb.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Opens the same tree dialog for viewing only; its result is not read.
    ''' </summary>
    Private Sub BtnBrowseTree_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrowseTree.Click
        Dim FRM As New FrmTreeCampanys
        FRM.ShowDialog()
    End Sub
End Class
