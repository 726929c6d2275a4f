' Maintains rows of the Currency table: a list (LisBSearch) browses currencies, and the form adds,
' edits and deletes them. The form has two modes. In browse mode (BTNENABLEDTRUE) fields are
' locked and the list is live; in edit mode (BtnEnableFalse) fields are open and the list is
' locked. The shared flag X records whether a save inserts (False) or updates (True), and Save
' runs Validations first. After a successful write the form returns to browse mode and the list is
' rebuilt. Permission codes and the FYear flag always trim button states after browse mode enables
' them, and keyboard shortcuts follow those same button states.
Imports System.Data.SqlClient
Imports Classes
Public Class FrmCurrency
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Save mode flag: False after BTNADDRECORD (insert pending), True after BTNUPDATERECORD
    ''' (update pending); read by BTNSAVEANDUPDATERECORD and Validations.
    ''' </summary>
    Dim X As Boolean = True
    Dim ClsPer As New ClsPermissions
    Private Sub FrmCurrency_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The designed layout serves ar-Sa as is; only en-Us mirrors control positions.
        If currentLanguage = "ar-Sa" Then
        ElseIf currentLanguage = "en-Us" Then
            flipflop()
        End If
        FillCom()
        ' PermissionString must be loaded before BTNENABLEDTRUE and SetThisFormPermissions, which
        ' both read it.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        BTNENABLEDTRUE()
        SetThisFormPermissions()
        ArchiveFiles()
        ' Calls the selection handler directly so the record selected after FillCom is shown at
        ' startup.
        LisBSearch_SelectedIndexChanged(sender, e)

    End Sub

    ''' <summary>
    ''' Mirrors each direct child of every top-level GroupBox horizontally: new left = group width −
    ''' (left + width), e.g. width 400, left 20, control width 100 gives left 280. Controls outside
    ''' group boxes, or nested deeper, are not moved.
    ''' </summary>
    Sub flipflop()
        For Each GroupBox1 As Control In Me.Controls
            If TypeOf GroupBox1 Is GroupBox Then
                For Each ctr2 As Control In GroupBox1.Controls
                    Dim ctr As Control

                    ctr = ctr2
                    ctr.Location = New Point(Val(GroupBox1.Width - (ctr2.Left + ctr2.Width)), ctr2.Top)

                Next
            End If
        Next
    End Sub
    ''' <summary>
    ''' When FYear is True, every editing button is disabled whatever the permissions, so this must
    ''' run after anything that enables buttons.
    ''' </summary>
    Sub ArchiveFiles()
        If FYear = True Then
            BtnUndo.Enabled = False
            BtnSave.Enabled = False
            BtnNew.Enabled = False
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Codes 350/351/352 gate New/Edit/Delete and overwrite the True values BTNENABLEDTRUE just
    ''' set.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        BtnNew.Enabled = ClsPer.HasPermission(PermissionString, 350)
        BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 351)
        BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, 352)
    End Sub

    ''' <summary>
    ''' Binds LisBSearch to CurrencyID with the name column of the current language; for any other
    ''' language the list is not refilled.
    ''' </summary>
    Sub FillCom()
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX4("Currency", "CurrencyName", "CurrencyID", LisBSearch)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX4("Currency", "CurrencyNameEng", "CurrencyID", LisBSearch)
        End If

    End Sub
    ''' <summary>
    ''' Blanks TextBox and ComboBox text at the top level and one level inside each top-level
    ''' control; deeper nesting is left as is. gpb is Object, so .Text and .Controls are late-bound.
    ''' </summary>
    Private Sub CLEARDATA()
        Dim ctr As Control
        Dim gpb As Object
        For Each gpb In Me.Controls
            If TypeOf (gpb) Is TextBox Or TypeOf (gpb) Is ComboBox Then
                gpb.Text = ""
            End If
            For Each ctr In gpb.Controls
                If TypeOf (ctr) Is TextBox Or TypeOf (ctr) Is ComboBox Then
                    ctr.Text = ""
                End If
            Next
        Next
    End Sub
    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        BTNADDRECORD()
    End Sub
    ''' <summary>
    ''' X=False marks the next save as an insert. The ID box becomes editable and is prefilled with
    ''' what MaxRecord2 returns for CurrencyID. CmbCurrType is forced to index 1 and stays disabled
    ''' from BtnEnableFalse, so new rows are saved with LocalOrForiegn 1.
    ''' </summary>
    Sub BTNADDRECORD()
        X = False
        CLEARDATA()
        BtnEnableFalse()
        TxtCurNo.ReadOnly = False
        TxtCurNo.Text = Clsmain.MaxRecord2("Currency", "CurrencyID")
        CmbCurrType.SelectedIndex = 1
        TxtCurrNameArb.Focus()
    End Sub
    ''' <summary>
    ''' Recurses before testing each control, so TextBox, ComboBox and Panel controls at any depth
    ''' are disabled, not just direct children.
    ''' </summary>
    Sub EnableFalseTextBox(ByVal root As Control)

        Dim tb As Control
        For Each tb In root.Controls
            EnableFalseTextBox(tb)
            If TypeOf tb Is TextBox Then CType(tb, TextBox).Enabled = False
            If TypeOf tb Is ComboBox Then CType(tb, ComboBox).Enabled = False
            If TypeOf tb Is Panel Then CType(tb, Panel).Enabled = False
        Next

    End Sub

    ''' <summary>
    ''' Same depth-first walk as EnableFalseTextBox, enabling instead.
    ''' </summary>
    Sub EnableTrueTextBox(ByVal root As Control)

        Dim tb As Control
        For Each tb In root.Controls
            EnableTrueTextBox(tb)
            If TypeOf tb Is TextBox Then CType(tb, TextBox).Enabled = True
            If TypeOf tb Is ComboBox Then CType(tb, ComboBox).Enabled = True
            If TypeOf tb Is Panel Then CType(tb, Panel).Enabled = True
        Next

    End Sub

    ''' <summary>
    ''' Browse mode: buttons are set True first, then SetThisFormPermissions and ArchiveFiles cut
    ''' them back. Reversing that order would re-enable buttons the user lacks rights to.
    ''' </summary>
    Private Sub BTNENABLEDTRUE()
        BtnUndo.Enabled = False
        BtnSave.Enabled = False
        BtnNew.Enabled = True
        BtnEdit.Enabled = True
        BtnExit.Enabled = True
        BtnDelete.Enabled = True
        EnableFalseTextBox(Me)
        LisBSearch.Enabled = True
        CmbCurrType.Enabled = False
        SetThisFormPermissions()
        ArchiveFiles()

    End Sub
    ''' <summary>
    ''' Edit mode: the list is locked so a new selection cannot overwrite fields mid-edit. Exit is
    ''' disabled, which also blocks Escape in ProcessCmdKey. CmbCurrType stays locked even here.
    ''' </summary>
    Private Sub BtnEnableFalse()

        BtnSave.Enabled = True
        BtnUndo.Enabled = True
        BtnNew.Enabled = False
        BtnEdit.Enabled = False
        BtnExit.Enabled = False
        BtnDelete.Enabled = False
        EnableTrueTextBox(Me)
        LisBSearch.Enabled = False
        CmbCurrType.Enabled = False
    End Sub
    ''' <summary>
    ''' Nothing is written unless Validations passes; X then chooses INSERT or UPDATE.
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
    ''' Copies the current-language name into the other-language name when that one is blank, so
    ''' both name columns receive a value.
    ''' </summary>
    Sub TestLanguege()
        If currentLanguage = "ar-Sa" And TxtCurrNameEng.Text.Trim = "" Then
            TxtCurrNameEng.Text = TxtCurrNameArb.Text

        ElseIf currentLanguage = "en-Us" And TxtCurrNameArb.Text.Trim = "" Then

            TxtCurrNameArb.Text = TxtCurrNameEng.Text

        End If
    End Sub
    ''' <summary>
    ''' Returns False at the first failing check and focuses that field. Checks in order: ID
    ''' present, current-language name present, transfer price &gt; 0, ID unused (insert only), name
    ''' unused.
    ''' </summary>
    Function Validations() As Boolean
        TestLanguege()
        Validations = True
        If TxtCurNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectNoN"), (Clsmain.GetMsg("HeaderRepN")))
            TxtCurNo.Focus()
            Validations = False
            Exit Function

        End If

        If currentLanguage = "ar-Sa" Then
            If TxtCurrNameArb.Text = "" Then
                MessageBox.Show(Clsmain.GetMsg("SelectNameN"), (Clsmain.GetMsg("HeaderRepN")))

                TxtCurrNameArb.Focus()
                Validations = False
                Exit Function
            End If
        ElseIf currentLanguage = "en-Us" Then
            If TxtCurrNameEng.Text = "" Then
                MessageBox.Show(Clsmain.GetMsg("SelectNameN"), (Clsmain.GetMsg("HeaderRepN")))

                TxtCurrNameEng.Focus()
                Validations = False
                Exit Function
            End If
        End If
        ' Val reads only a leading number, so "", "." and "0" all give 0 and fail here with no
        ' message shown.
        If Val(TxtTransferPrice.Text) <= 0 Then
            TxtTransferPrice.Focus()
            Validations = False
            Exit Function
        End If

        If X = False Then

            ' On insert, the count from GetCount3 must be the string "0"; any other result means
            ' the ID is taken.
            If Clsmain.GetCount3("Currency", "CurrencyID", TxtCurNo.Text) = "0" Then

            Else
                MessageBox.Show(Clsmain.GetMsg("NoFoundN"), (Clsmain.GetMsg("HeaderRepN")))
                TxtCurNo.Focus()
                Validations = False
                Exit Function
            End If
        End If

        If currentLanguage = "ar-Sa" Then
            ' Name uniqueness is counted in MainData with the name and current ID; any result
            ' other than "0" rejects the save. This last check does not exit early and simply
            ' leaves False.
            If Clsmain.GetCount5("MainData", "MName", TxtCurrNameArb.Text, "CurrencyID", TxtCurNo.Text) = "0" Then
            Else
                MessageBox.Show(Clsmain.GetMsg("NameFoundN"), (Clsmain.GetMsg("HeaderRepN")))
                TxtCurrNameArb.Focus()
                Validations = False
            End If
        ElseIf currentLanguage = "en-Us" Then
            If Clsmain.GetCount5("MainData", "MNameEng", TxtCurrNameEng.Text, "CurrencyID", TxtCurNo.Text) = "0" Then
            Else
                MessageBox.Show(Clsmain.GetMsg("NameFoundN"), (Clsmain.GetMsg("HeaderRepN")))
                TxtCurrNameEng.Focus()
                Validations = False
            End If
        Else
        End If
    End Function
    ''' <summary>
    ''' Open runs outside the Try, so a connection failure escapes to the caller instead of the
    ''' message box.
    ''' </summary>
    Public Sub SAVERECORD()
        Dim Myconn As New SqlConnection
        Myconn.ConnectionString = SqlConstring
        Myconn.Open()
        Dim Mycmd As New SqlCommand
        Mycmd.Connection = Myconn
        Mycmd.CommandType = CommandType.Text
        Try

            Mycmd.CommandText = "Insert into Currency ([CurrencyID],[CurrencyName],[CurrencyCode],[CurrencyPart],[TransferRateGeneral],[LocalOrForiegn],[CurrencyNameEng],[CurrencyPartEng],[CurrencyCodeEng]) VALUES (@CurrencyID,@CurrencyName,@CurrencyCode,@CurrencyPart,@TransferRateGeneral,@LocalOrForiegn,@CurrencyNameEng,@CurrencyPartEng,@CurrencyCodeEng)"
            ' Parameters are added in the exact order that the index-based assignments below rely
            ' on; reordering either block mismatches columns.
            Mycmd.Parameters.Add("@CurrencyID", SqlDbType.Int).Direction = ParameterDirection.Input
            Mycmd.Parameters.Add("@CurrencyName", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Mycmd.Parameters.Add("@CurrencyCode", SqlDbType.NVarChar, 30).Direction = ParameterDirection.Input
            Mycmd.Parameters.Add("@CurrencyPart", SqlDbType.NVarChar, 10).Direction = ParameterDirection.Input
            Mycmd.Parameters.Add("@TransferRateGeneral", SqlDbType.Money).Direction = ParameterDirection.Input
            Mycmd.Parameters.Add("@LocalOrForiegn", SqlDbType.Int).Direction = ParameterDirection.Input
            Mycmd.Parameters.Add("@CurrencyNameEng", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Mycmd.Parameters.Add("@CurrencyPartEng", SqlDbType.NVarChar, 10).Direction = ParameterDirection.Input
            Mycmd.Parameters.Add("@CurrencyCodeEng", SqlDbType.NVarChar, 30).Direction = ParameterDirection.Input

            Mycmd.Parameters(0).Value = Me.TxtCurNo.Text
            Mycmd.Parameters(1).Value = Me.TxtCurrNameArb.Text
            Mycmd.Parameters(2).Value = Me.TxtCurrCodeArb.Text
            Mycmd.Parameters(3).Value = Me.TxtCurrPartArb.Text
            ' Rounded to 4 decimals before storing, e.g. "1.234567" becomes 1.2346; ShowBranches
            ' rounds the same way on read.
            Mycmd.Parameters(4).Value = Math.Round(Val(Me.TxtTransferPrice.Text), 4)

            ' The combo index is stored directly as LocalOrForiegn.
            Mycmd.Parameters(5).Value = Me.CmbCurrType.SelectedIndex
            Mycmd.Parameters(6).Value = Me.TxtCurrNameEng.Text

            Mycmd.Parameters(7).Value = Me.TxtCurrPartEng.Text
            Mycmd.Parameters(8).Value = Me.TxtCurrCodeEng.Text
            Dim Affect1 As Integer = Mycmd.ExecuteNonQuery

            ' Written to the transfer log whether or not a row was inserted; operation code 0
            ' here, 1 in UPDATERECORD, 2 in DELETEDRECORD.
            Clsmain.SaveAllTransfer("إضافة عملة", 61, 0, Me.TxtCurNo.Text, 0)

            ' Only a successful insert returns to browse mode and reloads the list; otherwise the
            ' form stays in edit mode so the user can correct and retry.
            If Affect1 > 0 Then
                TxtCurNo.ReadOnly = True
                BTNENABLEDTRUE()
                FillCom()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, (Clsmain.GetMsg("HeaderRepN")))
        End Try
        ' Runs after the Try, so the command and connection are released even when an exception
        ' was caught and shown.
        Mycmd.Dispose()
        Myconn.Close()
    End Sub
    ''' <summary>
    ''' Same parameter layout as SAVERECORD; TxtCurNo is read-only in edit mode, so the WHERE key is
    ''' the loaded ID.
    ''' </summary>
    Public Sub UPDATERECORD()
        Dim Myconn As New SqlConnection
        Myconn.ConnectionString = SqlConstring
        Myconn.Open()
        Dim Mycmd As New SqlCommand
        Mycmd.Connection = Myconn
        Mycmd.CommandType = CommandType.Text
        Try

            Mycmd.CommandText = "update  Currency  set  CurrencyName=@CurrencyName,CurrencyCode=@CurrencyCode,CurrencyPart=@CurrencyPart,TransferRateGeneral=@TransferRateGeneral,LocalOrForiegn=@LocalOrForiegn,CurrencyNameEng=@CurrencyNameEng,CurrencyPartEng=@CurrencyPartEng,CurrencyCodeEng=@CurrencyCodeEng where CurrencyID=@CurrencyID"

            Mycmd.Parameters.Add("@CurrencyID", SqlDbType.Int).Direction = ParameterDirection.Input
            Mycmd.Parameters.Add("@CurrencyName", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Mycmd.Parameters.Add("@CurrencyCode", SqlDbType.NVarChar, 30).Direction = ParameterDirection.Input
            Mycmd.Parameters.Add("@CurrencyPart", SqlDbType.NVarChar, 10).Direction = ParameterDirection.Input
            Mycmd.Parameters.Add("@TransferRateGeneral", SqlDbType.Money).Direction = ParameterDirection.Input
            Mycmd.Parameters.Add("@LocalOrForiegn", SqlDbType.Int).Direction = ParameterDirection.Input
            Mycmd.Parameters.Add("@CurrencyNameEng", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Mycmd.Parameters.Add("@CurrencyPartEng", SqlDbType.NVarChar, 10).Direction = ParameterDirection.Input
            Mycmd.Parameters.Add("@CurrencyCodeEng", SqlDbType.NVarChar, 30).Direction = ParameterDirection.Input


            Mycmd.Parameters(0).Value = Me.TxtCurNo.Text
            Mycmd.Parameters(1).Value = Me.TxtCurrNameArb.Text
            Mycmd.Parameters(2).Value = Me.TxtCurrCodeArb.Text
            Mycmd.Parameters(3).Value = Me.TxtCurrPartArb.Text
            Mycmd.Parameters(4).Value = Math.Round(Val(Me.TxtTransferPrice.Text), 4)
            Mycmd.Parameters(5).Value = Me.CmbCurrType.SelectedIndex
            Mycmd.Parameters(6).Value = Me.TxtCurrNameEng.Text
            Mycmd.Parameters(7).Value = Me.TxtCurrPartEng.Text
            Mycmd.Parameters(8).Value = Me.TxtCurrCodeEng.Text

            Dim Affect1 As Integer = Mycmd.ExecuteNonQuery

            Clsmain.SaveAllTransfer("تعديل عملة", 61, 1, Me.TxtCurNo.Text, 0)

            If Affect1 > 0 Then
                TxtCurNo.ReadOnly = True
                BTNENABLEDTRUE()
                ' FillCom rebuilds the list and loses the selection. It is restored by position,
                ' so it matches the edited row only while the list order is unchanged.
                Dim seleIndex As Integer = LisBSearch.SelectedIndex
                FillCom()
                LisBSearch.SelectedIndex = seleIndex
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, (Clsmain.GetMsg("HeaderRepN")))
        End Try
        Mycmd.Dispose()
        Myconn.Close()
    End Sub
    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        BTNUPDATERECORD()
    End Sub
    ''' <summary>
    ''' Needs a loaded ID. Users without LISTEditMainDatas must pass the PIN dialog, and P = 0
    ''' aborts. The ID is made read-only because it is the UPDATE key.
    ''' </summary>
    Sub BTNUPDATERECORD()
        Dim FrmP As FrmConfimPasswordPIN
        If TxtCurNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditN"), (Clsmain.GetMsg("HeaderRepN")))
            Exit Sub
        End If
        If Not ClsPer.HasPermission(PermissionString, ePermissions.LISTEditMainDatas) Then
            FrmP = New FrmConfimPasswordPIN
            FrmP.ShowDialog()
            If FrmP.P = 0 Then
                Exit Sub
            End If
        End If
        X = True
        BtnEnableFalse()
        TxtCurNo.ReadOnly = True
    End Sub
    Private Sub BtnUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUndo.Click
        BTNUNDORECORD()
    End Sub
    ''' <summary>
    ''' Discards unsaved input by returning to browse mode and reloading the selected record from
    ''' the database.
    ''' </summary>
    Sub BTNUNDORECORD()
        BTNENABLEDTRUE()
        TxtCurNo.ReadOnly = True
        ShowBranches(LisBSearch.SelectedValue)
    End Sub
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        DELETEDRECORD()
    End Sub
    ''' <summary>
    ''' Enter becomes Tab. F2/F3/F5/F6/F8/Escape fire only when the matching button is enabled, so
    ''' mode, permissions and FYear also govern keys. With no Return, the function yields False and
    ''' the key still goes on to normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.F8 Then
            If BtnDelete.Enabled = True Then
                DELETEDRECORD()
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
    ''' Flow: ID check, confirmation (No is the default button), PIN check for users without
    ''' LISTEditMainDatas, then the DELETE.
    ''' </summary>
    Public Sub DELETEDRECORD()
        If TxtCurNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteN"), (Clsmain.GetMsg("HeaderRepN")))
            Exit Sub
        End If
        Dim STR As String

        STR = MessageBox.Show(Clsmain.GetMsg("DeleteN"), (Clsmain.GetMsg("HeaderRepN")), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)

        If STR = vbYes Then
            If Not ClsPer.HasPermission(PermissionString, ePermissions.LISTEditMainDatas) Then
                Dim FrmP As New FrmConfimPasswordPIN
                FrmP.ShowDialog()
                If FrmP.P = 0 Then
                    Exit Sub
                End If
            End If
            ' The connection opens outside the Try, so only failures after Open show the
            ' NotDeleteN message; the exception text is never shown here.
            Dim Myconn As New SqlConnection
            Myconn.ConnectionString = SqlConstring
            Myconn.Open()
            Dim Mycmd As New SqlCommand
            Mycmd.Connection = Myconn
            Mycmd.CommandType = CommandType.Text
            Try
                Mycmd.CommandText = "Delete From Currency  where  CurrencyID =@CurrencyID"
                Mycmd.Parameters.AddWithValue("@CurrencyID", Me.TxtCurNo.Text)
                Dim Affect1 As Integer = Mycmd.ExecuteNonQuery

                Clsmain.SaveAllTransfer("حذف عملة", 61, 2, Me.TxtCurNo.Text, 0)

                ' On success the fields are cleared and the list reloaded; the form remains in
                ' browse mode.
                If Affect1 > 0 Then
                    CLEARDATA()
                    FillCom()
                End If
            Catch ex As Exception
                MessageBox.Show(Clsmain.GetMsg("NotDeleteN"), (Clsmain.GetMsg("HeaderRepN")))
            End Try
            Mycmd.Dispose()
            Myconn.Close()

        Else
            Exit Sub

        End If

    End Sub
    ''' <summary>
    ''' Errors while loading are ignored, so a failed lookup leaves the previous field values on
    ''' screen.
    ''' </summary>
    Private Sub LisBSearch_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LisBSearch.SelectedIndexChanged
        Try
            ShowBranches(LisBSearch.SelectedValue)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Loads one Currency row into the fields; if no row matches, the fields are left unchanged.
    ''' Any exception is swallowed, and the function returns Nothing.
    ''' </summary>
    Function ShowBranches(ByVal ValueID As String)

        Try
            Dim Myconn As New SqlConnection
            Myconn.ConnectionString = SqlConstring
            Dim Mycmd As New SqlCommand
            Mycmd.Connection = Myconn
            Myconn.Open()
            Mycmd.CommandText = "select * from Currency where CurrencyID =@CurrencyID"
            Mycmd.Parameters.AddWithValue("@CurrencyID", ValueID)
            Dim DR As SqlDataReader = Mycmd.ExecuteReader

            If DR.Read Then
                TxtCurNo.Text = DR.Item("CurrencyID").ToString
                TxtCurrNameArb.Text = DR.Item("CurrencyName").ToString
                TxtCurrNameEng.Text = DR.Item("CurrencyNameEng").ToString
                ' The stored LocalOrForiegn string is converted implicitly to the combo index, so
                ' it must be a valid index for CmbCurrType.
                CmbCurrType.SelectedIndex = DR.Item("LocalOrForiegn").ToString
                TxtTransferPrice.Text = Math.Round(Val(DR.Item("TransferRateGeneral").ToString), 4)
                TxtCurrPartArb.Text = DR.Item("CurrencyPart").ToString
                TxtCurrPartEng.Text = DR.Item("CurrencyPartEng").ToString
                TxtCurrCodeArb.Text = DR.Item("CurrencyCode").ToString
                TxtCurrCodeEng.Text = DR.Item("CurrencyCodeEng").ToString
                ' Rows with LocalOrForiegn 0 always keep Delete disabled; other rows get the
                ' delete permission 352, and only while FYear is not True.
                If DR.Item("LocalOrForiegn").ToString = 0 Then
                    BtnDelete.Enabled = False
                Else
                    BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, 352) AndAlso FYear <> True
                End If
            End If
            DR.Close()
            Myconn.Close()


        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' The ID box accepts only digits, Enter (13), Backspace (8) and char 0; any other key is
    ''' discarded.
    ''' </summary>
    Private Sub TxtUnitNo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtCurNo.KeyPress
        If Not (Asc(e.KeyChar) = 13 OrElse Asc(e.KeyChar) = 0 OrElse Asc(e.KeyChar) = 8 OrElse IsNumeric(e.KeyChar)) Then

            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' The price box accepts digits, period, Backspace and char 37; extra periods are not blocked,
    ''' and Val then stops at the second one ("1.2.3" reads as 1.2).
    ''' </summary>
    Private Sub TxtAccountNo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtTransferPrice.KeyPress
        If Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then ' 0 To 9
            ' Do nothing
        ElseIf Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then ' Period and Backspace
            ' Do nothing
        ElseIf Asc(e.KeyChar) = 37 Then

        Else
            e.Handled = True  ' Reject other characters
        End If
    End Sub
    Private Sub TxtTransferPrice_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtTransferPrice.TextChanged

    End Sub
    ''' <summary>
    ''' Arabic-name fields switch the keyboard layout to ar-SA on focus; the English-name fields
    ''' switch it to en.
    ''' </summary>
    Private Sub TxtCurrNameArb_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCurrNameArb.GotFocus
        SetKeyboardLanguage("ar-SA")

    End Sub
    Private Sub TxtCurrName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCurrNameArb.TextChanged

    End Sub
    Private Sub TxtCurrNameEng_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCurrNameEng.GotFocus
        SetKeyboardLanguage("en")
    End Sub
    Private Sub TxtCurrNameEng_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCurrNameEng.TextChanged

    End Sub
    Private Sub TxtCurrPartArb_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCurrPartArb.GotFocus
        SetKeyboardLanguage("ar-SA")
    End Sub
    Private Sub TxtCurrPartArb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCurrPartArb.TextChanged

    End Sub
    Private Sub TxtCurrPartEng_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCurrPartEng.GotFocus
        SetKeyboardLanguage("en")
    End Sub
    Private Sub TxtCurrPartEng_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCurrPartEng.TextChanged

    End Sub
    Private Sub TxtCurrCodeArb_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCurrCodeArb.GotFocus
        SetKeyboardLanguage("ar-SA")
    End Sub
    Private Sub TxtCurrCodeArb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCurrCodeArb.TextChanged

    End Sub
    Private Sub TxtCurrCodeEng_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCurrCodeEng.GotFocus
        SetKeyboardLanguage("en")
    End Sub
    Private Sub TxtCurrCodeEng_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCurrCodeEng.TextChanged

    End Sub

End Class
