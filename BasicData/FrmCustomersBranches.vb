' Maintains a customer's branch records in the CustomersBranch table. On load it fills the
' customer, country and city lists, then the branch list for the chosen customer, and shows the
' selected branch in the fields. Browse and edit modes are switched by BTNENABLEDTRUE and
' BtnEnableFalse, and the X field decides whether Save inserts or updates. Permission and archive
' checks run after every return to browse mode so they override its defaults. Inserts and updates
' go through stored procedures, deletes through a parameterised statement, and each change is
' logged with SaveAllTransfer.
Imports System.Data.SqlClient
Public Class FrmCustomersBranches
    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Chooses what Save does: False (set by BTNADDRECORD) inserts a new branch, True (set by
    ''' BTNUPDATERECORD, and the starting value) updates the loaded one.
    ''' </summary>
    Dim X As Boolean = True
    Dim ClsPer As New Classes.ClsPermissions
    Private Sub FrmCustomersBranches_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The language picks the name column shown in the customer list; only these two language
        ' values load any names.
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX8("ProviderCustomers", "PCName", "ProviderCustomerID", "BranchID", BranchID, "FrmValueCust", 0, CmbNameCustomers)

        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX8("ProviderCustomers", "PCNameEng", "ProviderCustomerID", "BranchID", BranchID, "FrmValueCust", 0, CmbNameCustomers)
            ' Only the English layout is mirrored, so controls inside each group box are flipped
            ' horizontally from their designed positions.
            Call flipflop()
        End If
        ' A customer ID preselected elsewhere in the program is applied before the branch list is
        ' filled, so FillCom below lists that customer's branches.
        If CustomerID <> "" Then
            CmbNameCustomers.SelectedValue = CInt(CustomerID)
        End If

        ' Order matters: cities are filtered by the selected country, and branches by the selected
        ' customer set above.
        Call FillCountry()
        Call FillCity()
        Call FillCom()

        ' The permission string must be loaded before BTNENABLEDTRUE, because that method calls
        ' SetThisFormPermissions, which reads it.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        Call BTNENABLEDTRUE()
        'Permissions
        SetThisFormPermissions()
        'Archive
        ArchiveFiles()
    End Sub
    Sub FillCountry()
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX4("Country", "CConNameArb", "CountryID", CmbCountry)

        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX4("Country", "CConNameEng", "CountryID", CmbCountry)

        End If

    End Sub
    Sub FillCity()
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX6("Cities", "CityNameArb", "CityID", "CountryID", CmbCountry.SelectedValue, CmbCity)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("Cities", "CityNameEng", "CityID", "CountryID", CmbCountry.SelectedValue, CmbCity)
        End If
    End Sub
    ''' <summary>
    ''' Mirrors only controls that sit directly inside group boxes placed directly on the form;
    ''' deeper nesting and controls outside group boxes keep their positions.
    ''' </summary>
    Sub flipflop()

        Dim c As Control
        Dim d As Control

        For Each c In Me.Controls
            If TypeOf c Is GroupBox Then
                For Each d In c.Controls

                    Dim r As Control = d
                    ' The new left edge is the group box width minus the control's right edge. For
                    ' example, width 400 with Left 20 and Width 100 gives a new Left of 280, so
                    ' the gap moves from the left side to the right.
                    r.Location = New Point(Val(c.Width - (d.Left + d.Width)), d.Top)
                    r = Nothing

                Next
            End If
        Next
    End Sub
    ''' <summary>
    ''' When FYear is set, every change button is disabled. This runs after the permission step, so
    ''' it wins over any permission that enabled them.
    ''' </summary>
    Sub ArchiveFiles()
        If FYear Then
            BtnUndo.Enabled = False
            BtnSave.Enabled = False
            BtnNew.Enabled = False
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        End If
    End Sub
    Private Sub SetThisFormPermissions()

        ' Each button's Enabled state is replaced by its permission result, overriding the True
        ' that BTNENABLEDTRUE set just before.
        BtnNew.Enabled = ClsPer.HasPermission(PermissionString, 109)
        BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 110)
        BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, 111)

    End Sub
    ''' <summary>
    ''' Lists the selected customer's branches within the current branch, then shows the list's
    ''' selected item. If the list is empty, SelectedValue is Nothing and ShowBranches clears the
    ''' fields.
    ''' </summary>
    Sub FillCom()
        Clsmain.FILLCOMBOBOX8("CustomersBranch", "PCName", "ID", "CustomerID", CmbNameCustomers.SelectedValue, "BranchID", BranchID, LisBSearch)
        ShowBranches(LisBSearch.SelectedValue)
    End Sub
    ''' <summary>
    ''' Clears text boxes and combo boxes two levels deep: the form's own children and their
    ''' children. Controls nested deeper keep their text. Clearing TxtSearch while it holds text
    ''' raises its TextChanged handler, which re-runs the branch search.
    ''' </summary>
    Private Sub CLEARDATA()
        For Each ctl In Me.Controls
            Dim x = ctl
            If TypeOf (x) Is TextBox Or TypeOf (x) Is ComboBox Then
                x.Text = ""
            End If
            x = Nothing
            For Each i As Control In ctl.Controls
                If TypeOf (i) Is TextBox Or TypeOf (i) Is ComboBox Then
                    Dim r As Control = i
                    r.Text = ""
                    r = Nothing


                End If

            Next
        Next
    End Sub

    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click

        Call BTNADDRECORD()

    End Sub
    ''' <summary>
    ''' Starts a new record: X False makes the next Save insert, the fields are emptied, and the
    ''' form switches to edit mode.
    ''' </summary>
    Sub BTNADDRECORD()
        X = False
        Call CLEARDATA()

        Call BtnEnableFalse()
        TxtCustomerNameArb.Focus()

    End Sub
    ''' <summary>
    ''' Walks the whole control tree depth-first, so text boxes, combo boxes and panels at every
    ''' depth are disabled. TxtSearch is re-enabled at each level, so searching stays available.
    ''' </summary>
    Private Sub EnableFalseTextBox(ByVal root As Control)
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
        TxtSearch.Enabled = True
    End Sub
    ''' <summary>
    ''' Mirror of EnableFalseTextBox: it enables the same control types at every depth.
    ''' </summary>
    Private Sub EnableTrueTextBox(ByVal root As Control)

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
    End Sub
    ''' <summary>
    ''' Browse mode: fields are locked, while the list and customer picker stay usable. The
    ''' permission and archive steps run last so their results override the True values set here.
    ''' </summary>
    Private Sub BTNENABLEDTRUE()

        BtnUndo.Enabled = False
        BtnSave.Enabled = False
        BtnNew.Enabled = True
        BtnEdit.Enabled = True
        BtnExit.Enabled = True
        BtnDelete.Enabled = True
        LisBSearch.Enabled = True
        Call EnableFalseTextBox(Me)
        ' Re-enabled after the recursive disable above, which also turned the customer combo off.
        CmbNameCustomers.Enabled = True
        Call SetThisFormPermissions()
        Call ArchiveFiles()

    End Sub
    ''' <summary>
    ''' Edit mode: fields open, Save and Undo on. The branch list and customer picker are locked so
    ''' the record being edited can't change underneath. Exit is also off, and ProcessCmdKey checks
    ''' Enabled, so Escape can't close the form either.
    ''' </summary>
    Private Sub BtnEnableFalse()
        BtnSave.Enabled = True
        BtnUndo.Enabled = True
        BtnNew.Enabled = False
        BtnEdit.Enabled = False
        BtnExit.Enabled = False
        BtnDelete.Enabled = False
        LisBSearch.Enabled = False
        Call EnableTrueTextBox(Me)
        CmbNameCustomers.Enabled = False

    End Sub

    Private Sub BTNSAVEANDUPDATERECORD()
        ' Nothing is written unless validation passes. X then chooses between insert and update.
        If Validations() Then
            If X = False Then
                Call SAVERECORD()
            ElseIf X = True Then
                Call UPDATERECORD()
                Exit Sub
            End If
        End If

    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        Call BTNSAVEANDUPDATERECORD()
    End Sub
    ''' <summary>
    ''' Returns False and moves focus to the name box when the name is empty or the duplicate check
    ''' fails. Otherwise it returns True.
    ''' </summary>
    Function Validations() As Boolean
        Dim Q As Boolean
        Q = True
        If TxtCustomerNameArb.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))
            TxtCustomerNameArb.Focus()
            Q = False
        Else

            ' The check passes the name, branch, an FrmValueCust filter of "0" and the current ID
            ' text. Only a result of "0" counts as unique; any other result is reported as a name
            ' already in use.
            If Clsmain.GetCountNot9("CustomersBranch", "PCName", TxtCustomerNameArb.Text, "BranchID", BranchID, "FrmValueCust", "0", "ProviderCustomerCode", TxtCustomerID.Text) = "0" Then

            Else
                MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
                TxtCustomerNameArb.Focus()
                Q = False
            End If

        End If

        Return Q
    End Function
    Sub SAVERECORD()
        Dim Cnsaveupdate As New SqlConnection
        Dim cmd As New SqlCommand
        Cnsaveupdate.ConnectionString = SqlConstring
        ' The connection is opened outside the Try, so a failure to open reaches the caller
        ' instead of the message box below.
        Cnsaveupdate.Open()
        cmd = New SqlCommand
        cmd.Connection = Cnsaveupdate
        cmd.CommandType = CommandType.StoredProcedure
        Dim x As Integer

        Try
            cmd.CommandText = "Insert_CustomersBranch"
            ' Parameters are added in this order and then filled by position below, so index 0 is
            ' @CustomerID through index 15 for @TaxNo. Adding or moving a parameter means
            ' renumbering every assignment.
            cmd.Parameters.Add("@CustomerID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@PCName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@PCPerson", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@Phone", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@Fax", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@Mobile", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@PCAddress", SqlDbType.NVarChar, 200).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@CityID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@PBox", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@Zip", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@EMail", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@CountryID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@SalemanID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@TaxNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input

            cmd.Parameters(0).Value = CmbNameCustomers.SelectedValue
            cmd.Parameters(1).Value = BranchID
            cmd.Parameters(2).Value = TxtCustomerNameArb.Text
            cmd.Parameters(3).Value = TxtCustomerContactArb.Text
            cmd.Parameters(4).Value = TxtPhone.Text
            cmd.Parameters(5).Value = TxtFax.Text
            cmd.Parameters(6).Value = TxtMobile.Text
            cmd.Parameters(7).Value = TxtCustomerAddressArb.Text

            ' An empty city text sends NULL instead of the combo's SelectedValue. The country
            ' below is handled the same way.
            If CmbCity.Text = "" Then
                cmd.Parameters(8).Value = DBNull.Value
            Else
                cmd.Parameters(8).Value = CmbCity.SelectedValue

            End If
            cmd.Parameters(9).Value = TxtPOBox.Text
            cmd.Parameters(10).Value = TxtZip.Text
            cmd.Parameters(11).Value = TxtEmail.Text
            ' AccID and SalemanID are always sent as 0 from this form.
            cmd.Parameters(12).Value = 0
            If CmbCountry.Text = "" Then
                cmd.Parameters(13).Value = DBNull.Value
            Else
                cmd.Parameters(13).Value = CmbCountry.SelectedValue
            End If
            cmd.Parameters(14).Value = 0
            cmd.Parameters(15).Value = TxtTaxNo.Text
            x = cmd.ExecuteNonQuery()
            ' The log entry runs as soon as the command returns, before the affected-row check.
            ' Its record ID is read back as the table's current Max(ID), so it assumes the new row
            ' holds the highest ID. The insert uses 0 as its third argument, where update uses 1
            ' and delete uses 2.
            Clsmain.SaveAllTransfer("إضافة فرع عميل", 13, 0, Clsmain.MaxAccount("Select Max(ID) from CustomersBranch"), BranchID)

            ' Only a change that affected rows returns the form to browse mode and reloads the
            ' list. Otherwise the form stays in edit mode with the typed values.
            If x > 0 Then
                BTNENABLEDTRUE()

                FillCom()


            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
        cmd.Dispose()
        Cnsaveupdate.Close()
    End Sub
    Sub UPDATERECORD()
        Dim Cnupdate As New SqlConnection
        Dim cmd As New SqlCommand
        Cnupdate.ConnectionString = SqlConstring
        Cnupdate.Open()
        cmd = New SqlCommand
        cmd.Connection = Cnupdate
        cmd.CommandType = CommandType.StoredProcedure

        Dim x As Integer
        Dim j As Integer

        Try
            cmd.CommandText = "Update_CustomersBranch"
            ' @ID comes first here, so every later index is one higher than in SAVERECORD (for
            ' example @CityID is 9 here and 8 there).
            cmd.Parameters.Add("@ID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@CustomerID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@PCName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@PCPerson", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@Phone", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@Fax", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@Mobile", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@PCAddress", SqlDbType.NVarChar, 200).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@CityID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@PBox", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@Zip", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@EMail", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@CountryID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@SalemanID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@TaxNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input

            cmd.Parameters(0).Value = TxtCustomerID.Text
            cmd.Parameters(1).Value = CmbNameCustomers.SelectedValue
            cmd.Parameters(2).Value = BranchID
            cmd.Parameters(3).Value = TxtCustomerNameArb.Text
            cmd.Parameters(4).Value = TxtCustomerContactArb.Text
            cmd.Parameters(5).Value = TxtPhone.Text
            cmd.Parameters(6).Value = TxtFax.Text
            cmd.Parameters(7).Value = TxtMobile.Text
            cmd.Parameters(8).Value = TxtCustomerAddressArb.Text
            If CmbCity.Text = "" Then
                cmd.Parameters(9).Value = DBNull.Value
            Else
                cmd.Parameters(9).Value = CmbCity.SelectedValue

            End If
            cmd.Parameters(10).Value = TxtPOBox.Text
            cmd.Parameters(11).Value = TxtZip.Text
            cmd.Parameters(12).Value = TxtEmail.Text
            cmd.Parameters(13).Value = 0
            If CmbCountry.Text = "" Then
                cmd.Parameters(14).Value = DBNull.Value
            Else
                cmd.Parameters(14).Value = CmbCountry.SelectedValue
            End If
            cmd.Parameters(15).Value = 0
            cmd.Parameters(16).Value = TxtTaxNo.Text
            x = cmd.ExecuteNonQuery()
            Clsmain.SaveAllTransfer("تعديل فرع عميل", 13, 1, TxtCustomerID.Text, BranchID)

            If x > 0 Then
                BTNENABLEDTRUE()
                ' Saves the list position before the reload and restores it afterwards. For
                ' example, with j = 3 the fourth branch is reselected, and setting the index
                ' raises SelectedIndexChanged, which reloads the fields from the database.
                j = LisBSearch.SelectedIndex()


                FillCom()
                LisBSearch.SelectedIndex = j
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try

        cmd.Dispose()
        Cnupdate.Close()
    End Sub

    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        Call BTNUPDATERECORD()
    End Sub
    Sub BTNUPDATERECORD()

        ' An edit needs a loaded record. TxtCustomerID is filled only by ShowBranches when a
        ' branch row is found.
        If TxtCustomerID.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If

        'Check Permission
        If ClsPer.HasPermission(PermissionString, ePermissions.LISTEditMainDatas) = False Then
            Dim cf As New Classes.FrmConfimPasswordPIN
            cf.ShowDialog()
            If cf.P = 0 Then
                Exit Sub
            End If
        End If


        X = True

        BtnEnableFalse()

    End Sub

    Private Sub BtnUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUndo.Click
        BTNUNDORECORD()
    End Sub
    ''' <summary>
    ''' Drops unsaved edits by returning to browse mode and re-reading the selected branch from the
    ''' database. With nothing selected, the fields are cleared.
    ''' </summary>
    Sub BTNUNDORECORD()
        Call BTNENABLEDTRUE()

        ShowBranches(LisBSearch.SelectedValue)
    End Sub


    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click

        Me.Close()

    End Sub

    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        Call DELETEDRECORD()
    End Sub
    ''' <summary>
    ''' Each shortcut key acts only while its button is enabled, so the keys follow the same mode
    ''' and permission rules as the buttons. No return value is set, so the function returns False
    ''' and every key, Enter included, still goes on to normal handling.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        If keyData = Keys.Enter Then
            ' Enter is turned into Tab so it moves through the fields.
            System.Windows.Forms.SendKeys.Send("{TAB}")
        ElseIf keyData = Keys.F8 Then
            If BtnDelete.Enabled = True Then
                Call DELETEDRECORD()
            Else

            End If

        ElseIf keyData = Keys.F2 Then
            If BtnNew.Enabled = True Then
                Call BTNADDRECORD()
            Else

            End If

        ElseIf keyData = Keys.F6 Then
            If BtnUndo.Enabled = True Then
                Call BTNUNDORECORD()
            Else

            End If

        ElseIf keyData = Keys.F3 Then
            If BtnEdit.Enabled = True Then
                Call BTNUPDATERECORD()
            Else

            End If

        ElseIf keyData = Keys.F5 Then
            If BtnSave.Enabled = True Then
                Call BTNSAVEANDUPDATERECORD()
            Else

            End If

        ElseIf keyData = Keys.Escape Then
            If BtnExit.Enabled = True Then
                Call Me.Close()
            Else

            End If

        End If

    End Function
    Sub DELETEDRECORD()
        ' Deletion needs a branch loaded by ShowBranches; its ID comes from TxtCustomerID.
        If TxtCustomerID.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub

        Else
            Dim Q As String
            ' The dialog defaults to No (Button2), so pressing Enter on it does not delete.
            Q = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
            If Q = DialogResult.Yes Then
                'Check Permission
                If ClsPer.HasPermission(PermissionString, ePermissions.LISTEditMainDatas) = False Then
                    Dim cf As New Classes.FrmConfimPasswordPIN
                    cf.ShowDialog()
                    If cf.P = 0 Then
                        Exit Sub
                    End If
                End If
                Dim Cn As New SqlConnection
                Dim cmd As SqlCommand
                Cn.ConnectionString = SqlConstring
                Cn.Open()
                cmd = New SqlCommand
                cmd.Connection = Cn
                cmd.CommandType = CommandType.Text
                Dim x As Integer
                Try
                    cmd.CommandText = "Delete from dbo.CustomersBranch  " & _
                                      " where  ID =@ID"
                    cmd.Parameters.AddWithValue("@ID", TxtCustomerID.Text)
                    x = cmd.ExecuteNonQuery()
                    ' The log call follows the delete whether or not a row was removed, and uses 2
                    ' as its third argument.
                    Clsmain.SaveAllTransfer("حذف فرع عميل", 13, 2, TxtCustomerID.Text, BranchID)
                    If x > 0 Then
                        ' After a successful delete the fields are emptied and the list is
                        ' reloaded without the removed branch.
                        CLEARDATA()
                        FillCom()
                    End If
                Catch ex As Exception
                    ' Any failure shows a fixed message in place of the exception text.
                    MessageBox.Show(Clsmain.GetMsg("NotDeleteN"), Clsmain.GetMsg("HeaderRepN"))
                End Try
                cmd.Dispose()
                Cn.Close()
            Else
                Exit Sub
            End If
        End If
    End Sub
    ''' <summary>
    ''' Exceptions are ignored here, while ShowBranches already reports its own errors.
    ''' </summary>
    Private Sub LisBSearch_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LisBSearch.SelectedIndexChanged

        Try
            ShowBranches(LisBSearch.SelectedValue)

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' The row must match both the ID and the selected customer. If the ID belongs to another
    ''' customer, or is Nothing (sent as ""), the form is cleared. Errors are shown to the user.
    ''' </summary>
    Function ShowBranches(ByVal ValueID As String)
        Dim Cn As New SqlConnection
        Try
            Dim cmd As SqlCommand
            Dim r As SqlDataReader
            Cn.ConnectionString = SqlConstring
            cmd = New SqlCommand
            cmd.Connection = Cn
            Cn.Open()
            ' Filtering on CustomerID as well as ID means a branch is shown only while its own
            ' customer is selected.
            cmd.CommandText = "select * from CustomersBranch where ID =@ID And CustomerID=@CustomerID"
            cmd.Parameters.AddWithValue("@ID", If(ValueID, ""))
            cmd.Parameters.AddWithValue("@CustomerID", CmbNameCustomers.SelectedValue)
            r = cmd.ExecuteReader
            If r.Read Then
                TxtCustomerID.Text = r("ID").ToString
                ' Setting SelectedValue in code does not raise SelectionChangeCommitted, so the
                ' branch list is not reloaded while the record is being shown.
                CmbNameCustomers.SelectedValue = r("CustomerID")
                TxtCustomerNameArb.Text = r("PCName").ToString
                TxtCustomerContactArb.Text = r("PCPerson").ToString
                TxtCustomerAddressArb.Text = r("PCAddress").ToString
                TxtFax.Text = r("Fax").ToString
                TxtMobile.Text = r("Mobile").ToString
                TxtEmail.Text = r("EMail").ToString
                TxtZip.Text = r("Zip").ToString
                TxtPOBox.Text = r("PBox").ToString
                TxtPhone.Text = r("Phone").ToString

                CmbCountry.SelectedValue = r("CountryID")
                ' The city list depends on the country. It is refilled between setting the country
                ' and setting the city, so the saved city exists among the combo's items.
                FillCity()
                CmbCity.SelectedValue = r("CityID")
                TxtTaxNo.Text = r("TaxNo").ToString
            Else
                CLEARDATA()
            End If

            r.Close()
            Cn.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        Finally
            Cn.Close()
        End Try
    End Function
    ''' <summary>
    ''' Each keystroke refilters the branch list by name, limited to the selected customer and
    ''' current branch.
    ''' </summary>
    Private Sub TxtSearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtSearch.TextChanged
        Clsmain.SearchTabNo10("CustomersBranch", "PCName", "ID", "PCName", TxtSearch.Text, "CustomerID", CmbNameCustomers.SelectedValue, LisBSearch, "BranchID", BranchID)
    End Sub

    Private Sub TxtCustomerNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtFax.KeyPress, TxtPhone.KeyPress, TxtMobile.KeyPress
        ' Only digits, Enter (13), NUL (0) and Backspace (8) are accepted in the phone, fax and
        ' mobile boxes. Every other key press is discarded.
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Raised only when the user picks a country, so the city list follows the user's choice.
    ''' Changes made in code go through FillCity directly.
    ''' </summary>
    Private Sub CmbCountry_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbCountry.SelectionChangeCommitted
        Call FillCity()
    End Sub

    Private Sub BtnCountry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCountry.Click
        ' After the country dialog closes, the list is refilled so new countries appear, its
        ' returned ID (if any) is selected, and cities are reloaded for that country.
        Dim FrmC As New FrmCountries
        FrmC.ShowDialog()
        Call FillCountry()
        If FrmC.COID <> "" Then
            CmbCountry.SelectedValue = CInt(FrmC.COID)
        End If
        Call FillCity()
    End Sub

    Private Sub BtnCity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCity.Click
        Dim FrmC As New FrmCitys
        FrmC.ShowDialog()
        ' Cities are refilled for the current country before selecting the ID returned by the
        ' dialog.
        Call FillCity()
        If FrmC.CIID <> "" Then
            CmbCity.SelectedValue = CInt(FrmC.CIID)
        End If
    End Sub


    Private Sub CmbNameCustomers_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbNameCustomers.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Only the user's choice of customer reloads the branch list. Changes made in code leave it
    ''' unchanged.
    ''' </summary>
    Private Sub CmbNameCustomers_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbNameCustomers.SelectionChangeCommitted
        FillCom()
    End Sub

    Private Sub TxtCustomerNameArb_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCustomerNameArb.GotFocus
        ' Switches the keyboard layout to match the UI language while the name box has focus.
        If currentLanguage = "ar-Sa" Then

            SetKeyboardLanguage("ar-SA")

        ElseIf currentLanguage = "en-Us" Then

            SetKeyboardLanguage("en")


        End If

    End Sub

    Private Sub TxtCustomerNameArb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCustomerNameArb.TextChanged

    End Sub


    Private Sub CmbCountry_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCountry.SelectedIndexChanged

    End Sub
End Class
