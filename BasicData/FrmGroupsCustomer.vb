' Maintains customer-group records, which are the rows of the MainData table whose MFrmValue is 7,
' through a form with a search list, edit fields and New/Edit/Save/Undo/Delete/Print buttons. The
' field X holds the mode: BTNADDRECORD sets it False and BTNUPDATERECORD sets it True, and
' BTNSAVEANDUPDATERECORD reads it to choose between insert and update. BTNENABLEDTRUE and
' BtnEnableFalse switch the form between browsing and editing, and permissions and the
' archive-year lock are applied after every switch back to browsing. Picking a list entry loads
' its row through ShowBranches, and each write is followed by an audit call and a refill of the
' list.
Imports System.Data.SqlClient

Public Class FrmGroupsCustomer
    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Mode flag: False while a new record is being entered, True otherwise; the save path and the
    ''' duplicate-number check both depend on it.
    ''' </summary>
    Dim X As Boolean = True
    Dim ClsPer As New Classes.ClsPermissions
    Private Sub FrmGroupsCustomer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Under Arabic the designer layout is used unchanged; under English it is mirrored by
        ' flipflop.
        If currentLanguage = "ar-Sa" Then
        ElseIf currentLanguage = "en-Us" Then
            flipflop()
        End If

        CmbSearch.SelectedIndex = 1
        FillCom()

        ' The permission string must be loaded before BTNENABLEDTRUE, because that call ends by
        ' applying SetThisFormPermissions to it.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        BTNENABLEDTRUE()
        SetThisFormPermissions()
        ArchiveFiles()
        ' Loads the row of whatever entry the list holds after FillCom, so the fields are not
        ' empty on opening.
        LisBSearch_SelectedIndexChanged(sender, e)
    End Sub

    ''' <summary>
    ''' Mirrors each control inside every top-level GroupBox horizontally; for example, in a box 300
    ''' wide, a control at Left 20 with Width 100 moves to Left 300 - (20 + 100) = 180. Controls
    ''' placed directly on the form are not moved.
    ''' </summary>
    Sub flipflop()
        Dim X As Control
        Dim w As Control

        For Each X In Me.Controls
            If TypeOf X Is GroupBox Then
                For Each w In X.Controls
                    Dim inme As Control = w
                    inme.Location = New Point(Val(X.Width - (w.Left + w.Width)), w.Top)
                    inme = Nothing
                Next w
            End If
        Next X
    End Sub

    Sub ArchiveFiles()
        ' When FYear is True, every editing button is disabled whatever the permissions allow,
        ' leaving browse and print only.
        If FYear = True Then
            BtnUndo.Enabled = False
            BtnSave.Enabled = False

            BtnNew.Enabled = False
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        End If
    End Sub
    Private Sub SetThisFormPermissions()
        ' Each button follows its own permission code in the user's permission string; these
        ' assignments override the True values set in BTNENABLEDTRUE.
        BtnNew.Enabled = ClsPer.HasPermission(PermissionString, 362)
        BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 363)
        BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, 364)
        BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, 365)
    End Sub
    Sub FillCom()
        If currentLanguage = "ar-Sa" Then
            ' Fills the search list from MainData rows with MFrmValue 7, using MDCode as the value
            ' and the name column of the current language as the text.
            Clsmain.FILLCOMBOBOX6("MainData", "MName", "MDCode", "MFrmValue", "7", LisBSearch)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("MainData", "MNameEng", "MDCode", "MFrmValue", "7", LisBSearch)
        End If

    End Sub
    ''' <summary>
    ''' Blanks TextBoxes and ComboBoxes placed on the form and those one container deep, such as
    ''' inside a GroupBox; controls nested any deeper keep their text.
    ''' </summary>
    Private Sub CLEARDATA()
        For Each ctrl As Object In Me.Controls
            If TypeOf ctrl Is TextBox Or TypeOf ctrl Is ComboBox Then
                ctrl.Text = ""
            End If
            For Each picBx As Control In ctrl.Controls
                If TypeOf (picBx) Is TextBox Or TypeOf (picBx) Is ComboBox Then
                    Dim pb As Control = picBx
                    pb.Text = ""
                    pb = Nothing
                End If
            Next picBx
        Next ctrl
    End Sub
    Private Sub BtnNew_Click(sender As Object, e As EventArgs) Handles BtnNew.Click
        BTNADDRECORD()
    End Sub
    Public Sub BTNADDRECORD()
        ' Entering add mode: X = False makes Save insert and makes Validations reject a number
        ' already in use.
        X = False
        CLEARDATA()
        BtnEnableFalse()
        TxtUnitNo.ReadOnly = False
        ' The hidden key MDCode and the visible number MDCodeID are proposed separately; the
        ' number is computed only among rows with MFrmValue 7, and it stays editable because
        ' ReadOnly was just cleared.
        TxtUnitID.Text = Clsmain.MaxRecord2("MainData", "MDCode")
        TxtUnitNo.Text = Clsmain.MaxRecord4("MainData", "MDCodeID", "MFrmValue", "7")
        TxtUnitArb.Focus()
    End Sub
    ''' <summary>
    ''' Recurses depth-first, disabling every TextBox, ComboBox and Panel in the tree; the search
    ''' box and search-mode combo are re-enabled after each level so browsing still works.
    ''' </summary>
    Public Sub EnableFalseTextBox(ByVal root As Control)
        For Each subCtrl As Control In root.Controls
            EnableFalseTextBox(subCtrl)
            If TypeOf subCtrl Is TextBox Then CType(subCtrl, TextBox).Enabled = False
            If TypeOf subCtrl Is ComboBox Then CType(subCtrl, ComboBox).Enabled = False
            If TypeOf subCtrl Is Panel Then CType(subCtrl, Panel).Enabled = False
        Next subCtrl
        TxtSearch.Enabled = True
        CmbSearch.Enabled = True
    End Sub
    Public Sub EnableTrueTextBox(ByVal root As Control)
        For Each subCtrl As Control In root.Controls
            EnableTrueTextBox(subCtrl)
            If TypeOf subCtrl Is TextBox Then CType(subCtrl, TextBox).Enabled = True
            If TypeOf subCtrl Is ComboBox Then CType(subCtrl, ComboBox).Enabled = True
            If TypeOf subCtrl Is Panel Then CType(subCtrl, Panel).Enabled = True
        Next subCtrl
        TxtSearch.Enabled = True
        CmbSearch.Enabled = True
    End Sub
    Private Sub BTNENABLEDTRUE()
        ' Browse mode: Save and Undo are off and the rest are on, but the two calls at the end may
        ' switch buttons off again, so they must stay last.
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

        ' Edit mode: only Save and Undo are active, and the list is locked so a selection change
        ' cannot overwrite the fields being edited.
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
        ' No database write happens unless Validations passes; X then picks the insert or the
        ' update.
        If (Validations()) = True Then
            If (X = False) Then
                SAVERECORD()
            Else
                If X = True Then
                    UPDATERECORD()
                End If
            End If
        End If
    End Sub
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
       BTNSAVEANDUPDATERECORD()
    End Sub

    ''' <summary>
    ''' Before validating, an empty name in the other language is filled from the current-language
    ''' name, so both MName and MNameEng receive a value.
    ''' </summary>
    Sub TestLanguege()
        ' test arabic

        If (currentLanguage = "ar-Sa") And TxtUnitEng.Text.Trim = "" Then
            TxtUnitEng.Text = TxtUnitArb.Text
        ElseIf (currentLanguage = "en-Us") And TxtUnitArb.Text.Trim = "" Then
            TxtUnitArb.Text = TxtUnitEng.Text
        End If
    End Sub

    Function Validations() As Boolean
        TestLanguege()
        Validations = True
        ' Checks run in order and stop at the first failure, focusing the offending box: the
        ' number, then the current-language name, then number uniqueness on insert, then name
        ' uniqueness.
        If TxtUnitNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectNoN"), Clsmain.GetMsg("HeaderRepN"))
            TxtUnitNo.Focus()
            Validations = False
            Exit Function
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
                ' A count of "0" for this number among rows with MFrmValue 7 is required only when
                ' adding; an edit keeps its own number.
                If Clsmain.GetCount5("MainData", "MDCodeID", TxtUnitNo.Text, "MFrmValue", "7") = "0" Then
                Else
                    MessageBox.Show(Clsmain.GetMsg("NoFoundN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtUnitNo.Focus()
                    Validations = False
                    Exit Function
                End If
            End If

            If currentLanguage = "ar-Sa" Then
                ' The name check is passed the current number as well as the name; any result
                ' other than "0" rejects the save.
                If Clsmain.GetCountNot7("MainData", "MName", TxtUnitArb.Text, "MFrmValue", "7", "MDCodeID", TxtUnitNo.Text) = "0" Then
                Else
                    MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtUnitArb.Focus()
                    Validations = False
                End If
            ElseIf currentLanguage = "en-Us" Then
                If Clsmain.GetCountNot7("MainData", "MNameEng", TxtUnitEng.Text, "MFrmValue", "7", "MDCodeID", TxtUnitNo.Text) = "0" Then
                Else
                    MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtUnitEng.Focus()
                    Validations = False
                End If
            End If
        End If
    End Function

    Sub SAVERECORD()
        Dim SQLCon As New SqlConnection
        SQLCon.ConnectionString = SqlConstring
        SQLCon.Open()
        Dim SQLCom As New SqlCommand
        SQLCom.Connection = SQLCon
        SQLCom.CommandType = CommandType.StoredProcedure
        Try
            SQLCom.CommandText = "Insert_MainDataBasic"
            ' Parameters are added in a fixed order and their values are then set by index 0 to 7,
            ' so the Add calls and the value assignments must stay in the same order.
            SQLCom.Parameters.Add("@MDCode", SqlDbType.Int).Direction = ParameterDirection.Input
            SQLCom.Parameters.Add("@MDCodeID", SqlDbType.Int).Direction = ParameterDirection.Input
            SQLCom.Parameters.Add("@MBranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            SQLCom.Parameters.Add("@MName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            SQLCom.Parameters.Add("@MNotes", SqlDbType.NText).Direction = ParameterDirection.Input
            SQLCom.Parameters.Add("@MFrmValue", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SQLCom.Parameters.Add("@MAccID", SqlDbType.Int).Direction = ParameterDirection.Input
            SQLCom.Parameters.Add("@MNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input

            SQLCom.Parameters(0).Value = TxtUnitID.Text
            SQLCom.Parameters(1).Value = TxtUnitNo.Text
            SQLCom.Parameters(2).Value = BranchID
            SQLCom.Parameters(3).Value = TxtUnitArb.Text
            SQLCom.Parameters(4).Value = TxtUnitNotes.Text
            ' MFrmValue is always written as 7, which keeps the row within the set this form
            ' lists, searches and deletes; MAccID is written as 0.
            SQLCom.Parameters(5).Value = 7
            SQLCom.Parameters(6).Value = 0
            SQLCom.Parameters(7).Value = TxtUnitEng.Text
            Dim res As Integer = SQLCom.ExecuteNonQuery
            ' The audit entry is written once ExecuteNonQuery returns, whatever the row count;
            ' code 0 marks an insert here, and the update and delete paths pass 1 and 2.
            Clsmain.SaveAllTransfer("إضافة مجموعة عميل", 62, 0, TxtUnitNo.Text, 0)
            ' Only when a row was affected does the form return to browse mode and refill the
            ' list; otherwise it stays in edit mode with the typed data intact.
            If res > 0 Then
                TxtUnitNo.ReadOnly = True
                BTNENABLEDTRUE()
                FillCom()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
        SQLCom.Dispose()
        SQLCon.Close()
    End Sub

    Sub UPDATERECORD()
        Dim SQLCon As New SqlConnection
        SQLCon.ConnectionString = SqlConstring
        SQLCon.Open()
        Dim SQLCom As New SqlCommand
        SQLCom.Connection = SQLCon
        SQLCom.CommandType = CommandType.StoredProcedure
        Try
            SQLCom.CommandText = "Update_MainDataBasic"
            SQLCom.Parameters.Add("@MDCode", SqlDbType.Int).Direction = ParameterDirection.Input
            SQLCom.Parameters.Add("@MDCodeID", SqlDbType.Int).Direction = ParameterDirection.Input
            SQLCom.Parameters.Add("@MBranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            SQLCom.Parameters.Add("@MName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            SQLCom.Parameters.Add("@MNotes", SqlDbType.NText).Direction = ParameterDirection.Input
            SQLCom.Parameters.Add("@MFrmValue", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SQLCom.Parameters.Add("@MAccID", SqlDbType.Int).Direction = ParameterDirection.Input
            SQLCom.Parameters.Add("@MNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            ' Same parameter layout as the insert; the row to change is identified by the stored
            ' procedure from these values, including MDCode taken from the loaded record.
            SQLCom.Parameters(0).Value = TxtUnitID.Text
            SQLCom.Parameters(1).Value = TxtUnitNo.Text
            SQLCom.Parameters(2).Value = BranchID
            SQLCom.Parameters(3).Value = TxtUnitArb.Text
            SQLCom.Parameters(4).Value = TxtUnitNotes.Text
            SQLCom.Parameters(5).Value = 7
            SQLCom.Parameters(6).Value = 0
            SQLCom.Parameters(7).Value = TxtUnitEng.Text
            Dim res As Integer = SQLCom.ExecuteNonQuery
            Clsmain.SaveAllTransfer("تعديل مجموعة عميل", 62, 1, TxtUnitNo.Text, 0)
            If res > 0 Then
                TxtUnitNo.ReadOnly = True
                BTNENABLEDTRUE()
                ' The list position is saved before FillCom repopulates the list and restored
                ' afterwards; it is restored by index, so the entry at that position after the
                ' refill is selected.
                Dim Top As Integer = LisBSearch.SelectedIndex
                FillCom()
                LisBSearch.SelectedIndex = Top
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
        SQLCom.Dispose()
        SQLCon.Close()
    End Sub
    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
       BTNUPDATERECORD()
    End Sub
    Public Sub BTNUPDATERECORD()

        ' An empty number means no record is loaded, so there is nothing to edit.
        If TxtUnitNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If
        ' Without the edit permission, the PIN dialog must be passed; a P value of 0 cancels the
        ' edit.
        If Not ClsPer.HasPermission(PermissionString, ePermissions.LISTEditMainDatas) Then


            Dim y As New Classes.FrmConfimPasswordPIN()

            y.ShowDialog()
            If y.P = 0 Then
                Exit Sub
            End If



        End If


        ' X = True sends the next Save to UPDATERECORD and skips the duplicate-number check.
        X = True


        BtnEnableFalse()

    End Sub

    Private Sub BtnUndo_Click(sender As Object, e As EventArgs) Handles BtnUndo.Click
     BTNUNDORECORD()
    End Sub
    Public Sub BTNUNDORECORD()
        ' Undo discards typed changes by returning to browse mode and reloading the selected list
        ' entry from the database.
        BTNENABLEDTRUE()
        TxtUnitNo.ReadOnly = True
        ShowBranches(LisBSearch.SelectedValue)
    End Sub


    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Close()
    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
     DELETEDRECORD()
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean


        ' Enter is turned into Tab so the user moves from field to field; the function returns the
        ' default False, so the key is still handled normally as well.
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If

        ' Each function key runs the same routine as its button, but only while that button is
        ' enabled, so the keys follow the same mode and permission rules.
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
                Close()
            Else

            End If
        End If

    End Function
    Sub DELETEDRECORD()
        If TxtUnitNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If
        Dim Answer As String
        ' The second button (No) is the default, so pressing Enter at the prompt does not delete.
        Answer = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
        If Answer = vbYes Then


            ' The same permission or PIN gate as editing applies, and it is checked after the user
            ' has confirmed the delete.
            If Not ClsPer.HasPermission(PermissionString, ePermissions.LISTEditMainDatas) Then


                Dim F As New Classes.FrmConfimPasswordPIN()

                F.ShowDialog()
                If F.P = 0 Then
                    Exit Sub
                End If



            End If


            Dim CON As New SqlConnection
            CON.ConnectionString = SqlConstring
            CON.Open()
            Dim COM As New SqlCommand
            COM.Connection = CON
            COM.CommandType = CommandType.Text
            Try
                ' Rows are deleted by visible number restricted to MFrmValue 7, so any row with
                ' the same number under another MFrmValue is untouched.
                COM.CommandText = "Delete from dbo.MainData   where  MDCodeID =@MDCodeID And MFrmValue=7"
                COM.Parameters.AddWithValue("@MDCodeID", TxtUnitNo.Text)
                Dim res As Integer = COM.ExecuteNonQuery
                Clsmain.SaveAllTransfer("حذف مجموعة عميل", 62, 2, TxtUnitNo.Text, 0)
                ' After a successful delete the fields are cleared and the list refilled; any
                ' exception shows a fixed not-deleted message instead of the exception text.
                If res > 0 Then
                    CLEARDATA()
                    FillCom()
                End If
            Catch ex As Exception
                MessageBox.Show(Clsmain.GetMsg("NotDeleteN"), Clsmain.GetMsg("HeaderRepN"))
            End Try
            COM.Dispose()
            CON.Close()
        Else
            Exit Sub
        End If
    End Sub
    Private Sub LisBSearch_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LisBSearch.SelectedIndexChanged
        Try
            ' Exceptions are swallowed here, for example while the list is being refilled and
            ' SelectedValue is not yet usable.
            ShowBranches(LisBSearch.SelectedValue)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Looks the row up by MDCode, the list's value, not by the visible number; if no row matches,
    ''' the fields keep their previous contents, and errors are ignored.
    ''' </summary>
    Function ShowBranches(ValueID As String)
        Try
            Using SqlConn As New SqlConnection
            SqlConn.ConnectionString = SqlConstring
            Dim SqlComm As New SqlCommand
            SqlComm.Connection = SqlConn

            SqlConn.Open()
            SqlComm.CommandText = "select * from MainData where MDCode =@MDCode And MFrmValue=7"
            SqlComm.Parameters.AddWithValue("@MDCode", ValueID)
            Using DR As SqlDataReader = SqlComm.ExecuteReader()
            ' Only the first matching row is read.
            If DR.Read Then
                TxtUnitID.Text = DR.Item("MDCode").ToString
                TxtUnitNo.Text = DR.Item("MDCodeID").ToString
                TxtUnitArb.Text = DR.Item("MName").ToString
                TxtUnitEng.Text = DR.Item("MNameEng").ToString

                TxtUnitNotes.Text = DR.Item("MNotes").ToString
            End If
            DR.Close()
            End Using
            SqlConn.Close()
            End Using
        Catch ex As Exception
        End Try
    End Function
    Private Sub TxtSearch_TextChanged(sender As Object, e As EventArgs) Handles TxtSearch.TextChanged
        ' Search mode 0 filters on the number MDCodeID but still shows names in the current
        ' language; mode 1, the default set on load, filters on that name column.
        If CmbSearch.SelectedIndex = 0 Then
            Clsmain.SearchTabNo8("MainData", If(currentLanguage = "en-Us", "MNameEng", "MName"), "MDCode", "MDCodeID", TxtSearch.Text, "MFrmValue", 7, LisBSearch)
        ElseIf CmbSearch.SelectedIndex = 1 Then
            If currentLanguage = "ar-Sa" Then
                Clsmain.SearchTabNo8("MainData", "MName", "MDCode", "MName", TxtSearch.Text, "MFrmValue", 7, LisBSearch)
            ElseIf currentLanguage = "en-Us" Then
                Clsmain.SearchTabNo8("MainData", "MNameEng", "MDCode", "MNameEng", TxtSearch.Text, "MFrmValue", 7, LisBSearch)
            End If
        End If
    End Sub
    Private Sub TxtUnitNo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtUnitNo.KeyPress
        ' Allows only digits plus Enter (13), NUL (0) and Backspace (8); for example '5' is
        ' accepted and 'a' is discarded.
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    Public Function BTNPRINTED()
        Try

            Dim SQ As String = ""


            Dim DS As New Reports.DSReport
            ' Single quotes are doubled because the search text is placed inside an N'...' string
            ' literal in the query built below.
            Dim SearchText As String = TxtSearch.Text.Replace("'", "''")
            ' The report query repeats the on-screen filter: all rows with MFrmValue 7 when the
            ' search box is empty, otherwise a prefix match on the number or on the
            ' current-language name.
            If TxtSearch.Text = "" Then
                SQ = "Select * from ViewMainData" & " where MFrmValue=7"
            Else
                If CmbSearch.SelectedIndex = 0 Then
                    SQ = "Select * from ViewMainData" & " where MFrmValue=7" & " and MDCodeID  like N'" & SearchText & "%'"
                ElseIf CmbSearch.SelectedIndex = 1 Then
                    If currentLanguage = "ar-Sa" Then
                        SQ = "Select * from ViewMainData" & " where MFrmValue=7" & " and MName  like N'" & SearchText & "%'"
                    ElseIf currentLanguage = "en-Us" Then
                        SQ = "Select * from ViewMainData" & " where MFrmValue=7" & " and MNameEng  like N'" & SearchText & "%'"
                    End If

                End If
            End If
            Dim s As String = ""
            If currentLanguage = "ar-Sa" Then
                ' The report file is picked by language from the application folder and, together
                ' with the query, handed to ClsReport before the report form is shown.
                s = Application.StartupPath & "\GroupsCustomer.rpt"
            ElseIf currentLanguage = "en-Us" Then
                s = Application.StartupPath & "\GroupsCustomerEng.rpt"
            End If

            Dim CLS As New Reports.ClsReport
            CLS.SetvaluesForReport(SQ, DS, s, "ViewMainData")
            Dim REPORT As New Reports.FrmMainReport
            REPORT.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))

        End Try
    End Function


    Private Sub GroupBox3_Enter(sender As Object, e As EventArgs) Handles GroupBox3.Enter

    End Sub

    Private Sub TxtUnitArb_GotFocus(sender As Object, e As EventArgs) Handles TxtUnitArb.GotFocus
        ' Switches the input language when a name box gains focus, Arabic for the Arabic name and
        ' English for the English one.
        SetKeyboardLanguage("ar-SA")
    End Sub

    Private Sub TxtUnitEng_TextChanged(sender As Object, e As EventArgs) Handles TxtUnitArb.TextChanged

    End Sub

    Private Sub TxtUnitEng_GotFocus(sender As Object, e As EventArgs) Handles TxtUnitEng.GotFocus
        SetKeyboardLanguage("en")
    End Sub
End Class
