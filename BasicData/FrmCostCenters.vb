' Maintains cost-center records in the MainData table: the rows whose MFrmValue is 5 for the
' current branch. A record picked in LisBSearch is passed to ShowBranches, which loads it into the
' text boxes, and New, Edit, Save, Undo and Delete change it through direct SQL. The form moves
' between a browse state (BTNENABLEDTRUE) and an edit state (BtnEnableFalse), and permissions and
' the FYear flag are applied on top of the browse state. The X field records whether the pending
' save is an insert or an update, so BTNADDRECORD or BTNUPDATERECORD must run before Validations
' and BTNSAVEANDUPDATERECORD. A parent cost center is stored in PerNo as the parent's MDCode and
' is picked through a tree dialog.
Imports Classes

Public Class FrmCostCenters
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Mode flag. BTNADDRECORD sets it to False, so saving inserts and the number-uniqueness check
    ''' runs. BTNUPDATERECORD sets it to True (it also starts True), so saving updates instead.
    ''' </summary>
    Dim X As Boolean = True
    Dim ClsPer As New ClsPermissions
    Private Sub FrmCostCenters_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' In CmbSearch, index 0 means search by number and index 1 means search by name, as both
        ' TxtSearch_TextChanged and BTNPRINTED read it.
        CmbSearch.SelectedIndex = 0
        Me.FillCom()
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        ' The order matters. BTNENABLEDTRUE turns every button on and then applies the permission
        ' check, and the archive check turns off the editing buttons last. Any other order
        ' would switch buttons back on. PermissionString has to be loaded before
        ' SetThisFormPermissions reads it.
        BTNENABLEDTRUE()
        ArchiveFiles()
        ' Loads whatever record the list currently has selected, so the fields are filled when the
        ' form opens. Any error is swallowed by the handler.
        LisBSearch_SelectedIndexChanged(sender, e)
    End Sub
    ''' <summary>
    ''' When FYear is True, the five editing buttons are switched off. Print and Exit keep whatever
    ''' state BTNENABLEDTRUE gave them.
    ''' </summary>
    Public Sub ArchiveFiles()
        If FYear = True Then
            Me.BtnUndo.Enabled = False
            Me.BtnSave.Enabled = False
            Me.BtnNew.Enabled = False
            Me.BtnEdit.Enabled = False
            Me.BtnDelete.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Each of the four buttons follows one permission code checked against PermissionString. Exit,
    ''' Undo and Save are not touched here. It runs at the end of BTNENABLEDTRUE, so it can only
    ''' switch off what that method switched on.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        Me.BtnNew.Enabled = ClsPer.HasPermission(PermissionString, 296)
        Me.BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 297)
        Me.BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, 298)
        Me.BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, 299)
    End Sub
    ''' <summary>
    ''' Refills LisBSearch with this branch's MFrmValue 5 rows, showing MName for ar-Sa and MNameEng
    ''' for en-Us, with MDCode as the value that ShowBranches later receives. For any other
    ''' currentLanguage the list is left as it was.
    ''' </summary>
    Public Sub FillCom()
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX8("MainData", "MName", "MDCode", "MBranchID", BranchID, "MFrmValue", "5", Me.LisBSearch)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX8("MainData", "MNameEng", "MDCode", "MBranchID", BranchID, "MFrmValue", "5", Me.LisBSearch)
        End If
    End Sub
    ''' <summary>
    ''' Blanks text and combo boxes only on the form itself and one container level below it. Boxes
    ''' nested deeper keep their text.
    ''' </summary>
    Private Sub CLEARDATA()
        For Each ctl As Object In Me.Controls
            If TypeOf ctl Is TextBox Or TypeOf ctl Is ComboBox Then
                ctl.Text = ""
            End If
            For Each CTL2 As Control In ctl.Controls
                If TypeOf CTL2 Is TextBox Or TypeOf CTL2 Is ComboBox Then
                    CTL2.Text = ""
                End If
            Next
        Next
    End Sub
    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        BTNADDRECORD()
    End Sub
    Sub BTNADDRECORD()
        ' Puts the form in insert mode before the fields are cleared and opened for typing.
        X = False

        CLEARDATA()
        BtnEnableFalse()
        ' The number box is editable only while adding. Save and Undo set it back to read-only.
        TxtUnitNo.ReadOnly = False
        ' MDCode is drawn over the whole MainData table, while the visible number is limited to
        ' MFrmValue 5 rows, so the two usually differ. On save, TxtUnitID becomes MDCode and
        ' TxtUnitNo becomes MDCodeID.
        TxtUnitID.Text = Clsmain.MaxRecord2("MainData", "MDCode")

        TxtUnitNo.Text = Clsmain.MaxRecord4("MainData", "MDCodeID", "MFrmValue", 5)
        TxtUnitArb.Focus()

    End Sub
    ''' <summary>
    ''' Walks the control tree depth-first and disables every TextBox, ComboBox and Panel at any
    ''' depth. It then re-enables the two search controls so records can still be looked up in
    ''' browse mode. A disabled Panel also disables everything inside it.
    ''' </summary>
    Public Sub EnableFalseTextBox(ByVal root As Control)
        For Each ctl As Control In root.Controls
            EnableFalseTextBox(ctl)
            If TypeOf ctl Is TextBox Then
                DirectCast(ctl, TextBox).Enabled = False
            End If
            If TypeOf ctl Is ComboBox Then
                DirectCast(ctl, ComboBox).Enabled = False
            End If
            If TypeOf ctl Is Panel Then
                DirectCast(ctl, Panel).Enabled = False
            End If
        Next
        TxtSearch.Enabled = True
        CmbSearch.Enabled = True
    End Sub
    ''' <summary>
    ''' Mirror of EnableFalseTextBox for edit mode. The recursion re-enables nested panels too, so
    ''' the boxes inside them become usable again.
    ''' </summary>
    Public Sub EnableTrueTextBox(ByVal root As Control)
        For Each ctl As Control In root.Controls
            EnableTrueTextBox(ctl)
            If TypeOf ctl Is TextBox Then
                DirectCast(ctl, TextBox).Enabled = True
            End If
            If TypeOf ctl Is ComboBox Then
                DirectCast(ctl, ComboBox).Enabled = True
            End If
            If TypeOf ctl Is Panel Then
                DirectCast(ctl, Panel).Enabled = True
            End If
        Next
        TxtSearch.Enabled = True
        CmbSearch.Enabled = True
    End Sub
    ''' <summary>
    ''' Browse state: Save and Undo off, the other buttons on, and all entry fields except search
    ''' disabled, including the parent Browse button. SetThisFormPermissions then switches off any
    ''' of New, Edit, Delete and Print that the user lacks.
    ''' </summary>
    Private Sub BTNENABLEDTRUE()
        Me.BtnUndo.Enabled = False
        Me.BtnSave.Enabled = False
        BtnNew.Enabled = True
        BtnEdit.Enabled = True
        BtnExit.Enabled = True
        BtnDelete.Enabled = True
        BtnPrint.Enabled = True

        LisBSearch.Enabled = True
        TxtSearch.Enabled = True
        EnableFalseTextBox(Me)
        BtnBrowse.Enabled = False
        SetThisFormPermissions()
    End Sub
    ''' <summary>
    ''' Edit state: only Save and Undo work. The record list is locked so the selection cannot
    ''' change under a pending edit. All entry fields and the parent Browse button are enabled.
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
        TxtSearch.Enabled = True
        EnableTrueTextBox(Me)
        BtnBrowse.Enabled = True
    End Sub
    Private Sub BTNSAVEANDUPDATERECORD()
        ' Validations may first fill a blank name from the other language. On any failed check
        ' nothing is written and the form stays in edit mode.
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
    ''' Copies the current-language name into the other-language box when that box is blank.
    ''' Example: under ar-Sa with the Arabic name filled and the English box empty, the English box
    ''' gets the Arabic text, so both name columns are written.
    ''' </summary>
    Public Sub TestLanguege()
        If currentLanguage = "ar-Sa" And TxtUnitEng.Text.Trim = "" Then
            TxtUnitEng.Text = TxtUnitArb.Text
        ElseIf currentLanguage = "en-Us" And TxtUnitArb.Text.Trim = "" Then
            TxtUnitArb.Text = TxtUnitEng.Text
        End If
    End Sub
    ''' <summary>
    ''' Checks in order and stops at the first failure, focusing the box at fault. The checks are:
    ''' number present, current-language name present, number unused (insert only), name not already
    ''' counted for another record, and parent not equal to the record's own MDCode. The result
    ''' starts as True, so reaching the end returns True.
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
            ' A count of "0" means no MFrmValue 5 row has this number yet. Any other result
            ' rejects the new record. Edits skip this check, since the record's own number would
            ' be counted.
            If Clsmain.GetCount5("MainData", "MDCodeID", Me.TxtUnitNo.Text, "MFrmValue", "5") = "0" Then
            Else
                MessageBox.Show(Clsmain.GetMsg("NoFoundN"), Clsmain.GetMsg("HeaderRepN"))
                TxtUnitNo.Focus()
                Return False
            End If
        End If
        If currentLanguage = "ar-Sa" Then
            ' The record number is passed along with the name, and any count other than "0"
            ' rejects the name. This runs on both insert and update, and only against the
            ' current-language column.
            If Clsmain.GetCountNot7("MainData", "MName", Me.TxtUnitArb.Text, "MFrmValue", "5", "MDCodeID", Me.TxtUnitNo.Text) = "0" Then
            Else
                MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
                TxtUnitArb.Focus()
                Return False
            End If
        ElseIf currentLanguage = "en-Us" Then
            If Clsmain.GetCountNot7("MainData", "MNameEng", Me.TxtUnitEng.Text, "MFrmValue", "5", "MDCodeID", Me.TxtUnitNo.Text) = "0" Then
            Else
                MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
                TxtUnitEng.Focus()
                Return False
            End If
        End If
        ' A cost center cannot be its own parent. TxtMainNo holds the parent's MDCode, so it being
        ' equal to TxtUnitID is refused.
        If Me.TxtUnitID.Text = Me.TxtMainNo.Text Then
            MessageBox.Show(Clsmain.GetMsg("NotCostCenter"), Clsmain.GetMsg("HeaderRepN"))
            TxtUnitArb.Focus()
            Return False
        End If

    End Function
    ''' <summary>
    ''' Inserts the form as a new MainData row for the current branch, with MFrmValue 5 and MAccID
    ''' 0. Text values bound to Int parameters are converted when the command runs, so text that
    ''' does not convert fails inside the Try and its message is shown. The log call follows the
    ''' insert with action code 0, whether or not a row was added.
    ''' </summary>
    Sub SAVERECORD()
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
            SqlComm.Parameters(0).Value = Me.TxtUnitID.Text
            SqlComm.Parameters(1).Value = Me.TxtUnitNo.Text
            SqlComm.Parameters(2).Value = BranchID
            SqlComm.Parameters(3).Value = Me.TxtUnitArb.Text
            SqlComm.Parameters(4).Value = Me.TxtUnitNotes.Text
            SqlComm.Parameters(5).Value = 5
            SqlComm.Parameters(6).Value = 0
            ' Val turns an empty parent box into 0, so a center with no parent is saved with PerNo
            ' 0. That is the same value BtnBrowse treats as no selection.
            SqlComm.Parameters(7).Value = Val(TxtMainNo.Text)
            SqlComm.Parameters(8).Value = TxtUnitEng.Text
            Dim RES As Integer = SqlComm.ExecuteNonQuery()
            Clsmain.SaveAllTransfer("إضافة مركز تكلفة", 50, 0, Me.TxtUnitNo.Text, BranchID)
            ' Only after a successful insert does the form return to browse mode and reload the
            ' list. Otherwise it stays in edit mode with the typed data.
            If RES > 0 Then
                TxtUnitNo.ReadOnly = True
                BTNENABLEDTRUE()
                Me.FillCom()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        SqlComm.Dispose()
        SqlConn.Close()
    End Sub
    ''' <summary>
    ''' Rewrites every column of the row whose MDCode equals TxtUnitID. MDCode is set to its own
    ''' value, so it acts as the fixed key while MDCodeID and the names can change. The change is
    ''' logged with action code 1.
    ''' </summary>
    Sub UPDATERECORD()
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
            SqlComm.Parameters(0).Value = Me.TxtUnitID.Text
            SqlComm.Parameters(1).Value = Me.TxtUnitNo.Text
            SqlComm.Parameters(2).Value = BranchID
            SqlComm.Parameters(3).Value = Me.TxtUnitArb.Text
            SqlComm.Parameters(4).Value = Me.TxtUnitNotes.Text
            SqlComm.Parameters(5).Value = 5
            SqlComm.Parameters(6).Value = 0
            SqlComm.Parameters(7).Value = Val(TxtMainNo.Text)
            SqlComm.Parameters(8).Value = TxtUnitEng.Text
            Dim RES As Integer = SqlComm.ExecuteNonQuery()
            Clsmain.SaveAllTransfer("تعديل مركز تكلفة", 50, 1, Me.TxtUnitNo.Text, BranchID)
            If RES > 0 Then
                TxtUnitNo.ReadOnly = True
                BTNENABLEDTRUE()

                ' FillCom rebuilds the list, so the selected position is saved first and restored
                ' afterwards to keep the same place selected.
                Dim index As Integer = Me.LisBSearch.SelectedIndex
                Me.FillCom()
                Me.LisBSearch.SelectedIndex = index

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        SqlComm.Dispose()
        SqlConn.Close()
    End Sub
    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        BTNUPDATERECORD()
    End Sub
    ''' <summary>
    ''' Requires a loaded record. A user without LISTEditMainDatas must pass the PIN dialog, where a
    ''' P of 0 cancels. Only after that is X set to True and edit mode entered.
    ''' </summary>
    Sub BTNUPDATERECORD()
        If TxtUnitNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If
        If ClsPer.HasPermission(PermissionString, ePermissions.LISTEditMainDatas) = False Then
            Dim frm As New FrmConfimPasswordPIN
            frm.ShowDialog()
            If frm.P = 0 Then Exit Sub
        End If
        X = True
        BtnEnableFalse()
    End Sub
    Private Sub BtnUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUndo.Click
        BTNUNDORECORD()
    End Sub
    Sub BTNUNDORECORD()
        ' Discards edits by returning to browse mode and reloading the list's selected record from
        ' the database.
        BTNENABLEDTRUE()
        TxtUnitNo.ReadOnly = True
        ShowBranches(Me.LisBSearch.SelectedValue)
    End Sub
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        DELETEDRECORD()
    End Sub
    ''' <summary>
    ''' Sends shortcut keys to the same actions as the buttons: F2 new, F3 edit, F5 save, F6 undo,
    ''' F8 delete, F4 print, Escape exit. Each is gated on its button being enabled, so the
    ''' permission, archive and mode rules apply to keys too. The function returns its default
    ''' False, so every key still goes on to normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, _
        ByVal keyData As System.Windows.Forms.Keys) _
        As Boolean
        If keyData = Keys.Enter Then
            ' Enter is turned into Tab to step between fields. Because the key is not reported as
            ' handled, the Enter itself is still delivered as well.
            SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.F8 Then
            If BtnDelete.Enabled = True Then
                DELETEDRECORD()
            Else
            End If
        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then
                BTNPRINTED()
            Else
            End If
        End If
        If keyData = Keys.F2 Then
            If BtnNew.Enabled = True Then
                BTNADDRECORD()
            Else
            End If
        End If
        If keyData = Keys.F6 Then
            If BtnUndo.Enabled = True Then
                BTNUNDORECORD()
            Else
            End If
        End If
        If keyData = Keys.F3 Then
            If BtnEdit.Enabled = True Then
                BTNUPDATERECORD()
            Else
            End If
        End If
        If keyData = Keys.F5 Then
            If BtnSave.Enabled = True Then
                BTNSAVEANDUPDATERECORD()
            Else
            End If
        End If
        If keyData = Keys.Escape Then
            If BtnExit.Enabled = True Then
                Me.Close()
            Else
            End If
        End If
    End Function
    ''' <summary>
    ''' The confirmation defaults to No. The delete matches on the visible number, MFrmValue 5 and
    ''' the current branch rather than on MDCode. It is logged with action code 2 after the command,
    ''' whether or not a row was removed.
    ''' </summary>
    Public Sub DELETEDRECORD()
        If TxtUnitNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteN"), Clsmain.GetMsg("HeaderRepN"))
        Else
            Dim msgrst As String
            msgrst = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
            If msgrst = vbYes Then
                ' The permission and PIN check comes after the Yes answer, so a user without
                ' permission confirms first and then enters the PIN.
                If ClsPer.HasPermission(PermissionString, ePermissions.LISTEditMainDatas) = False Then
                    Dim frm As New FrmConfimPasswordPIN
                    frm.ShowDialog()
                    If frm.P = 0 Then Exit Sub
                End If
                Dim SqlConn As New SqlClient.SqlConnection
                SqlConn.ConnectionString = SqlConstring
                SqlConn.Open()

                Dim SqlComm As New SqlClient.SqlCommand
                SqlComm.Connection = SqlConn
                SqlComm.CommandType = CommandType.Text
                Try
                    SqlComm.CommandText = "Delete from dbo.MainData   where  MDCodeID =@MDCodeID And MFrmValue=5 and MBranchID=@MBranchID"
                    SqlComm.Parameters.AddWithValue("@MDCodeID", Me.TxtUnitNo.Text)
                    SqlComm.Parameters.AddWithValue("@MBranchID", BranchID)
                    Dim RES As Integer = SqlComm.ExecuteNonQuery()
                    Clsmain.SaveAllTransfer("حذف مركز تكلفة", 50, 2, Me.TxtUnitNo.Text, BranchID)

                    If RES > 0 Then
                        ' After a delete the fields are cleared and the list reloaded, so no
                        ' record is loaded until the user picks one.
                        Call CLEARDATA()
                        Me.FillCom()
                    End If
                Catch ex As Exception
                    ' Any database error during the delete ends here with one fixed message
                    ' instead of the exception text, and the fields are left as they were.
                    MsgBox("لايمكن حذف هذا مركز التكلفه لانه له حركه")
                End Try
                SqlComm.Dispose()
                SqlConn.Close()
            End If
        End If
    End Sub
    Private Sub LisBSearch_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LisBSearch.SelectedIndexChanged
        Try
            ' Errors from loading are discarded, so an unusable selection just leaves the fields
            ' as they are.
            ShowBranches(LisBSearch.SelectedValue)
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Loads the row with MDCode equal to ValueID, MFrmValue 5 and this branch. If nothing matches,
    ''' the fields stay unchanged. Setting TxtMainNo fires TxtMainNo_TextChanged, which looks up the
    ''' parent's name. The Function returns Nothing, every error is swallowed, and Finally closes
    ''' the connection.
    ''' </summary>
    Function ShowBranches(ByVal ValueID As String)
        Dim SqlConn As New SqlClient.SqlConnection
        Try
            SqlConn.ConnectionString = SqlConstring

            Dim sqlcomm As New SqlClient.SqlCommand
            sqlcomm.Connection = SqlConn
            SqlConn.Open()
            sqlcomm.CommandText = "select * from MainData where MDCode =@MDCode And MFrmValue=5 and MBranchID=@MBranchID"
            sqlcomm.Parameters.AddWithValue("@MDCode", ValueID)
            sqlcomm.Parameters.AddWithValue("@MBranchID", BranchID)
            Dim reader As SqlClient.SqlDataReader
            reader = sqlcomm.ExecuteReader()
            If reader.Read() Then
                Me.TxtUnitID.Text = reader("MDCode").ToString
                Me.TxtUnitNo.Text = reader("MDCodeID").ToString
                Me.TxtUnitArb.Text = reader("MName").ToString
                Me.TxtUnitEng.Text = reader("MNameEng").ToString
                Me.TxtUnitNotes.Text = reader("MNotes").ToString
                ' Val of an empty or null PerNo gives 0, so a center with no parent shows 0. The
                ' Double is turned back into text for the box.
                TxtMainNo.Text = Val(reader("PerNo").ToString)
            End If
            reader.Close()
            SqlConn.Close()
        Catch ex As Exception

        Finally
            SqlConn.Close()
        End Try
    End Function
    ''' <summary>
    ''' Runs on every keystroke. Index 0 filters the list by number (MDCodeID) and index 1 by the
    ''' current-language name. The list keeps MDCode as its value, so picking a result still feeds
    ''' ShowBranches correctly.
    ''' </summary>
    Private Sub TxtSearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtSearch.TextChanged
        If CmbSearch.SelectedIndex = 0 Then
            Clsmain.SearchTabNo10("MainData", "MName", "MDCode", "MDCodeID", TxtSearch.Text, "MFrmValue", 5, LisBSearch, "MBranchID", BranchID)
        ElseIf CmbSearch.SelectedIndex = 1 Then
            If currentLanguage = "ar-Sa" Then
                Clsmain.SearchTabNo10("MainData", "MName", "MDCode", "MName", TxtSearch.Text, "MFrmValue", 5, LisBSearch, "MBranchID", BranchID)
            ElseIf currentLanguage = "en-Us" Then
                Clsmain.SearchTabNo10("MainData", "MNameEng", "MDCode", "MNameEng", TxtSearch.Text, "MFrmValue", 5, LisBSearch, "MBranchID", BranchID)
            End If
        End If
    End Sub
    Private Sub TxtUnitNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtMainNo.KeyPress, TxtUnitNo.KeyPress
        ' Shared by the number and parent boxes. Only characters that IsNumeric accepts get
        ' through, plus Enter (13), NUL (0) and Backspace (8); every other key press is swallowed.
        If Not Asc(e.KeyChar) = 13 AndAlso _
       Not Asc(e.KeyChar) = 0 AndAlso _
       Not Asc(e.KeyChar) = 8 AndAlso _
       Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    Private Sub TxtUnitNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtUnitNo.TextChanged

    End Sub
    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Builds the report query from the same filter the search box uses: single quotes in the
    ''' search text are doubled and the text is matched as a prefix. With an empty search box, all
    ''' of this branch's cost centers are printed. The report file is chosen by language, and any
    ''' failure is swallowed without a message.
    ''' </summary>
    Function BTNPRINTED()
        Try
            Dim CmdTXT As String = ""
            Dim ds As New Reports.DSReport
            If TxtSearch.Text = "" Then
                CmdTXT = "Select * from ViewMainData where MFrmValue=5 and MBranchID=" & BranchID & ""
            ElseIf CmbSearch.SelectedIndex = 0 Then
                CmdTXT = "Select * from ViewMainData where MFrmValue=5 and MDCodeID  like N'" & Me.TxtSearch.Text.Replace("'", "''") & "%' and MBranchID=" & BranchID & ""
            ElseIf CmbSearch.SelectedIndex = 1 Then
                If currentLanguage = "ar-Sa" Then
                    CmdTXT = "Select * from ViewMainData where MFrmValue=5 and MName  like N'" & Me.TxtSearch.Text.Replace("'", "''") & "%' and MBranchID=" & BranchID & " "
                ElseIf currentLanguage = "en-Us" Then
                    CmdTXT = "Select * from ViewMainData where MFrmValue=5 and MNameEng  like N'" & Me.TxtSearch.Text.Replace("'", "''") & "%' and MBranchID=" & BranchID & " "
                End If
            End If

            Dim Rpath As String = ""
            If currentLanguage = "ar-Sa" Then
                Rpath = Application.StartupPath & "\CostCenterData.rpt"
            ElseIf currentLanguage = "en-Us" Then
                Rpath = Application.StartupPath & "\CostCenterDataEng.rpt"
            End If

            Dim R As New Reports.ClsReport
            R.SetvaluesForReport(CmdTXT, ds, Rpath, "ViewMainData")
            Dim FRmRpt As New Reports.FrmMainReport
            FRmRpt.Show()
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Switches the keyboard input language when a name box gets focus, so each name is typed in
    ''' its own script.
    ''' </summary>
    Private Sub TxtUnitArb_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtUnitArb.GotFocus
        SetKeyboardLanguage("ar-SA")
    End Sub

    Private Sub TxtUnitEng_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtUnitArb.TextChanged

    End Sub
    Private Sub TxtUnitEng_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtUnitEng.GotFocus
        SetKeyboardLanguage("en")
    End Sub
    ''' <summary>
    ''' Shows the parent's name for the number in TxtMainNo, looked up by MDCode within this branch.
    ''' It runs both when the user types a parent number and when ShowBranches loads a record.
    ''' Lookup errors are ignored.
    ''' </summary>
    Private Sub TxtMainNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtMainNo.TextChanged
        Try
            If currentLanguage = "ar-Sa" Then
                TxtMainCostCenter.Text = Clsmain.GetEnter8("MainData", "MName", "MFrmValue", "5", "MBranchID", BranchID, "MDCode", TxtMainNo.Text)
            ElseIf currentLanguage = "en-Us" Then
                TxtMainCostCenter.Text = Clsmain.GetEnter8("MainData", "MNameEng", "MFrmValue", "5", "MBranchID", BranchID, "MDCode", TxtMainNo.Text)
            End If

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Opens the cost-center tree as a modal dialog and takes its CostNo as the parent's MDCode.
    ''' Setting TxtMainNo already triggers the branch-scoped lookup. For any CostNo other than "0",
    ''' the name is fetched again through GetEnter6 with only MFrmValue and MDCode, and focus moves
    ''' to the Arabic name.
    ''' </summary>
    Private Sub BtnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrowse.Click

        Dim FTR As New FrmTreeCostCenter
        FTR.ShowDialog()

        Me.TxtMainNo.Text = FTR.CostNo


        If TxtMainNo.Text.ToString <> "0" Then
            If currentLanguage = "ar-Sa" Then
                TxtMainCostCenter.Text = Clsmain.GetEnter6("MainData", "MName", "MFrmValue", "5", "MDCode", TxtMainNo.Text)
            ElseIf currentLanguage = "en-Us" Then
                TxtMainCostCenter.Text = Clsmain.GetEnter6("MainData", "MNameEng", "MFrmValue", "5", "MDCode", TxtMainNo.Text)
            End If

            TxtUnitArb.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Opens the tree for viewing only; its result is not read.
    ''' </summary>
    Private Sub BtnBrowseTree_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrowseTree.Click
        Dim FTR As New FrmTreeCostCenter
        FTR.ShowDialog()
    End Sub

    Private Sub TxtMainCostCenter_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtMainCostCenter.TextChanged

    End Sub
End Class
