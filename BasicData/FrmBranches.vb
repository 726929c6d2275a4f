' Maintains branch records, meaning the BranchsAndWarehouse rows with BWType 0, in a Windows form.
' A list selects a branch, and its fields, logo and stamp load from the database. Buttons or
' function keys switch between a locked browse mode and an editing mode. The field X carries the
' mode into saving: New sets it False and routes Save through Validations to SAVERECORD, while
' Edit sets it True and routes to UPDATERECORD. Validations writes the linked tree account before
' the branch row is stored. A successful save then stores the stamp image and, for a new branch, a
' user permission row.
Imports System.Data.SqlClient
Imports Classes
Imports Reports

Public Class FrmBranches

    ''' <summary>
    ''' Shared helper used for lookups, messages, list filling, account writes and the
    ''' SaveAllTransfer calls made after each insert, update and delete.
    ''' </summary>
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Mode flag read by BTNSAVEANDUPDATERECORD and Validations. It starts True and is set True by
    ''' Edit, so Save updates; BTNADDRECORD sets it False, so Save inserts and the duplicate branch
    ''' number check runs.
    ''' </summary>
    Dim X As Boolean = True
    ''' <summary>
    ''' Permission checker; each HasPermission call tests the shared PermissionString against one
    ''' code.
    ''' </summary>
    Dim ClsPer As New ClsPermissions

#Region "LOAD AND DECLARATION AND SAVE AND UPDATE AND DELETE"
    ' LOAD AND DECLARATION AND SAVE AND UPDATE AND DELETE

    Private Sub FrmBranches_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' AR-SA
        If currentLanguage = "ar-Sa" Then
        ElseIf currentLanguage = "en-Us" Then
            ' The designed layout is right to left for Arabic, so only the English language
            ' mirrors control positions.
            flipflop()
        End If
        ' Index 1 makes name search the default for TxtSearch_TextChanged and BTNPRINTED; index 0
        ' searches by branch number.
        CmbSearch.SelectedIndex = 1
        FillCom()

        ' Loads the permission string for the logged-in user at the current branch into the shared
        ' PermissionString. SetThisFormPermissions and the PIN checks in edit and delete read it,
        ' so it must be loaded before them.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
        ArchiveFiles()
        ' Shows whichever branch the freshly filled list selected; sender and e are passed through
        ' only to match the handler signature.
        LisBSearch_SelectedIndexChanged(sender, e)
        ' Browse mode comes last because it locks the inputs and reapplies permissions and the
        ' archive lock over the buttons it enables.
        BTNENABLEDTRUE()
    End Sub

    ''' <summary>
    ''' Mirrors each control on a tab page nested two levels below the form: the new Left is the
    ''' page width minus (Left + Width). For example, on a 600-wide page a control at Left 50 with
    ''' Width 100 moves to Left 450. Controls at other depths are not moved.
    ''' </summary>
    Sub flipflop()
        ' change all control to english
        Dim Y As Integer
        For Each ctrl As Control In Me.Controls
            For Each CT As Control In ctrl.Controls
                If TypeOf CT Is TabPage Then
                    For Each c As Control In CT.Controls
                        Y = (CT.Width - (c.Left + c.Width))
                        c.Location = New Point(Val(Y), c.Top)
                    Next
                End If
            Next
        Next
    End Sub
    ''' <summary>
    ''' When the global FYear is True, every editing button is disabled whatever the permissions. It
    ''' is called after SetThisFormPermissions, so it overrides it.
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
    ''' Each button's Enabled comes straight from its permission code. Because BTNENABLEDTRUE calls
    ''' this after enabling everything, missing permissions win over browse mode.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        BtnNew.Enabled = ClsPer.HasPermission(PermissionString, 97)
        BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 98)
        BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, 99)
        BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, 100)
    End Sub
    ''' <summary>
    ''' The list's value member is BWCode, the internal code that ShowBranches queries by; the
    ''' display column follows the interface language.
    ''' </summary>
    Sub FillCom()
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaName", "BWCode", "BWType", "0", LisBSearch)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", "BWType", "0", LisBSearch)
        End If

    End Sub
    ''' <summary>
    ''' Blanks text and combo boxes placed directly on the form, and text boxes on tab pages one
    ''' level down.
    ''' </summary>
    Private Sub CLEARDATA()
        For Each ctrl In Me.Controls
            If TypeOf ctrl Is TextBox Or TypeOf ctrl Is ComboBox Then
                ctrl.Text = ""
            End If
            For Each c As Control In ctrl.Controls
                If TypeOf c Is TabPage Then
                    For Each T As Control In c.Controls
                        If TypeOf T Is TextBox Then
                            T.Text = ""
                        End If
                    Next
                End If

            Next
        Next
        ' "-1" is the marker that the save code reads as "store no image", so a new branch gets a
        ' null logo and stamp unless one is picked.
        OpenFileDialog1.FileName = "-1"
        OpenFileDialog2.FileName = "-1"
        PCBLogo.Image = Nothing
        PCBStamp.Image = Nothing
    End Sub

    Private Sub BtnNew_Click(sender As System.Object, e As System.EventArgs) Handles BtnNew.Click
        BTNADDRECORD()
    End Sub
    Sub BTNADDRECORD()

        ' Set before clearing so that the following save inserts instead of updating.
        X = False

        CLEARDATA()

        BtnEnableFalse()
        TabControl1.SelectedIndex = 0
        ' The branch number is editable only while adding; save, update and undo make it read-only
        ' again.
        TxtBranchNo.ReadOnly = False
        TxtBranchID.Text = Clsmain.MaxRecord2("BranchsAndWarehouse", "BWCode")
        ' The branch number is one more than the largest numeric BwCodeID among branch rows; if
        ' the highest is 7, the new number is 8.
        TxtBranchNo.Text = Clsmain.MaxAccount("Select max(CAST(BwCodeID AS  Int)) as D from BranchsAndWarehouse where BWType=0") + 1

        ' Looks up the parent account (MainAccountNo) of the account of the branch row that TOP 1
        ' returns. When that lookup gives 0, the account number stays blank.
        If Clsmain.MaxAccount("Select MainAccountNo from TreeAccount where AccID=(select TOP 1 BWAccID as Max from BranchsAndWarehouse where BWType =0)") = 0 Then

        Else
            ' The next account is one more than the largest AccID under that same parent; sibling
            ' maximum 1205 gives 1206. Validations later creates it with SaveAcc under the same
            ' parent.
            TxtAccountNo.Text = Clsmain.MaxAccount("Select Max(AccID) As Max  from TreeAccount where MainAccountNo=(Select MainAccountNo from TreeAccount where AccID=(select TOP 1 BWAccID as Max from BranchsAndWarehouse where BWType =0))") + 1

        End If

        TxtBranchNameArb.Focus()
    End Sub

    ''' <summary>
    ''' Walks the control tree depth first and disables every TextBox and ComboBox at any depth. The
    ''' search box and search type are turned back on at each level, so filtering the list works in
    ''' both modes.
    ''' </summary>
    Public Sub EnableFalseTextBox(ByVal root As Control)
        For Each child As Control In root.Controls
            EnableFalseTextBox(child)
            If TypeOf child Is TextBox Then
                DirectCast(child, TextBox).Enabled = False
            End If
            If TypeOf child Is ComboBox Then
                DirectCast(child, ComboBox).Enabled = False
            End If
        Next
        TxtSearch.Enabled = True
        CmbSearch.Enabled = True
    End Sub
    ''' <summary>
    ''' Mirror of EnableFalseTextBox that enables every TextBox and ComboBox in the tree.
    ''' </summary>
    Public Sub EnableTrueTextBox(ByVal root As Control)
        For Each child As Control In root.Controls
            EnableTrueTextBox(child)
            If TypeOf child Is TextBox Then
                DirectCast(child, TextBox).Enabled = True
            End If
            If TypeOf child Is ComboBox Then
                DirectCast(child, ComboBox).Enabled = True
            End If
        Next
        TxtSearch.Enabled = True
        CmbSearch.Enabled = True
    End Sub
    ''' <summary>
    ''' Browse mode: the list and the record buttons are on, Save and Undo are off, and the inputs
    ''' and image buttons are locked.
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
        BtnBrowse.Enabled = False
        BtnClearLogo.Enabled = False
        BtnClearStamp.Enabled = False
        BtnAddLogo.Enabled = False
        BtnAddStamp.Enabled = False
        ' Must stay after the blanket enable above; otherwise buttons the user lacks permission
        ' for, or that the archive lock forbids, would remain usable.
        SetThisFormPermissions()
        ArchiveFiles()
    End Sub

    ''' <summary>
    ''' Editing mode: Exit and the list are disabled, so the record can be left only through Save or
    ''' Undo. The shortcut keys honour this because they check each button's Enabled.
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
        BtnBrowse.Enabled = True
        BtnClearLogo.Enabled = True
        BtnClearStamp.Enabled = True
        BtnAddLogo.Enabled = True
        BtnAddStamp.Enabled = True


    End Sub


    ''' <summary>
    ''' Nothing is written unless Validations returns True, and Validations may already have written
    ''' the tree account.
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

    Private Sub BtnSave_Click(sender As System.Object, e As System.EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()
    End Sub

    ''' <summary>
    ''' Copies the name in the interface language into the other language's box when that box is
    ''' blank. For example, in Arabic with no English name, the English name becomes the Arabic one.
    ''' </summary>
    Sub TestLanguege()
        If currentLanguage = "ar-Sa" And TxtBranchNameEng.Text.Trim = "" Then
            TxtBranchNameEng.Text = TxtBranchNameArb.Text
        ElseIf currentLanguage = "en-Us" And TxtBranchNameArb.Text.Trim = "" Then
            TxtBranchNameArb.Text = TxtBranchNameEng.Text
        End If
    End Sub
    ''' <summary>
    ''' Stops at the first failed check, showing a message and focusing the field. Exit Function
    ''' returns the function's own implicit result, False, because IsValid is a separate local. When
    ''' every check passes, it also creates or updates the tree account.
    ''' </summary>
    Function Validations() As Boolean

        ' Runs first so that a copied name counts for the required-name check below.
        TestLanguege()
        Dim IsValid As Boolean = True
        If TxtBranchNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectNoN"), Clsmain.GetMsg("HeaderRepN"))
            TxtBranchNo.Focus()
            IsValid = False
            Exit Function
        End If
        If currentLanguage = "ar-Sa" Then
            If TxtBranchNameArb.Text = "" Then
                MessageBox.Show(Clsmain.GetMsg("SelectNameBraN"), Clsmain.GetMsg("HeaderRepN"))
                TxtBranchNameArb.Focus()
                IsValid = False
                Exit Function
            End If
        ElseIf currentLanguage = "en-Us" Then
            If TxtBranchNameEng.Text = "" Then
                MessageBox.Show(Clsmain.GetMsg("SelectNameBraN"), Clsmain.GetMsg("HeaderRepN"))
                TxtBranchNameEng.Focus()
                IsValid = False
                Exit Function
            End If
        End If
        ' The duplicate branch number check runs only when adding, because editing leaves the
        ' number read-only. GetCount5 must answer "0".
        If X = False Then
            If Clsmain.GetCount5("BranchsAndWarehouse", "BwCodeID", TxtBranchNo.Text, "BWType", "0") = "0" Then

            Else
                MessageBox.Show(Clsmain.GetMsg("NoFoundN"), Clsmain.GetMsg("HeaderRepN"))
                TxtBranchNo.Focus()
                IsValid = False
                Exit Function
            End If
        End If


        ' An account number of "" or "0" means no linked account and skips the check. Any answer
        ' other than "0" from GetCountNot7 for this account on another branch number is a clash.
        If TxtAccountNo.Text <> "" Then
            If TxtAccountNo.Text <> "0" Then
                If Clsmain.GetCountNot7("BranchsAndWarehouse", "BWAccID", TxtAccountNo.Text, "BWType", "0", "BwCodeID", TxtBranchNo.Text) = "0" Then
                Else
                    MessageBox.Show(Clsmain.GetMsg("ReAccNoN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtBranchNameArb.Focus()
                    IsValid = False
                    Exit Function
                End If
            End If

        End If

        ' Name uniqueness is checked only in the interface language's column, excluding this
        ' branch's own number.
        If currentLanguage = "ar-Sa" Then
            If Clsmain.GetCountNot7("BranchsAndWarehouse", "BWBrWaName", TxtBranchNameArb.Text, "BWType", "0", "BwCodeID", TxtBranchNo.Text) = "0" Then
            Else
                MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
                TxtBranchNameArb.Focus()
                IsValid = False
                Exit Function
            End If
        ElseIf currentLanguage = "en-Us" Then
            If Clsmain.GetCountNot7("BranchsAndWarehouse", "BWBrWaNameEng", TxtBranchNameEng.Text, "BWType", "0", "BwCodeID", TxtBranchNo.Text) = "0" Then
            Else
                MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
                TxtBranchNameEng.Focus()
                IsValid = False
                Exit Function
            End If
        End If

        ' Repeats the account check and then writes the account. In this branch a clash sets
        ' IsValid to False without exiting, so the False result is still returned.
        If TxtAccountNo.Text <> "0" Then

            If TxtAccountNo.Text.ToString <> "" Then
                If Clsmain.GetCountNot7("BranchsAndWarehouse", "BWAccID", TxtAccountNo.Text, "BWType", "0", "BwCodeID", TxtBranchNo.Text) = "0" Then
                    If X = False Then
                        ' When adding, the account is created under the same parent that
                        ' BTNADDRECORD used to number it. Its Arabic and English names and tax
                        ' number come from the branch fields.
                        Clsmain.SaveAcc(TxtAccountNo.Text, TxtBranchNameArb.Text, Clsmain.MaxAccount("Select MainAccountNo from TreeAccount where AccID=(select TOP 1 BWAccID as Max from BranchsAndWarehouse where BWType =0)"), True, TxtBranchTax.Text, TxtBranchNameEng.Text, 0, 0)
                    Else
                        Clsmain.UpdateAcc(TxtAccountNo.Text, TxtBranchNameArb.Text, TxtBranchTax.Text, TxtBranchNameEng.Text)
                    End If

                Else
                    MessageBox.Show(Clsmain.GetMsg("ReAccNoN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtBranchNameArb.Focus()
                    IsValid = False
                End If
            Else
            End If
        Else

        End If

        Return IsValid
    End Function
    ''' <summary>
    ''' The stamp has its own UPDATE by BWCode, so it can run only after the branch row exists. An
    ''' empty FileName skips the UPDATE and leaves the stored stamp untouched; "-1" writes null; any
    ''' other value stores that file's bytes. Errors are swallowed, so the branch save still counts
    ''' as done.
    ''' </summary>
    Sub SAVERECORDSTAMP()

        If Not OpenFileDialog2.FileName = "" Then
            Dim C As New SqlConnection
            C.ConnectionString = SqlConstring
            C.Open()
            Dim CMD As New SqlCommand
            CMD.Connection = C
            CMD.CommandType = CommandType.Text
            Dim RES As Integer
            Try
                CMD.CommandText = "UPDATE BranchsAndWarehouse Set  BWImageStamp=@BWImageStamp where BWCode=@BWCode"
                CMD.Parameters.Add("@BWCode", SqlDbType.Int).Direction = ParameterDirection.Input
                CMD.Parameters.Add("@BWImageStamp", SqlDbType.Image).Direction = ParameterDirection.Input
                CMD.Parameters(0).Value = TxtBranchID.Text
                If Not OpenFileDialog2.FileName = "-1" Then
                    Dim F As New IO.FileStream(OpenFileDialog2.FileName, IO.FileMode.Open, IO.FileAccess.Read)
                    Dim BR As New IO.BinaryReader(F)
                    Dim BArr() As Byte
                    ' Sizes the array to exactly the file length; a 2,048-byte file gives indices
                    ' 0 to 2047, and the whole file is read into it.
                    ReDim BArr(0 To F.Length - 1)
                    BR.Read(BArr, 0, F.Length)
                    BR.Close()
                    CMD.Parameters(1).Value = BArr
                Else
                    CMD.Parameters(1).Value = DBNull.Value
                End If
                RES = CMD.ExecuteNonQuery
            Catch ex As Exception
            End Try
            CMD.Dispose()
            C.Close()
        End If
    End Sub

    Sub SAVERECORD()
        Dim C As New SqlConnection
        C.ConnectionString = SqlConstring
        C.Open()
        Dim CMD As New SqlCommand
        CMD.Connection = C
        CMD.CommandType = CommandType.StoredProcedure
        Dim RES As Integer
        Try

            CMD.CommandText = "Insert_Branches"
            CMD.Parameters.Add("@BWCode", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@BwCodeID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@BWAccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@BWBrWaName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@BWPerson", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@BWPhone", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@BWFax", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@BWAddress", SqlDbType.NVarChar, 250).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@BWType", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@BWMobile", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@NotIm", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@BWImage", SqlDbType.Image).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@BWVatNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@BWBrWaNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input

            CMD.Parameters(0).Value = TxtBranchID.Text
            CMD.Parameters(1).Value = TxtBranchNo.Text
            CMD.Parameters(2).Value = TxtAccountNo.Text
            CMD.Parameters(3).Value = TxtBranchNameArb.Text
            CMD.Parameters(4).Value = TxtBranchContactArb.Text
            CMD.Parameters(5).Value = TxtBranchPhone.Text
            CMD.Parameters(6).Value = TxtBranchFax.Text
            CMD.Parameters(7).Value = TxtBranchAddressArb.Text
            ' Every row written by this form has BWType 0, the same value all of its queries
            ' filter on.
            CMD.Parameters(8).Value = 0
            CMD.Parameters(9).Value = TxtMobile.Text

            ' @NotIm is 1 only when FileName is empty. After New it starts as "-1", so it is empty
            ' only when BtnAddLogo rejected an oversized file.
            If Not OpenFileDialog1.FileName = "" Then
                CMD.Parameters(10).Value = 0
            Else
                CMD.Parameters(10).Value = 1
            End If
            If Not OpenFileDialog1.FileName = "" Then

                If Not OpenFileDialog1.FileName = "-1" Then
                    Dim F As New IO.FileStream(OpenFileDialog1.FileName, IO.FileMode.Open, IO.FileAccess.Read)
                    Dim BR As New IO.BinaryReader(F)
                    Dim BArr() As Byte
                    ReDim BArr(0 To F.Length - 1)
                    BR.Read(BArr, 0, F.Length)
                    BR.Close()
                    CMD.Parameters(11).Value = BArr
                Else
                    CMD.Parameters(11).Value = DBNull.Value
                End If
            Else
                CMD.Parameters(11).Value = DBNull.Value

            End If
            CMD.Parameters(12).Value = TxtBranchTax.Text
            CMD.Parameters(13).Value = TxtBranchNameEng.Text
            RES = CMD.ExecuteNonQuery
            ' The action is recorded right after execution, before the affected-row count is
            ' checked.
            Clsmain.SaveAllTransfer("إضافة فرع", 0, 0, TxtBranchNo.Text, 0)

            ' Follow-up steps run only when the procedure reports affected rows: stamp, then
            ' permission row, then browse mode and a refreshed list.
            If RES > 0 Then
                SAVERECORDSTAMP()
                INSERTPERMISSIONUSERS()
                TxtBranchNo.ReadOnly = True

                BTNENABLEDTRUE()
                FillCom()
                Beep()
            End If

        Catch ex As Exception
            ' Any failure, including reading the image file, is shown to the user. The connection
            ' is still closed afterwards.
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try

        CMD.Dispose()
        C.Close()

    End Sub

    ''' <summary>
    ''' Adds a UserDataPermission row for user 1000 on the new branch's BWCode. The permission
    ''' string is a fixed run of '1' characters, the accounting string is empty, and every other ID
    ''' is 0. Any error is swallowed.
    ''' </summary>
    Sub INSERTPERMISSIONUSERS()
        Try
            Dim C As New SqlConnection
            C.ConnectionString = SqlConstring
            C.Open()
            Dim CMD As New SqlCommand
            CMD.Connection = C
            CMD.CommandType = CommandType.Text
            Dim RES As Integer
            CMD.Parameters.Clear()

            CMD.CommandText = "INSERT INTO [dbo].[UserDataPermission]([UserID],[BranchID],[PermssisonString],[SalesmanID],[PermssisonStringAcc],[CostCenterID],[WareHouseID],[CashierID],[BranchFromID],[WarehouseFromID],[UserGroupID])VALUES(@UserID,@BranchID,@PermssisonString,@SalesmanID,@PermssisonStringAcc,@CostCenterID,@WareHouseID,@CashierID,@BranchFromID,@WarehouseFromID,@UserGroupID)"
            CMD.Parameters.Add("@UserID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@PermssisonString", SqlDbType.NText).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@SalesmanID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@PermssisonStringAcc", SqlDbType.NText).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@CostCenterID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@WareHouseID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@CashierID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@BranchFromID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@WarehouseFromID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@UserGroupID", SqlDbType.Int).Direction = ParameterDirection.Input


            CMD.Parameters(0).Value = 1000
            CMD.Parameters(1).Value = TxtBranchID.Text
            CMD.Parameters(2).Value = "1111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111"
            CMD.Parameters(3).Value = 0
            CMD.Parameters(4).Value = ""
            CMD.Parameters(5).Value = 0
            CMD.Parameters(6).Value = 0
            CMD.Parameters(7).Value = 0
            CMD.Parameters(8).Value = 0
            CMD.Parameters(9).Value = 0
            CMD.Parameters(10).Value = 0
            RES = CMD.ExecuteNonQuery
            ' Recorded with the fixed user 1000 that the row above was written for.
            Clsmain.SaveAllTransfer("تعديل مستخدم", 6, 1, 1000, 0)

            CMD.Dispose()
            C.Close()
        Catch ex As Exception

        End Try

    End Sub
    Sub UPDATERECORD()
        Dim C As New SqlConnection
        C.ConnectionString = SqlConstring
        C.Open()
        Dim CMD As New SqlCommand
        CMD.Connection = C
        CMD.CommandType = CommandType.StoredProcedure
        Dim RES As Integer
        Try

            CMD.CommandText = "Update_Branches"
            CMD.Parameters.Add("@BWCode", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@BwCodeID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@BWAccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@BWBrWaName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@BWPerson", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@BWPhone", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@BWFax", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@BWAddress", SqlDbType.NVarChar, 250).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@BWType", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@BWMobile", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@NotIm", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@BWImage", SqlDbType.Image).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@BWVatNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@BWBrWaNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input

            CMD.Parameters(0).Value = TxtBranchID.Text
            CMD.Parameters(1).Value = TxtBranchNo.Text
            CMD.Parameters(2).Value = TxtAccountNo.Text
            CMD.Parameters(3).Value = TxtBranchNameArb.Text
            CMD.Parameters(4).Value = TxtBranchContactArb.Text
            CMD.Parameters(5).Value = TxtBranchPhone.Text
            CMD.Parameters(6).Value = TxtBranchFax.Text
            CMD.Parameters(7).Value = TxtBranchAddressArb.Text
            CMD.Parameters(8).Value = 0
            CMD.Parameters(9).Value = TxtMobile.Text

            If Not OpenFileDialog1.FileName = "" Then
                CMD.Parameters(10).Value = 0
            Else
                CMD.Parameters(10).Value = 1
            End If
            If Not OpenFileDialog1.FileName = "" Then

                If Not OpenFileDialog1.FileName = "-1" Then
                    Dim F As New IO.FileStream(OpenFileDialog1.FileName, IO.FileMode.Open, IO.FileAccess.Read)
                    Dim BR As New IO.BinaryReader(F)
                    Dim BArr() As Byte
                    ReDim BArr(0 To F.Length - 1)
                    BR.Read(BArr, 0, F.Length)
                    BR.Close()
                    CMD.Parameters(11).Value = BArr
                Else
                    CMD.Parameters(11).Value = DBNull.Value
                End If
            Else
                CMD.Parameters(11).Value = DBNull.Value
            End If
            CMD.Parameters(12).Value = TxtBranchTax.Text
            CMD.Parameters(13).Value = TxtBranchNameEng.Text
            RES = CMD.ExecuteNonQuery
            Clsmain.SaveAllTransfer("تعديل فرع", 0, 1, TxtBranchNo.Text, 0)
            If RES > 0 Then
                SAVERECORDSTAMP()
                TxtBranchNo.ReadOnly = True
                BTNENABLEDTRUE()
                ' FillCom refills the list, so the current index is saved and restored. Restoring
                ' it reloads the record through LisBSearch_SelectedIndexChanged whenever the index
                ' changes.
                Dim K As Integer
                K = LisBSearch.SelectedIndex
                FillCom()
                LisBSearch.SelectedIndex = K
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
        CMD.Dispose()
        C.Close()
    End Sub

#End Region


#Region "UPDATE AND UNDO AND EXIT AND DELETE"
    ' UPDATE AND UNDO AND EXIT AND DELETE

    Private Sub BtnEdit_Click(sender As System.Object, e As System.EventArgs) Handles BtnEdit.Click

        BTNUPDATERECORD()
    End Sub
    ''' <summary>
    ''' A blank branch number means nothing is shown to edit.
    ''' </summary>
    Sub BTNUPDATERECORD()
        If TxtBranchNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditN"), Clsmain.GetMsg("HeaderRepN"))
        Else

            ' Users without LISTEditMainDatas must pass FrmConfimPasswordPIN; a P of 0 from that
            ' dialog abandons the edit.
            If Not ClsPer.HasPermission(PermissionString, ePermissions.LISTEditMainDatas) Then
                Dim Frm As New FrmConfimPasswordPIN()
                Frm.ShowDialog()
                If Frm.P = 0 Then Exit Sub
            End If

            X = True
            ' An empty FileName tells the save code to leave images unchanged unless the user
            ' picks or clears one.
            OpenFileDialog1.FileName = ""
            OpenFileDialog2.FileName = ""
            BtnEnableFalse()

        End If
    End Sub

    Private Sub BtnUndo_Click(sender As System.Object, e As System.EventArgs) Handles BtnUndo.Click
        BTNUNDORECORD()
    End Sub
    ''' <summary>
    ''' Discards unsaved changes by reloading the branch selected in the list. After an unsaved New,
    ''' this brings back the branch that was shown before.
    ''' </summary>
    Sub BTNUNDORECORD()
        BTNENABLEDTRUE()
        TxtBranchNo.ReadOnly = True
        ShowBranches(LisBSearch.SelectedValue)
    End Sub

    Private Sub BtnExit_Click(sender As System.Object, e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub BtnDelete_Click(sender As System.Object, e As System.EventArgs) Handles BtnDelete.Click
        DELETEDRECORD()
    End Sub
    ' zone shortcut keys
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        ' The function returns its implicit False, so every key still goes on to normal
        ' processing. Enter additionally sends Tab to move focus to the next field.
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        ' Each shortcut runs only when its button is enabled, so mode, permissions and the archive
        ' lock apply to keys as well. F8 deletes, F4 prints, F2 adds, F6 undoes, F3 edits, F5
        ' saves and Escape closes.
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
    ' zone shortcut keys

    Sub DELETEDRECORD()

        ' Deletes by branch number (BwCodeID), unlike ShowBranches, which reads by the internal
        ' BWCode.
        If TxtBranchNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteN"), Clsmain.GetMsg("HeaderRepN"))
        Else

            ' Refuses when GetCount3 answers 1 for BWType 0, which keeps the last branch from
            ' being removed.
            If Clsmain.GetCount3("BranchsAndWarehouse", "BWType", 0) = 1 Then
                MessageBox.Show(Clsmain.GetMsg("NotDeleteN"), Clsmain.GetMsg("HeaderRepN"))
            Else
                ' Button2 makes No the default answer.
                Dim Ans As String = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
                If Ans = DialogResult.Yes Then

                    ' The PIN check comes after confirmation, with the same rule as editing.
                    If Not ClsPer.HasPermission(PermissionString, ePermissions.LISTEditMainDatas) Then
                        Dim Frm As New FrmConfimPasswordPIN()
                        Frm.ShowDialog()
                        If Frm.P = 0 Then Exit Sub
                    End If
                    Dim C As New SqlConnection
                    C.ConnectionString = SqlConstring
                    C.Open()
                    Dim CMD As New SqlCommand
                    CMD.Connection = C
                    CMD.CommandType = CommandType.Text
                    Dim RES As Integer
                    Try
                        CMD.CommandText = "Delete from dbo.BranchsAndWarehouse   where  BwCodeID =@BwCodeID And BWType=0"
                        CMD.Parameters.AddWithValue("@BwCodeID", TxtBranchNo.Text)
                        RES = CMD.ExecuteNonQuery
                        ' The action is recorded before the affected-row count is checked.
                        Clsmain.SaveAllTransfer("حذف فرع", 0, 2, TxtBranchNo.Text, 0)

                        ' On success the form is cleared and the list refilled; no branch is
                        ' reselected here.
                        If RES > 0 Then

                            CLEARDATA()
                            FillCom()
                        End If

                    Catch ex As Exception
                        ' Any failure is reported with the same not-deletable message, and the
                        ' connection is closed after the Try.
                        MessageBox.Show(Clsmain.GetMsg("NotDeleteN"), Clsmain.GetMsg("HeaderRepN"))
                    End Try
                    CMD.Dispose()
                    C.Close()
                Else
                    Exit Sub
                End If
            End If

        End If

    End Sub
#End Region

#Region "SHOW DATA"

    Private Sub LisBSearch_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles LisBSearch.SelectedIndexChanged

        Try

            ' Errors are swallowed; the selected BWCode goes through as the string parameter.
            ShowBranches(LisBSearch.SelectedValue)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Reads one branch by internal code. If no row matches, the fields keep their previous values.
    ''' It returns no value.
    ''' </summary>
    Function ShowBranches(ByVal ValueID As String)
        Try


            Dim C As New SqlConnection
            Dim cmd As New SqlCommand
            C.ConnectionString = SqlConstring
            cmd.Connection = C
            C.Open()
            cmd.CommandText = "select * from BranchsAndWarehouse where BWCode =@BWCode And BWType=0"
            cmd.Parameters.AddWithValue("@BWCode", ValueID)
            Dim dr As SqlDataReader
            dr = cmd.ExecuteReader()
            If dr.Read() Then
                TxtBranchID.Text = dr("BWCode").ToString
                TxtBranchNo.Text = dr("BwCodeID").ToString
                TxtBranchNameArb.Text = dr("BWBrWaName").ToString
                TxtBranchNameEng.Text = dr("BWBrWaNameEng").ToString
                TxtBranchContactArb.Text = dr("BWPerson").ToString
                TxtBranchAddressArb.Text = dr("BWAddress").ToString
                TxtBranchFax.Text = dr("BWFax").ToString
                TxtAccountNo.Text = dr("BWAccID").ToString
                TxtBranchPhone.Text = dr("BWPhone").ToString
                TxtMobile.Text = dr("BWMobile").ToString
                TxtBranchTax.Text = dr("BWVatNo").ToString
            End If
            dr.Close()
            C.Close()

            ' Must follow the field fill, because both image loaders query by TxtBranchID, which
            ' was just set.
            SHOWPHOTOLOG()
            SHOWPHOTOSTAMP()
        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Loads the logo for the shown BWCode. A null column arrives as DBNull, which can't be cast to
    ''' Byte(); a missing row gives Nothing, whose Length throws. Both land in the Catch, so every
    ''' missing logo ends as no picture.
    ''' </summary>
    Private Sub SHOWPHOTOLOG()
        Try
            Dim store As Byte() = Nothing
            Dim c As New SqlConnection
            c.ConnectionString = SqlConstring
            Dim query As String = "Select BWImage from BranchsAndWarehouse where BWCode =@BWCode And BWType=0"
            If c.State = ConnectionState.Open Then
                c.Close()
            End If
            c.Open()
            Dim command As New SqlCommand(query, c)
            command.Parameters.AddWithValue("@BWCode", TxtBranchID.Text)
            Dim value As Object = command.ExecuteScalar()
            c.Close()
            store = value
            If store.Length > 0 Then
                Dim ms As New IO.MemoryStream(store, True)
                ms.Write(store, 0, store.Length)
                PCBLogo.Image = New Bitmap(ms)
                ms.Close()
            Else
                PCBLogo.Image = Nothing
            End If
            c.Close()
        Catch ex As Exception
            PCBLogo.Image = Nothing
        End Try

    End Sub
    ''' <summary>
    ''' Same flow as SHOWPHOTOLOG, applied to BWImageStamp and PCBStamp.
    ''' </summary>
    Private Sub SHOWPHOTOSTAMP()
        Try
            Dim store As Byte() = Nothing
            Dim c As New SqlConnection
            c.ConnectionString = SqlConstring
            Dim query As String = "Select BWImageStamp from BranchsAndWarehouse where BWCode =@BWCode And BWType=0"
            If c.State = ConnectionState.Open Then
                c.Close()
            End If
            c.Open()
            Dim command As New SqlCommand(query, c)
            command.Parameters.AddWithValue("@BWCode", TxtBranchID.Text)
            Dim value As Object = command.ExecuteScalar()
            c.Close()
            store = value
            If store.Length > 0 Then
                Dim ms As New IO.MemoryStream(store, True)
                ms.Write(store, 0, store.Length)
                PCBStamp.Image = New Bitmap(ms)
                ms.Close()
            Else
                PCBStamp.Image = Nothing
            End If
            c.Close()
        Catch ex As Exception
            PCBStamp.Image = Nothing
        End Try

    End Sub

#End Region

    Private Sub TxtSearch_TextChanged(sender As System.Object, e As System.EventArgs) Handles TxtSearch.TextChanged

        ' Index 0 filters on the branch number and index 1 on the name column of the interface
        ' language. The list always shows names and keeps BWCode as its value.
        If CmbSearch.SelectedIndex = 0 Then
            Clsmain.SearchTabNo8("BranchsAndWarehouse", "BWBrWaName", "BWCode", "BwCodeID", TxtSearch.Text, "BWType", 0, LisBSearch)
        ElseIf CmbSearch.SelectedIndex = 1 Then
            If currentLanguage = "ar-Sa" Then
                Clsmain.SearchTabNo8("BranchsAndWarehouse", "BWBrWaName", "BWCode", "BWBrWaName", TxtSearch.Text, "BWType", 0, LisBSearch)
            ElseIf currentLanguage = "en-Us" Then
                Clsmain.SearchTabNo8("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", "BWBrWaNameEng", TxtSearch.Text, "BWType", 0, LisBSearch)
            End If
        End If


    End Sub

#Region "ACCOUNT"

    Private Sub BtnBrowse_Click(sender As System.Object, e As System.EventArgs) Handles BtnBrowse.Click
        Dim F As New Accounting.FrmTreeAccount
        ' The two-argument If gives "0" when the dialog leaves AccNoR as Nothing.
        F.ShowDialog() : AccNoR = If(F.AccNoR, "0")
        TxtAccountNo.Text = AccNoR
        ' A chosen account also overwrites both branch names with the account's names; "0" leaves
        ' them as they are.
        If Not TxtAccountNo.Text.ToString = "0" Then
            ShowDataReady(AccNoR)
            TxtBranchNameArb.Focus()
        End If
        ' Resets the shared AccNoR so the next browse does not reuse this value.
        AccNoR = 0
    End Sub
    ''' <summary>
    ''' Copies an account's Arabic and English names into the branch name boxes; lookup errors are
    ''' ignored.
    ''' </summary>
    Function ShowDataReady(ByVal AccIDR As String)
        Try


            Dim C As New SqlConnection
            Dim cmd As New SqlCommand
            C.ConnectionString = SqlConstring
            cmd.Connection = C
            C.Open()
            cmd.CommandText = "Select AccName,AccNameEng from TreeAccount where AccID =@AccID"
            cmd.Parameters.AddWithValue("@AccID", AccIDR)
            Dim dr As SqlDataReader
            dr = cmd.ExecuteReader()
            If dr.Read() Then
                TxtBranchNameArb.Text = dr("AccName").ToString
                TxtBranchNameEng.Text = dr("AccNameEng").ToString
            End If
            dr.Close()
            C.Close()
        Catch ex As Exception

        End Try
    End Function
#End Region

    Private Sub TxtBranchNo_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TxtBranchNo.KeyPress
        ' Keeps digits, Enter (13), code 0 and Backspace (8) and suppresses everything else:
        ' typing 5 is kept, typing a is dropped.
        If Asc(e.KeyChar) <> 13 AndAlso _
                            Asc(e.KeyChar) <> 0 AndAlso _
                            Asc(e.KeyChar) <> 8 Then If Not IsNumeric(e.KeyChar) Then e.Handled = True
    End Sub

    Private Sub TxtBranchNo_TextChanged(sender As System.Object, e As System.EventArgs) Handles TxtBranchNo.TextChanged
    End Sub

    Private Sub BtnPrint_Click(sender As System.Object, e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub

    ''' <summary>
    ''' Builds the same filter as the list, as a prefix LIKE with single quotes doubled, so O'Neil
    ''' becomes O''Neil inside the literal. An empty search prints all branches. The report file
    ''' follows the interface language.
    ''' </summary>
    Function BTNPRINTED()
        Try

            Dim StrSql As String = ""
            Dim DS As New DSReport
            If TxtSearch.Text = "" Then
                StrSql = "Select * from BranchsAndWarehouse where BWType=0"
            ElseIf CmbSearch.SelectedIndex = 0 Then
                StrSql = "Select * from BranchsAndWarehouse where BWType=0 and BwCodeID  like N'" & TxtSearch.Text.Replace("'", "''") & "%'"
            ElseIf CmbSearch.SelectedIndex = 1 Then
                If currentLanguage = "ar-Sa" Then
                    StrSql = "Select * from BranchsAndWarehouse where BWType=0 and BWBrWaName  like N'" & TxtSearch.Text.Replace("'", "''") & "%'"
                ElseIf currentLanguage = "en-Us" Then
                    StrSql = "Select * from BranchsAndWarehouse where BWType=0 and BWBrWaNameEng  like N'" & TxtSearch.Text.Replace("'", "''") & "%'"
                End If
            End If


            Dim reppath As String = ""
            If currentLanguage = "ar-Sa" Then
                reppath = Application.StartupPath & "\Branches.rpt"
            ElseIf currentLanguage = "en-Us" Then
                reppath = Application.StartupPath & "\BranchesEng.rpt"
            End If

            Dim clsR As New ClsReport
            ' The query, dataset, report path and table name go to ClsReport before FrmMainReport
            ' is shown; any error stops printing silently.
            clsR.SetvaluesForReport(StrSql, DS, reppath, "BranchsAndWarehouse")

            Dim FR As New FrmMainReport
            FR.Show()
        Catch ex As Exception

        End Try
    End Function

    Private Sub TxtBranchPhone_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TxtBranchPhone.KeyPress, TxtBranchFax.KeyPress, TxtMobile.KeyPress
        ' Same digits-only rule for the phone, fax and mobile boxes.
        If Asc(e.KeyChar) <> 13 AndAlso _
                       Asc(e.KeyChar) <> 0 AndAlso _
                       Asc(e.KeyChar) <> 8 Then If Not IsNumeric(e.KeyChar) Then e.Handled = True
    End Sub

    Private Sub TxtBranchPhone_TextChanged(sender As System.Object, e As System.EventArgs) Handles TxtBranchPhone.TextChanged

    End Sub
    Private Sub TxtAccountNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtAccountNo.KeyPress
        ' Only Backspace gets through, so the account number changes only through code such as
        ' BtnBrowse, BTNADDRECORD and ShowBranches, or by deleting characters.
        If Not (Asc(e.KeyChar) = 8) Then
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub
    Private Sub TxtAccountNo_TextChanged(sender As System.Object, e As System.EventArgs) Handles TxtAccountNo.TextChanged

    End Sub
    Private Sub TxtBranchNameArb_GotFocus(sender As Object, e As System.EventArgs) Handles TxtBranchNameArb.GotFocus
        ' Switches the keyboard input language when the Arabic name box gets focus; the English
        ' box does the same for English.
        SetKeyboardLanguage("ar-SA")
    End Sub

    Private Sub TxtBranchNameArb_TextChanged(sender As System.Object, e As System.EventArgs) Handles TxtBranchNameArb.TextChanged

    End Sub

#Region "AddImage LOG"


    Private Sub PCBLog_Click(sender As System.Object, e As System.EventArgs) Handles PCBLogo.Click
    End Sub
    Private Sub BtnClear_Click(sender As Object, e As System.EventArgs) Handles BtnClearLogo.Click
        ' "-1" makes the next save store a null logo.
        OpenFileDialog1.FileName = "-1"
        PCBLogo.Image = Nothing
    End Sub

#End Region

    Private Sub CmbSearch_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CmbSearch.SelectedIndexChanged

    End Sub
    Private Sub TxtBranchNameEng_GotFocus(sender As Object, e As System.EventArgs) Handles TxtBranchNameEng.GotFocus
        SetKeyboardLanguage("en")
    End Sub

    Private Sub TxtBranchNameEng_TextChanged(sender As System.Object, e As System.EventArgs) Handles TxtBranchNameEng.TextChanged

    End Sub
    Private Sub BtnAddLogo_Click(sender As System.Object, e As System.EventArgs) Handles BtnAddLogo.Click
        Try
            ' Works only in editing mode, when Save is enabled.
            If BtnSave.Enabled = False Then Exit Sub
            Dim Src5 As String = ""
            OpenFileDialog1.Filter = "JPEGFILES(*.jpg)|*.jpg |ALLFILES(*.*)|*.*"
            With OpenFileDialog1
                .FilterIndex = 1
                .Title = Clsmain.GetMsg("SelectImageN")
                ' The dialog result is not checked, so a cancelled dialog keeps the previous
                ' FileName.
                .ShowDialog()
                If Len(.FileName) > 0 Then
                    PCBLogo.Image = Image.FromFile(OpenFileDialog1.FileName)
                    TxtImageLogo.Text = OpenFileDialog1.FileName
                End If
                If Not IO.Directory.Exists(Application.StartupPath & "\Images") Then
                    IO.Directory.CreateDirectory(Application.StartupPath & "\Images")
                Else
                End If
                Dim Imag As String = Application.StartupPath & "\Images\"
                ' Copies the picked file into the Images folder under the startup path,
                ' overwriting any file with the same name.
                Dim FileSystemObject As New Scripting.FileSystemObject
                FileSystemObject.CopyFile(TxtImageLogo.Text, Imag, True)
                FileSystemObject = Nothing
                ' Keeps the last path segment: D:\pics\logo.jpg becomes logo.jpg.
                Dim arr As Array = TxtImageLogo.Text.Split("\")
                Dim Src As String = ""
                For i As Integer = 0 To arr.Length - 1
                    Src = arr(i)
                Next
                TxtImageLogo.Text = Src
                Src5 = "\Images\" & Src
                If System.IO.File.Exists(Application.StartupPath & "\Images\" & TxtImageLogo.Text) Then
                    PCBLogo.Image = Bitmap.FromFile(Imag & TxtImageLogo.Text)
                End If
                ' The limit is 153,600 bytes (150 × 1024). A 200,000-byte file is rejected, and
                ' FileName is emptied so the save sends @NotIm 1 with no bytes.
                If New IO.FileInfo(.FileName).Length > 153600 Then
                    PCBLogo.Image = Nothing
                    .FileName = ""
                    MessageBox.Show(Clsmain.GetMsg("SelectImageSize"), Clsmain.GetMsg("HeaderRep"))
                End If
                Src = Imag & Src
                ' The box ends holding the relative path \Images\logo.jpg. The save itself reads
                ' bytes from the dialog's FileName, not from this copy.
                TxtImageLogo.Text = Src5
            End With
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same steps as BtnAddLogo for the stamp. Here an emptied FileName makes SAVERECORDSTAMP skip
    ''' its UPDATE.
    ''' </summary>
    Private Sub BtnAddStamp_Click(sender As System.Object, e As System.EventArgs) Handles BtnAddStamp.Click
        Try
            If BtnSave.Enabled = False Then Exit Sub
            Dim Src5 As String = ""
            OpenFileDialog2.Filter = "JPEGFILES(*.jpg)|*.jpg |ALLFILES(*.*)|*.*"
            With OpenFileDialog2
                .FilterIndex = 1
                .Title = Clsmain.GetMsg("SelectImageN")
                .ShowDialog()
                If Len(.FileName) > 0 Then
                    PCBStamp.Image = Image.FromFile(OpenFileDialog2.FileName)
                    TxtImageStamp.Text = OpenFileDialog2.FileName
                End If
                If Not IO.Directory.Exists(Application.StartupPath & "\Images") Then
                    IO.Directory.CreateDirectory(Application.StartupPath & "\Images")
                Else
                End If
                Dim Imag As String = Application.StartupPath & "\Images\"
                Dim FileSystemObject As New Scripting.FileSystemObject
                FileSystemObject.CopyFile(TxtImageStamp.Text, Imag, True)
                FileSystemObject = Nothing
                Dim arr As Array = TxtImageStamp.Text.Split("\")
                Dim Src As String = ""
                For i As Integer = 0 To arr.Length - 1
                    Src = arr(i)
                Next
                TxtImageStamp.Text = Src
                Src5 = "\Images\" & Src
                If System.IO.File.Exists(Application.StartupPath & "\Images\" & TxtImageStamp.Text) Then
                    PCBStamp.Image = Bitmap.FromFile(Imag & TxtImageStamp.Text)
                End If
                If New IO.FileInfo(.FileName).Length > 153600 Then
                    PCBStamp.Image = Nothing
                    .FileName = ""
                    MessageBox.Show(Clsmain.GetMsg("SelectImageSize"), Clsmain.GetMsg("HeaderRep"))
                End If
                Src = Imag & Src
                TxtImageStamp.Text = Src5
            End With
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BtnClearStamp_Click(sender As System.Object, e As System.EventArgs) Handles BtnClearStamp.Click
        ' "-1" makes the next save write a null stamp.
        OpenFileDialog2.FileName = "-1"
        PCBStamp.Image = Nothing

    End Sub
End Class
