''' <summary>
''' Windows form that maintains the ProviderCustomers rows carrying FrmValueCust = 1 for the current
''' BranchID, with a search list, account balances, printing and links to accounting and purchase
''' forms. The form switches between a browse mode (BTNENABLEDTRUE: fields locked, list live,
''' buttons limited by permissions and the FYear lock) and an edit mode (BtnEnableFalse: fields
''' open, Save and Undo usable). The field X carries the pending action from New (False) or Edit
''' (True) to Save. On Save, Validations checks the input and writes the linked TreeAccount entry
''' through Clsmain, then SAVERECORD or UPDATERECORD calls Insert_Customers or Update_Customers.
''' Picking an entry in LisBSearch loads it through ShowBranches, which also fills the balances via
''' ShowDataBalance, while globals such as BranchID, currentLanguage, PermissionString, AccNoR and
''' CustomerID tie the form to the rest of the program.
''' </summary>
Public Class FrmProviders
    ''' <summary>
    ''' Clsmain is the shared helper through which the form fills its lists, reads single values,
    ''' counts and next numbers, gets message texts, and writes the account and log entries.
    ''' </summary>
    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' X holds the pending save action: BTNADDRECORD sets it False so BTNSAVEANDUPDATERECORD
    ''' inserts, and BTNUPDATERECORD sets it True so it updates. Validations also reads it to choose
    ''' the duplicate-code check and SaveAcc versus UpdateAcc. It starts as True.
    ''' </summary>
    Dim X As Boolean = True
    ''' <summary>
    ''' ClsPer answers the permission checks against PermissionString in SetThisFormPermissions,
    ''' BTNUPDATERECORD and DELETEDRECORD.
    ''' </summary>
    Dim ClsPer As New Classes.ClsPermissions
    Private Sub FrmProviders_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only en-Us mirrors the layout; ar-Sa and any other language value keep the designer
        ' layout as it is.
        If currentLanguage = "ar-Sa" Then
        ElseIf currentLanguage = "en-Us" Then
            flipflop()
        End If
        
        ' Countries are loaded before cities because FillCity filters on CmbCountry.SelectedValue.
        ' The provider list is filled before the search mode is set and before the first record is
        ' shown.
        FillCountry()
        FillCity()
        FillCom()
        FillCombox()
        ' Index 1 makes name search the default mode, both for TxtSearch and for the filter used
        ' when printing.
        CmbSearch.SelectedIndex = 1
        ' Both permission strings must be read before BTNENABLEDTRUE, because its call to
        ' SetThisFormPermissions tests PermissionString.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        PermissionStringAcc = Clsmain.GetEnter6("UserDataPermission", "PermssisonStringAcc", "UserID", UserLoginID, "BranchID", BranchID)
        BTNENABLEDTRUE()
        ' Calling the list handler directly loads whichever entry LisBSearch selected after
        ' FillCom, so the form opens showing a record and its balances.
        LisBSearch_SelectedIndexChanged(sender, e)
    End Sub
    ''' <summary>
    ''' Loads CmbProviderGroup from the MainData rows with MFrmValue=20 through Clsmain.filldataset,
    ''' then sets SelectedValue to 0 as the starting group. BTNADDRECORD repeats that reset for
    ''' every new record.
    ''' </summary>
    Sub FillCombox()
        Dim DT As New DataSet
        Dim SQL As String = ""
        SQL = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=20"
        Clsmain.filldataset(CmbProviderGroup, DT, SQL, "2")
        CmbProviderGroup.SelectedValue = 0
    End Sub
    ''' <summary>
    ''' Fills CmbCountry from Country with CountryID as the value, taking CConNameArb or CConNameEng
    ''' by currentLanguage. A language other than these two leaves the list as it was.
    ''' </summary>
    Sub FillCountry()
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX4("Country", "CConNameArb", "CountryID", CmbCountry)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX4("Country", "CConNameEng", "CountryID", CmbCountry)
        End If
     End Sub
    ''' <summary>
    ''' Reloads CmbCity from Cities for the country now selected in CmbCountry. It must therefore
    ''' run after CmbCountry changes and before CmbCity.SelectedValue is set, as ShowBranches,
    ''' ShowDataReady and the country handlers do.
    ''' </summary>
    Sub FillCity()
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX6("Cities", "CityNameArb", "CityID", "CountryID", CmbCountry.SelectedValue, CmbCity)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("Cities", "CityNameEng", "CityID", "CountryID", CmbCountry.SelectedValue, CmbCity)
        End If
    End Sub
    ''' <summary>
    ''' Mirrors the controls of each TabPage horizontally by moving each control's left edge to the
    ''' same distance from the page's right edge. Example: a page 600 wide with a control at Left 50
    ''' and Width 100 gives a new Left of 600 - (50 + 100) = 450. Only controls sitting directly on
    ''' a TabPage of a direct child of the form move, and Top is unchanged.
    ''' </summary>
    Sub flipflop()
        ' Flip all 
        Dim cntrl As Control
        Dim subcntrl As Control

        For Each cntrl In Me.Controls
            Dim lbl = cntrl
            lbl = Nothing

            For Each subcntrl In cntrl.Controls
                If TypeOf subcntrl Is TabPage Then
                    For Each item As Control In subcntrl.Controls
                        Dim cbo = item
                        cbo.Location = New Point(Val(subcntrl.Width - (item.Left + item.Width)), item.Top)
                        cbo = Nothing
                    Next
                End If
            Next
        Next
       
    End Sub
    ''' <summary>
    ''' When the global FYear is True, every editing button is turned off. This runs last in
    ''' BTNENABLEDTRUE, so it overrides whatever SetThisFormPermissions granted.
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
    ''' Each button's Enabled is set straight from its permission number tested in PermissionString.
    ''' This can turn off buttons that BTNENABLEDTRUE turned on, and it alone decides the report,
    ''' price and debit-limit buttons that BTNENABLEDTRUE does not touch.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        BtnNew.Enabled = ClsPer.HasPermission(PermissionString, 113)
        BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 114)
        BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, 115)
        BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, 116)
        BtnReportStatment.Enabled = ClsPer.HasPermission(PermissionString, 73)
        BtnPurchasesPriceItems.Enabled = ClsPer.HasPermission(PermissionString, 41)
        BtnReportOpeningBalance.Enabled = ClsPer.HasPermission(PermissionString, 74)
        BtnReportPurchasesMovement.Enabled = ClsPer.HasPermission(PermissionString, 72)
        BtnDebitLimieCustomer.Enabled = ClsPer.HasPermission(PermissionString, 42)
    End Sub
    ''' <summary>
    ''' Fills LisBSearch with this branch's ProviderCustomers rows having FrmValueCust 1, showing
    ''' PCName or PCNameEng by language with ProviderCustomerID as the value. It runs again after
    ''' each insert, update and delete so the list follows the table.
    ''' </summary>
    Sub FillCom()
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX8("ProviderCustomers", "PCName", "ProviderCustomerID", "FrmValueCust", "1", "BranchID", BranchID, LisBSearch)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX8("ProviderCustomers", "PCNameEng", "ProviderCustomerID", "FrmValueCust", "1", "BranchID", BranchID, LisBSearch)
        End If
    End Sub
    ''' <summary>
    ''' Clears the TextBoxes and ComboBoxes placed on the form itself, and the TextBoxes on TabPages
    ''' of its direct children. ComboBoxes on those pages and controls nested deeper keep their
    ''' values. The four balance fields are then set to 0 rather than left empty.
    ''' </summary>
    Private Sub CLEARDATA()
        For Each ctl As Object In Me.Controls
            If TypeOf ctl Is TextBox Or TypeOf ctl Is ComboBox Then ctl.Text = ""
            For Each item As Control In ctl.Controls
                If TypeOf item Is TabPage Then
                    For Each subCtl As Control In item.Controls
                        If TypeOf subCtl Is TextBox Then subCtl.Text = ""
                    Next
                End If
            Next
        Next
        TxtOpenBal.Text = 0
        TxtDebitBal.Text = 0
        TxtCreditBal.Text = 0
        TxtCurBal.Text = 0
    End Sub
    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        BTNADDRECORD()
    End Sub

    ''' <summary>
    ''' Starts a new record. X is set False first so the later save inserts; the fields are then
    ''' cleared and opened, and the IDs are prefilled from the table.
    ''' </summary>
    Sub BTNADDRECORD()
        X = False
        CLEARDATA()
        BtnEnableFalse()
        ' The provider number can be typed only while adding; save and undo set ReadOnly back to
        ' True.
        TxtCustomerNo.ReadOnly = False
        ' TxtCustomerID takes the next ProviderCustomerID across all rows, while TxtCustomerNo
        ' takes the next code only among this branch's FrmValueCust 1 rows.
        TxtCustomerID.Text = Clsmain.MaxRecord2("ProviderCustomers", "ProviderCustomerID")
        TxtCustomerNo.Text = Clsmain.MaxRecord6("ProviderCustomers", "ProviderCustomerCode", "FrmValueCust", 1, "BranchID", BranchID)
        ' The new account number is based on the main account of the branch's first provider
        ' account. When that lookup gives 0, the field stays as CLEARDATA left it. Otherwise it is
        ' the highest AccID under that main account plus 1; for example, a highest AccID of 2105
        ' gives 2106.
        If Clsmain.MaxAccount("Select MainAccountNo from TreeAccount where AccID=(select TOP 1 AccID  as Max from ProviderCustomers where FrmValueCust =1 and BranchID=" & BranchID & ")") = 0 Then
        Else
            TxtAccountNo.Text = Clsmain.MaxAccount(" Select Max(AccID) As Max  from TreeAccount where MainAccountNo=(Select MainAccountNo from TreeAccount where AccID=(select TOP 1 AccID  as Max from ProviderCustomers where FrmValueCust =1 and BranchID=" & BranchID & "))") + 1
        End If
        ' The next barcode is the branch's highest BarcodeNo plus 1; for example, 37 gives 38.
        TxtBarcodeNo.Text = Clsmain.MaxAccount("Select Max(BarcodeNo) from ProviderCustomers where FrmValueCust =1 and BranchID=" & BranchID & "") + 1
        ' Each new record starts at the first type, group value 0 and taxable, on the first tab,
        ' with focus on the Arabic name.
        CmbType.SelectedIndex = 0
        CmbProviderGroup.SelectedValue = 0
        ChAddTax.Checked = True
        TabControl1.SelectedIndex = 0
        TxtCustomerNameArb.Focus()
    End Sub
  
    ''' <summary>
    ''' Disables every TextBox and ComboBox under root at any depth, recursing into children before
    ''' testing each control. The last three lines run at every level of the recursion and leave the
    ''' search box and search mode usable and Panel2 locked, so searching still works in browse
    ''' mode.
    ''' </summary>
    Sub EnableFalseTextBox(ByVal root As Control)
        For Each ctl As Control In root.Controls
            EnableFalseTextBox(ctl)
            If TypeOf ctl Is TextBox Then

                DirectCast(ctl, TextBox).Enabled = False
            End If
            If TypeOf ctl Is ComboBox Then
                DirectCast(ctl, ComboBox).Enabled = False
            End If
        Next
        TxtSearch.Enabled = True
        CmbSearch.Enabled = True
        Panel2.Enabled = False
    End Sub

    ''' <summary>
    ''' Mirror of EnableFalseTextBox for edit mode: every TextBox and ComboBox under root is enabled
    ''' and Panel2 is opened. ReadOnly is separate from Enabled, so TxtCustomerNo stays read-only in
    ''' edit mode once save or undo has set it.
    ''' </summary>
    Sub EnableTrueTextBox(ByVal root As Control)
        For Each ctl As Control In root.Controls
            EnableTrueTextBox(ctl)
            If TypeOf ctl Is TextBox Then

                DirectCast(ctl, TextBox).Enabled = True
            End If
            If TypeOf ctl Is ComboBox Then
                DirectCast(ctl, ComboBox).Enabled = True
            End If
        Next
        TxtSearch.Enabled = True
        CmbSearch.Enabled = True
        Panel2.Enabled = True

    End Sub

    ''' <summary>
    ''' Browse mode: Save and Undo are off, and input fields are locked. The buttons are set on and
    ''' then limited by the permissions and the archive lock.
    ''' </summary>
    Private Sub BTNENABLEDTRUE()
        BtnUndo.Enabled = False
        BtnSave.Enabled = False
        BtnNew.Enabled = True
        BtnEdit.Enabled = True
        BtnExit.Enabled = True
        BtnDelete.Enabled = True
        BtnPrint.Enabled = True
        BtnArchive.Enabled = True
        LisBSearch.Enabled = True
        EnableFalseTextBox(Me)
        ' Browsing for an account is only offered while editing; BtnEnableFalse turns it back on.
        BtnBrowse.Enabled = False
        ' Permissions and the archive lock are applied after the blanket enabling above, so their
        ' results win.
        SetThisFormPermissions()
        ArchiveFiles()
    End Sub

    ''' <summary>
    ''' Edit mode, used for both add and edit: among the main buttons only Save, Undo and BtnBrowse
    ''' stay usable. LisBSearch is locked because a selection change would reload a record through
    ''' ShowBranches over the unsaved input.
    ''' </summary>
    Private Sub BtnEnableFalse()
        BtnSave.Enabled = True
        BtnUndo.Enabled = True
        BtnNew.Enabled = False
        BtnEdit.Enabled = False
        BtnExit.Enabled = False
        BtnDelete.Enabled = False
        BtnPrint.Enabled = False
        BtnArchive.Enabled = False
        LisBSearch.Enabled = False
        EnableTrueTextBox(Me)
        BtnBrowse.Enabled = True
    End Sub

    Private Sub BTNSAVEANDUPDATERECORD()
        ' Nothing is saved unless Validations returns True; X then chooses insert (False) or
        ' update (True).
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
    ''' Copies the filled name into the empty name of the other language, so each saved record
    ''' carries both names. The copy only goes from the current language's field to the other one.
    ''' </summary>
    Sub TestLanguege()
        If currentLanguage = "ar-Sa" And TxtCustomerNameEng.Text.Trim = "" Then
            TxtCustomerNameEng.Text = TxtCustomerNameArb.Text
        ElseIf currentLanguage = "en-Us" And TxtCustomerNameArb.Text.Trim = "" Then
            TxtCustomerNameArb.Text = TxtCustomerNameEng.Text
        End If
    End Sub
    ''' <summary>
    ''' The checks run in a fixed order and stop at the first failure, which shows a message,
    ''' focuses the field and leaves through Exit Function with the function's default value False.
    ''' When every check passes, the function writes the linked account through Clsmain before
    ''' returning True, so the account row is written before SAVERECORD or UPDATERECORD runs.
    ''' </summary>
    Function Validations() As Boolean
        Dim i As Boolean = True
        ' Runs before the name checks, so a name typed only in the other language also satisfies
        ' the check for the current language.
        TestLanguege()
     
        If TxtCustomerNo.Text = "" Then

            MessageBox.Show(Clsmain.GetMsg("SelectNoN"), Clsmain.GetMsg("HeaderRepN"))
            TxtCustomerNo.Focus()
            i = False
            Exit Function
        ElseIf currentLanguage = "ar-Sa" AndAlso TxtCustomerNameArb.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))
            TxtCustomerNameArb.Focus()
            i = False
            Exit Function
        ElseIf currentLanguage = "en-Us" AndAlso TxtCustomerNameEng.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))
            TxtCustomerNameEng.Focus()
            i = False
            Exit Function
        ElseIf TxtAccountNo.Text = "" Or TxtAccountNo.Text = "0" Then
            MessageBox.Show(Clsmain.GetMsg("TxtAccountNoN"), Clsmain.GetMsg("HeaderRepN"))
            TxtAccountNo.Focus()
            i = False
        Else
            ' The code-uniqueness test runs only when adding, because an edited record keeps its
            ' own code.
            If X = False Then
                If Clsmain.GetCount7("ProviderCustomers", "ProviderCustomerCode", TxtCustomerNo.Text, "FrmValueCust", "1", "BranchID", BranchID) = "0" Then

                Else
                    MessageBox.Show(Clsmain.GetMsg("NoFoundN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtCustomerNo.Focus()
                    i = False
                    Exit Function
                End If
            End If

            ' Name uniqueness is checked only on the current language's column. The record's own
            ' ProviderCustomerCode is passed to GetCountNot9 alongside the branch and FrmValueCust
            ' filters.
            If currentLanguage = "ar-Sa" Then
                If Clsmain.GetCountNot9("ProviderCustomers", "PCName", TxtCustomerNameArb.Text, "BranchID", BranchID, "FrmValueCust", "1", "ProviderCustomerCode", TxtCustomerNo.Text) = "0" Then
                   
                Else
                    MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtCustomerNameArb.Focus()
                    i = False
                    Exit Function
                End If
            ElseIf currentLanguage = "en-Us" Then
                If Clsmain.GetCountNot9("ProviderCustomers", "PCNameEng", TxtCustomerNameEng.Text, "BranchID", BranchID, "FrmValueCust", "1", "ProviderCustomerCode", TxtCustomerNo.Text) = "0" Then
                Else
                    MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtCustomerNameEng.Focus()
                    i = False
                    Exit Function
                End If
            End If
            'Accronting
            If TxtAccountNo.Text <> "" Then
                If TxtAccountNo.Text <> "0" Then
                    If Clsmain.GetCountNot9("ProviderCustomers", "AccID", TxtAccountNo.Text, "BranchID", BranchID, "FrmValueCust", "1", "ProviderCustomerCode", TxtCustomerNo.Text) = "0" Then
                    Else
                        MessageBox.Show(Clsmain.GetMsg("ReAccNoN"), Clsmain.GetMsg("HeaderRepN"))
                        TxtCustomerNameArb.Focus()
                        i = False
                        Exit Function
                    End If
                End If
            End If
            If TxtAccountNo.Text <> "0" Then
                If TxtAccountNo.Text.ToString <> "" Then
                    ' On a "0" count the account is written. Adding calls SaveAcc with the main
                    ' account found by the same query BTNADDRECORD uses. Editing calls UpdateAcc
                    ' to rewrite the names and tax number on the existing account.
                    If Clsmain.GetCountNot9("ProviderCustomers", "AccID", TxtAccountNo.Text, "FrmValueCust", "1", "BranchID", BranchID, "ProviderCustomerCode", TxtCustomerNo.Text) = "0" Then
                        If X = False Then
                            Clsmain.SaveAcc(TxtAccountNo.Text, TxtCustomerNameArb.Text, Clsmain.MaxAccount("Select MainAccountNo from TreeAccount where AccID=(select TOP 1 AccID  as Max from ProviderCustomers where FrmValueCust =1 and BranchID=" & BranchID & ")"), "False", TxtTaxNo.Text, TxtCustomerNameEng.Text, 0, 0)
                        Else
                            Clsmain.UpdateAcc(TxtAccountNo.Text, TxtCustomerNameArb.Text, TxtTaxNo.Text, TxtCustomerNameEng.Text)
                        End If
                    Else
                        MessageBox.Show(Clsmain.GetMsg("ReAccNoN"), Clsmain.GetMsg("HeaderRepN"))
                        TxtCustomerNameArb.Focus()
                        i = False
                        Exit Function
                    End If
                Else
                End If
            Else
            End If
        End If
        Return i

    End Function
    ''' <summary>
    ''' Inserts the form's values through the Insert_Customers stored procedure. Parameters are
    ''' added and then filled by position, so each index below must match the order of the Add
    ''' calls; adding or moving a parameter means renumbering the assignments after it.
    ''' </summary>
    Sub SAVERECORD()

        Dim sqlconn As New SqlClient.SqlConnection
        sqlconn.ConnectionString = SqlConstring
        sqlconn.Open()
        Dim sqlcom As New SqlClient.SqlCommand
        sqlcom.Connection = sqlconn
        sqlcom.CommandType = CommandType.StoredProcedure
        ' The connection is opened before Try, so a failure to open propagates to the caller.
        ' Errors inside Try are reported, and the form then stays in edit mode.
        Try
            sqlcom.CommandText = "Insert_Customers"

            sqlcom.Parameters.Add("@ProviderCustomerID", SqlDbType.Int).Direction = ParameterDirection.Input
            sqlcom.Parameters.Add("@ProviderCustomerCode", SqlDbType.Int).Direction = ParameterDirection.Input
            sqlcom.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            sqlcom.Parameters.Add("@PCName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            sqlcom.Parameters.Add("@PCPerson", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            sqlcom.Parameters.Add("@Phone", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            sqlcom.Parameters.Add("@Fax", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            sqlcom.Parameters.Add("@Mobile", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            sqlcom.Parameters.Add("@PCAddress", SqlDbType.NVarChar, 200).Direction = ParameterDirection.Input
            sqlcom.Parameters.Add("@CityID", SqlDbType.Int).Direction = ParameterDirection.Input
            sqlcom.Parameters.Add("@PBox", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            sqlcom.Parameters.Add("@Zip", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            sqlcom.Parameters.Add("@EMail", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            sqlcom.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            sqlcom.Parameters.Add("@DiscountPriceType", SqlDbType.Int).Direction = ParameterDirection.Input
            sqlcom.Parameters.Add("@DiscountPriceValue", SqlDbType.Float).Direction = ParameterDirection.Input
            sqlcom.Parameters.Add("@FrmValueCust", SqlDbType.Int).Direction = ParameterDirection.Input
            sqlcom.Parameters.Add("@CountryID", SqlDbType.Int).Direction = ParameterDirection.Input
            sqlcom.Parameters.Add("@SalemanID", SqlDbType.Int).Direction = ParameterDirection.Input
            sqlcom.Parameters.Add("@GroupNo", SqlDbType.Int).Direction = ParameterDirection.Input
            sqlcom.Parameters.Add("@Notes1", SqlDbType.NText).Direction = ParameterDirection.Input
            sqlcom.Parameters.Add("@Notes2", SqlDbType.NText).Direction = ParameterDirection.Input
            sqlcom.Parameters.Add("@BarcodeNo", SqlDbType.Int).Direction = ParameterDirection.Input
            sqlcom.Parameters.Add("@TaxNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            sqlcom.Parameters.Add("@PCType", SqlDbType.Int).Direction = ParameterDirection.Input
            sqlcom.Parameters.Add("@Taxable", SqlDbType.Bit).Direction = ParameterDirection.Input
            sqlcom.Parameters.Add("@PCNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            sqlcom.Parameters.Add("@IdnitityNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input


            ' Text values are given to Int parameters and converted when the command runs; for
            ' example, TxtCustomerNo "15" goes in as 15. A non-numeric text makes ExecuteNonQuery
            ' throw, and the Catch shows the message.
            sqlcom.Parameters(0).Value = TxtCustomerID.Text
            sqlcom.Parameters(1).Value = TxtCustomerNo.Text
            sqlcom.Parameters(2).Value = BranchID
            sqlcom.Parameters(3).Value = TxtCustomerNameArb.Text
            sqlcom.Parameters(4).Value = TxtCustomerContactArb.Text
            sqlcom.Parameters(5).Value = TxtPhone.Text
            sqlcom.Parameters(6).Value = TxtFax.Text
            sqlcom.Parameters(7).Value = TxtMobile.Text
            sqlcom.Parameters(8).Value = TxtCustomerAddressArb.Text
            ' An empty city text sends NULL, so a record can be saved without a city.
            If CmbCity.Text = "" Then
                sqlcom.Parameters(9).Value = DBNull.Value
            Else
                sqlcom.Parameters(9).Value = CmbCity.SelectedValue
            End If
            sqlcom.Parameters(10).Value = TxtPOBox.Text
            sqlcom.Parameters(11).Value = TxtZip.Text
            sqlcom.Parameters(12).Value = TxtEmail.Text
            sqlcom.Parameters(13).Value = TxtAccountNo.Text
            ' From this form DiscountPriceType and SalemanID are always 0 and FrmValueCust is
            ' always 1, which is the value every query here filters on.
            sqlcom.Parameters(14).Value = 0
            ' Val reads the leading number, so "12.5" sends 12.5 and an empty box sends 0.
            sqlcom.Parameters(15).Value = Val(TxtDiscountCash.Text)
            sqlcom.Parameters(16).Value = 1
            sqlcom.Parameters(17).Value = CmbCountry.SelectedValue
            sqlcom.Parameters(18).Value = 0
            sqlcom.Parameters(19).Value = CmbProviderGroup.SelectedValue
            sqlcom.Parameters(20).Value = TxtNotes.Text
            sqlcom.Parameters(21).Value = ""
            sqlcom.Parameters(22).Value = Val(TxtBarcodeNo.Text)
            sqlcom.Parameters(23).Value = TxtTaxNo.Text
            ' PCType stores the position in CmbType, which ShowBranches restores through
            ' SelectedIndex.
            sqlcom.Parameters(24).Value = CmbType.SelectedIndex
            sqlcom.Parameters(25).Value = ChAddTax.Checked
            sqlcom.Parameters(26).Value = TxtCustomerNameEng.Text
            sqlcom.Parameters(27).Value = TxtIdnitityNo.Text
            Dim RowCount As Integer = sqlcom.ExecuteNonQuery
            ' The log entry is written after the procedure runs, whatever RowCount is. Here 0
            ' marks an add; updates pass 1 and deletes pass 2.
            Clsmain.SaveAllTransfer("إضافة مورد", 10, 0, TxtCustomerNo.Text, BranchID)
            ' Only a reported row returns the form to browse mode; with RowCount 0 it stays in
            ' edit mode.
            If RowCount > 0 Then
                TxtCustomerNo.ReadOnly = True
                BTNENABLEDTRUE()
                FillCom()

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
        sqlcom.Dispose()
        sqlconn.Close()

    End Sub
    ''' <summary>
    ''' Uses the same parameter list and positional filling as SAVERECORD, sent to Update_Customers,
    ''' so both lists must be changed together.
    ''' </summary>
    Sub UPDATERECORD()

        Dim sqlconn As New SqlClient.SqlConnection
        sqlconn.ConnectionString = SqlConstring
        sqlconn.Open()
        Dim sqlcom As New SqlClient.SqlCommand
        sqlcom.Connection = sqlconn
        sqlcom.CommandType = CommandType.StoredProcedure
        Try
            sqlcom.CommandText = "Update_Customers"

            sqlcom.Parameters.Add("@ProviderCustomerID", SqlDbType.Int).Direction = ParameterDirection.Input
            sqlcom.Parameters.Add("@ProviderCustomerCode", SqlDbType.Int).Direction = ParameterDirection.Input
            sqlcom.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            sqlcom.Parameters.Add("@PCName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            sqlcom.Parameters.Add("@PCPerson", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            sqlcom.Parameters.Add("@Phone", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            sqlcom.Parameters.Add("@Fax", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            sqlcom.Parameters.Add("@Mobile", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            sqlcom.Parameters.Add("@PCAddress", SqlDbType.NVarChar, 200).Direction = ParameterDirection.Input
            sqlcom.Parameters.Add("@CityID", SqlDbType.Int).Direction = ParameterDirection.Input
            sqlcom.Parameters.Add("@PBox", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            sqlcom.Parameters.Add("@Zip", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            sqlcom.Parameters.Add("@EMail", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            sqlcom.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            sqlcom.Parameters.Add("@DiscountPriceType", SqlDbType.Int).Direction = ParameterDirection.Input
            sqlcom.Parameters.Add("@DiscountPriceValue", SqlDbType.Float).Direction = ParameterDirection.Input
            sqlcom.Parameters.Add("@FrmValueCust", SqlDbType.Int).Direction = ParameterDirection.Input
            sqlcom.Parameters.Add("@CountryID", SqlDbType.Int).Direction = ParameterDirection.Input
            sqlcom.Parameters.Add("@SalemanID", SqlDbType.Int).Direction = ParameterDirection.Input
            sqlcom.Parameters.Add("@GroupNo", SqlDbType.Int).Direction = ParameterDirection.Input
            sqlcom.Parameters.Add("@Notes1", SqlDbType.NText).Direction = ParameterDirection.Input
            sqlcom.Parameters.Add("@Notes2", SqlDbType.NText).Direction = ParameterDirection.Input
            sqlcom.Parameters.Add("@BarcodeNo", SqlDbType.Int).Direction = ParameterDirection.Input
            sqlcom.Parameters.Add("@TaxNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            sqlcom.Parameters.Add("@PCType", SqlDbType.Int).Direction = ParameterDirection.Input
            sqlcom.Parameters.Add("@Taxable", SqlDbType.Bit).Direction = ParameterDirection.Input
            sqlcom.Parameters.Add("@PCNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            sqlcom.Parameters.Add("@IdnitityNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input

            sqlcom.Parameters(0).Value = TxtCustomerID.Text
            sqlcom.Parameters(1).Value = TxtCustomerNo.Text
            sqlcom.Parameters(2).Value = BranchID
            sqlcom.Parameters(3).Value = TxtCustomerNameArb.Text
            sqlcom.Parameters(4).Value = TxtCustomerContactArb.Text
            sqlcom.Parameters(5).Value = TxtPhone.Text
            sqlcom.Parameters(6).Value = TxtFax.Text
            sqlcom.Parameters(7).Value = TxtMobile.Text
            sqlcom.Parameters(8).Value = TxtCustomerAddressArb.Text
            If CmbCity.Text = "" Then
                sqlcom.Parameters(9).Value = DBNull.Value
            Else
                sqlcom.Parameters(9).Value = CmbCity.SelectedValue

            End If
            sqlcom.Parameters(10).Value = TxtPOBox.Text
            sqlcom.Parameters(11).Value = TxtZip.Text
            sqlcom.Parameters(12).Value = TxtEmail.Text
            sqlcom.Parameters(13).Value = TxtAccountNo.Text
            sqlcom.Parameters(14).Value = 0
            sqlcom.Parameters(15).Value = Val(TxtDiscountCash.Text)
            sqlcom.Parameters(16).Value = 1
            ' Here the country is also sent as NULL when its text is empty, like the city.
            If CmbCountry.Text = "" Then
                sqlcom.Parameters(17).Value = DBNull.Value
            Else
                sqlcom.Parameters(17).Value = CmbCountry.SelectedValue

            End If

            sqlcom.Parameters(18).Value = 0
            sqlcom.Parameters(19).Value = CmbProviderGroup.SelectedValue
            sqlcom.Parameters(20).Value = TxtNotes.Text
            sqlcom.Parameters(21).Value = ""
            sqlcom.Parameters(22).Value = Val(TxtBarcodeNo.Text)
            sqlcom.Parameters(23).Value = TxtTaxNo.Text
            sqlcom.Parameters(24).Value = CmbType.SelectedIndex
            sqlcom.Parameters(25).Value = ChAddTax.Checked
            sqlcom.Parameters(26).Value = TxtCustomerNameEng.Text
            sqlcom.Parameters(27).Value = TxtIdnitityNo.Text
            Dim RowCount As Integer = sqlcom.ExecuteNonQuery
            Clsmain.SaveAllTransfer("تعديل مورد", 10, 1, TxtCustomerNo.Text, BranchID)
            If RowCount > 0 Then
                TxtCustomerNo.ReadOnly = True
                BTNENABLEDTRUE()
                ' The list position is kept across FillCom, which reloads LisBSearch, so the
                ' edited record stays selected and is shown again.
                Dim g As Integer = LisBSearch.SelectedIndex
                FillCom()
                LisBSearch.SelectedIndex = g

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
        sqlcom.Dispose()
        sqlconn.Close()

    End Sub

    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        BTNUPDATERECORD()
    End Sub

    ''' <summary>
    ''' Editing needs a loaded record. A user without the LISTEditMainDatas permission must pass
    ''' FrmConfimPasswordPIN, and the edit stops when that form's P is 0.
    ''' </summary>
    Sub BTNUPDATERECORD()


        If TxtCustomerNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If

        If Not ClsPer.HasPermission(PermissionString, ePermissions.LISTEditMainDatas) Then
            Dim myFrmConfirm1 As New Classes.FrmConfimPasswordPIN
            myFrmConfirm1.ShowDialog()
            If myFrmConfirm1.P = 0 Then Exit Sub
        End If
        ' X is set True only after both checks pass, so a refused edit leaves the pending action
        ' unchanged.
        X = True
        BtnEnableFalse()
     
    End Sub
    Private Sub BtnUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUndo.Click
        BTNUNDORECORD()
    End Sub

    ''' <summary>
    ''' Drops unsaved input by returning to browse mode and reloading the selected list entry from
    ''' the database.
    ''' </summary>
    Sub BTNUNDORECORD()
        BTNENABLEDTRUE()
        TxtCustomerNo.ReadOnly = True
        ShowBranches(LisBSearch.SelectedValue)
    End Sub
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        DELETEDRECORD()
    End Sub
    ''' <summary>
    ''' The shortcut keys reach the same methods as the buttons, but only while the matching button
    ''' is enabled, so modes and permissions apply to keys as well. F2 is new, F3 edit, F5 save, F6
    ''' undo, F4 print, F8 delete, F11 archive and Escape close.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Enter Then
            ' Enter is turned into Tab so that it moves focus to the next field.
            SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.F8 Then
            If BtnDelete.Enabled = True Then
                DELETEDRECORD()
            Else

            End If
        ElseIf keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then
                BTNPRINTED()
            Else

            End If
        ElseIf keyData = Keys.F2 Then
            If BtnNew.Enabled = True Then
                BTNADDRECORD()
            Else

            End If
        ElseIf keyData = Keys.F6 Then
            If BtnUndo.Enabled = True Then
                BTNUNDORECORD()
            Else

            End If
        ElseIf keyData = Keys.F3 Then
            If BtnEdit.Enabled = True Then
                BTNUPDATERECORD()
            Else

            End If
        ElseIf keyData = Keys.F5 Then
            If BtnSave.Enabled = True Then
                BTNSAVEANDUPDATERECORD()
            Else

            End If
        ElseIf keyData = Keys.F11 Then
            If BtnArchive.Enabled = True Then
                BTNARCHIVERECORED()
            Else

            End If
        ElseIf keyData = Keys.Escape Then
            If BtnExit.Enabled = True Then
                Me.Close()
            Else

            End If
        End If
    End Function
    ''' <summary>
    ''' Deletes the loaded record after a Yes/No question whose default button is No, with the same
    ''' PIN fallback as editing. The row is removed by ProviderCustomerID with FrmValueCust 1 and
    ''' the action is logged with 2. On success the form is cleared and the list reloaded; any
    ''' database error shows NotDeleteN instead of the exception text.
    ''' </summary>
    Sub DELETEDRECORD()
        Dim z As String
        If TxtCustomerNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If
        z = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
        If z = vbYes Then
            ' The PIN is asked for only after the user confirms, so answering No never opens the
            ' PIN dialog.
            If Not ClsPer.HasPermission(PermissionString, ePermissions.LISTEditMainDatas) Then
                Dim myFrmConfirm1 As New Classes.FrmConfimPasswordPIN
                myFrmConfirm1.ShowDialog()
                If myFrmConfirm1.P = 0 Then Exit Sub
            End If
            Dim sqlconn As New SqlClient.SqlConnection
            sqlconn.ConnectionString = SqlConstring
            sqlconn.Open()
            Dim sqlcom As New SqlClient.SqlCommand
            sqlcom.Connection = sqlconn
            sqlcom.CommandType = CommandType.Text
            Try
                sqlcom.CommandText = "Delete from dbo.ProviderCustomers   where  ProviderCustomerID =@ProviderCustomerID And FrmValueCust=1"
                sqlcom.Parameters.AddWithValue("@ProviderCustomerID", TxtCustomerID.Text)
                Dim RowCount As Integer = sqlcom.ExecuteNonQuery
                Clsmain.SaveAllTransfer("حذف مورد", 10, 2, TxtCustomerNo.Text, BranchID)
                If RowCount > 0 Then
                    CLEARDATA()
                    FillCom()
                End If
            Catch ex As Exception
                MessageBox.Show(Clsmain.GetMsg("NotDeleteN"), Clsmain.GetMsg("HeaderRepN"))
            End Try
            sqlcom.Dispose()
            sqlconn.Close()
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Every selection change reloads the form from the chosen row. A selection with no matching
    ''' row, or a failing query, leaves the fields as they were.
    ''' </summary>
    Private Sub LisBSearch_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LisBSearch.SelectedIndexChanged
        Try
            ShowBranches(LisBSearch.SelectedValue)

        Catch ex As Exception

        End Try

    End Sub

    Private Sub TxtPayment_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        'Textbox to allow only Numbers

        If Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then
            Exit Sub
        End If
        If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
            Exit Sub
        End If
        e.Handled = True
    End Sub
    ''' <summary>
    ''' Loads the row whose ProviderCustomerID equals ValueID and whose FrmValueCust is 1 into the
    ''' fields, then refreshes the balances. If no row matches, the fields keep their old values and
    ''' the balances are read for whatever account number is shown. Errors are swallowed.
    ''' </summary>
    Public Function ShowBranches(ByVal ValueID As String)
        Try

            Using connection As New SqlClient.SqlConnection
            connection.ConnectionString = SqlConstring
            Dim command As New SqlClient.SqlCommand
            command.Connection = connection
            connection.Open()
            command.CommandText = "select * from ProviderCustomers where ProviderCustomerID =@ProviderCustomerID And FrmValueCust=1"
            command.Parameters.AddWithValue("@ProviderCustomerID", ValueID)
            Dim DR As SqlClient.SqlDataReader = command.ExecuteReader
            If DR.Read Then
                TxtCustomerID.Text = DR("ProviderCustomerID").ToString
                TxtCustomerNo.Text = DR("ProviderCustomerCode").ToString
                TxtCustomerNameArb.Text = DR("PCName").ToString
                TxtCustomerNameEng.Text = DR("PCNameEng").ToString
                TxtCustomerContactArb.Text = DR("PCPerson").ToString
                TxtCustomerAddressArb.Text = DR("PCAddress").ToString
                TxtFax.Text = DR("Fax").ToString
                TxtAccountNo.Text = DR("AccID").ToString
                TxtMobile.Text = DR("Mobile").ToString
                TxtEmail.Text = DR("EMail").ToString
                TxtZip.Text = DR("Zip").ToString
                TxtPOBox.Text = DR("PBox").ToString
                TxtPhone.Text = DR("Phone").ToString
                TxtDiscountCash.Text = Val(DR("DiscountPriceValue").ToString)
                TxtNotes.Text = DR("Notes1").ToString
                TxtBarcodeNo.Text = DR("BarcodeNo").ToString
                ' The country is set first and FillCity run, so the city list already holds the
                ' saved CityID when it is selected.
                CmbCountry.SelectedValue = DR("CountryID")
                FillCity()
                CmbCity.SelectedValue = DR("CityID")
                TxtTaxNo.Text = DR("TaxNo").ToString
                ' Taxable is read as text ("True" or "False") and converted to Boolean for the
                ' check box.
                ChAddTax.Checked = DR("Taxable").ToString
                CmbType.SelectedIndex = Val(DR("PCType").ToString)
                CmbProviderGroup.SelectedValue = DR("GroupNo")

                TxtIdnitityNo.Text = DR("IdnitityNo").ToString

            End If
            DR.Close()
            connection.Close()
            End Using
            ' Runs after the reader and connection are closed, using the TxtAccountNo value just
            ' loaded.
            ShowDataBalance()
        Catch ex As Exception

        End Try

    End Function


    ''' <summary>
    ''' The search mode picks the column matched against TxtSearch: 0 is the provider code, 1 the
    ''' name in the current language, and 2 the tax number. Results go into LisBSearch for this
    ''' branch and FrmValueCust 1.
    ''' </summary>
    Private Sub TxtSearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtSearch.TextChanged
        If CmbSearch.SelectedIndex = 0 Then
            Clsmain.SearchTabNo10("ProviderCustomers", "PCName", "ProviderCustomerID", "ProviderCustomerCode", TxtSearch.Text, "FrmValueCust", 1, LisBSearch, "BranchID", BranchID)
        ElseIf CmbSearch.SelectedIndex = 1 Then
            If currentLanguage = "ar-Sa" Then
                Clsmain.SearchTabNo10("ProviderCustomers", "PCName", "ProviderCustomerID", "PCName", TxtSearch.Text, "FrmValueCust", 1, LisBSearch, "BranchID", BranchID)
            ElseIf currentLanguage = "en-Us" Then
                Clsmain.SearchTabNo10("ProviderCustomers", "PCNameEng", "ProviderCustomerID", "PCNameEng", TxtSearch.Text, "FrmValueCust", 1, LisBSearch, "BranchID", BranchID)
            End If
        ElseIf CmbSearch.SelectedIndex = 2 Then

            Clsmain.SearchTabNo10("ProviderCustomers", "PCName", "ProviderCustomerID", "TaxNo", TxtSearch.Text, "FrmValueCust", 1, LisBSearch, "BranchID", BranchID)
        End If
      
    End Sub
    ''' <summary>
    ''' Lets the user pick an account in FrmTreeAccount; a Nothing result becomes "0", which leaves
    ''' the other fields alone. For a chosen account, ShowData copies its names, and ShowDataReady
    ''' then overwrites the fields if a provider already uses that account. The global AccNoR is
    ''' reset to 0 afterwards.
    ''' </summary>
    Private Sub BtnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrowse.Click
        Dim myfrmAcc As New Accounting.FrmTreeAccount
        myfrmAcc.ShowDialog() : AccNoR = If(myfrmAcc.AccNoR, "0")
        TxtAccountNo.Text = AccNoR
        If TxtAccountNo.Text.ToString <> "0" Then
            ShowData(TxtAccountNo.Text)
            ShowDataReady(TxtAccountNo.Text)
            TxtCustomerNameArb.Focus()
        End If
        AccNoR = 0
    End Sub

    ''' <summary>
    ''' Reads only the two account names from TreeAccount for AccIDR. A missing account or an error
    ''' leaves the name fields unchanged.
    ''' </summary>
    Public Function ShowData(ByVal AccIDR As String)
        Try

            Dim connection As New SqlClient.SqlConnection
            connection.ConnectionString = SqlConstring
            Dim command As New SqlClient.SqlCommand
            Dim DR As SqlClient.SqlDataReader

            command.Connection = connection
            connection.Open()
            command.CommandText = "Select AccName,AccNameEng from TreeAccount where AccID =@AccID"
            command.Parameters.AddWithValue("@AccID", AccIDR)
            DR = command.ExecuteReader
            If DR.Read Then
                TxtCustomerNameArb.Text = DR("AccName").ToString
                TxtCustomerNameEng.Text = DR("AccNameEng").ToString

            End If
            DR.Close()
            connection.Close()

        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Fills the form from a provider row already linked to AccIDR, in the same country-then-city
    ''' order as ShowBranches. IDs, code, barcode, discount and group are not touched, so a new
    ''' record keeps its own numbers.
    ''' </summary>
    Public Function ShowDataReady(ByVal AccIDR As String)
        Try

            Dim connection As New SqlClient.SqlConnection
            connection.ConnectionString = SqlConstring
            Dim command As New SqlClient.SqlCommand
            Dim DR As SqlClient.SqlDataReader
            command.Connection = connection
            connection.Open()
            command.CommandText = "Select * from ProviderCustomers where AccID =@AccID And FrmValueCust=1"
            command.Parameters.AddWithValue("@AccID", AccIDR)
            DR = command.ExecuteReader
            If DR.Read Then
                TxtCustomerNameArb.Text = DR("PCName").ToString
                TxtCustomerNameEng.Text = DR("PCNameEng").ToString
                TxtCustomerContactArb.Text = DR("PCPerson").ToString
                TxtCustomerAddressArb.Text = DR("PCAddress").ToString
                TxtFax.Text = DR("Fax").ToString
                TxtAccountNo.Text = DR("AccID").ToString
                TxtMobile.Text = DR("Mobile").ToString
                TxtEmail.Text = DR("EMail").ToString
                TxtZip.Text = DR("Zip").ToString
                TxtPOBox.Text = DR("PBox").ToString
                TxtPhone.Text = DR("Phone").ToString

                TxtNotes.Text = DR("Notes1").ToString
                CmbCountry.SelectedValue = DR("CountryID")
                FillCity()
                CmbCity.SelectedValue = DR("CityID")
                ChAddTax.Checked = DR("Taxable").ToString
                CmbType.SelectedIndex = Val(DR("PCType").ToString)
                TxtTaxNo.Text = DR("TaxNo").ToString
                TxtIdnitityNo.Text = DR("IdnitityNo").ToString
            End If
            DR.Close()
            connection.Close()

        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Shows the balances of the account in TxtAccountNo for the current BranchID and FinancialID,
    ''' each rounded to 2 places; with no matching row all four are 0. Example: StartDebit 500,
    ''' StartCredit 200, BalanceDebit 1000 and BalanceCredit 400 give an opening balance of 300,
    ''' debit 1000, credit 400 and a current balance of 300 + 600 = 900.
    ''' </summary>
    Public Function ShowDataBalance()
        Try

            Dim connection As New SqlClient.SqlConnection
            connection.ConnectionString = SqlConstring
            Dim command As New SqlClient.SqlCommand
            Dim DR As SqlClient.SqlDataReader

            command.Connection = connection
            connection.Open()
            command.CommandText = "Select (StartDebit-StartCredit) AS StartBalance,BalanceDebit, BalanceCredit,(StartDebit-StartCredit)+(BalanceDebit-BalanceCredit) as CurrentBalance from AccountBalance where AccID =@AccID and BranchID=@BranchID and FinancialID=@FinancialID"
            command.Parameters.AddWithValue("@AccID", TxtAccountNo.Text)
            command.Parameters.AddWithValue("@BranchID", BranchID)
            command.Parameters.AddWithValue("@FinancialID", FinancialID)
            DR = command.ExecuteReader
            If DR.Read Then
                TxtOpenBal.Text = Math.Round(Val(DR("StartBalance")), 2)
                TxtDebitBal.Text = Math.Round(Val(DR("BalanceDebit")), 2)
                TxtCreditBal.Text = Math.Round(Val(DR("BalanceCredit")), 2)
                TxtCurBal.Text = Math.Round(Val(DR("CurrentBalance")), 2)
            Else
                TxtOpenBal.Text = 0
                TxtDebitBal.Text = 0
                TxtCreditBal.Text = 0
                TxtCurBal.Text = 0
            End If
            DR.Close()
            connection.Close()

        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Accepts digits (codes 48-57), the point (46) and Backspace (8); every other key is dropped.
    ''' </summary>
    Private Sub TxtDiscountCash_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtDiscountCash.KeyPress
        'Textbox to allow only Numbers

        If Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then
            Exit Sub
        End If
        If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
            Exit Sub
        End If
        e.Handled = True
    End Sub
    ''' <summary>
    ''' Shared by the number fields: only digits, Backspace (8), Enter (13) and code 0 get through,
    ''' so these fields take no letters, signs or points.
    ''' </summary>
    Private Sub TxtCustomerNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtCustomerNo.KeyPress, TxtPhone.KeyPress, TxtFax.KeyPress, TxtBarcodeNo.KeyPress, TxtTaxNo.KeyPress, TxtIdnitityNo.KeyPress, TxtMobile.KeyPress
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    Private Sub TxtCustomerNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCustomerNo.TextChanged

    End Sub
    Private Sub CmbCountry_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCountry.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' Only a choice the user commits reloads the cities. Setting SelectedValue in code does not
    ''' raise this event, which is why those code paths call FillCity themselves.
    ''' </summary>
    Private Sub CmbCountry_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCountry.SelectionChangeCommitted
        FillCity()
    End Sub
  
    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Prints the provider list with the same filter as the current search. An empty search prints
    ''' all the branch's rows; otherwise the code, name or tax number must start with the search
    ''' text, with apostrophes doubled. The report file is Providers.rpt or ProvidersEng.rpt in the
    ''' startup folder, and any error is ignored.
    ''' </summary>
    Function BTNPRINTED()
        Dim TheSQL As String = ""
        Try
            TheSQL = ""
            Dim myDset As New Reports.DSReport

            If TxtSearch.Text = "" Then
                TheSQL = "Select * from ViewPrintCustomerProvider where BranchID=" & BranchID & " and FrmValueCust=1"
            ElseIf CmbSearch.SelectedIndex = 0 Then
                ' The trailing % makes this a prefix match; for example, "12" matches codes 12,
                ' 120 and 1234.
                TheSQL = "Select * from ViewPrintCustomerProvider where BranchID=" & BranchID & " and FrmValueCust=1 and ProviderCustomerCode " & " like N'" & TxtSearch.Text.Replace("'", "''") & "%'"
            ElseIf CmbSearch.SelectedIndex = 1 Then
                If currentLanguage = "ar-Sa" Then
                    TheSQL = "Select * from ViewPrintCustomerProvider where BranchID=" & BranchID & " and FrmValueCust=1 and PCName " & " like N'" & TxtSearch.Text.Replace("'", "''") & "%'"
                ElseIf currentLanguage = "en-Us" Then
                    TheSQL = "Select * from ViewPrintCustomerProvider where BranchID=" & BranchID & " and FrmValueCust=1 and PCNameEng  like N'" & TxtSearch.Text.Replace("'", "''") & "%'"
                End If
            ElseIf CmbSearch.SelectedIndex = 2 Then
                TheSQL = "Select * from ViewPrintCustomerProvider where BranchID=" & BranchID & " and FrmValueCust=1 and TaxNo  like N'" & TxtSearch.Text.Replace("'", "''") & "%'"
            End If


            Dim ReportPath As String = ""

            If currentLanguage = "ar-Sa" Then
                ReportPath = Application.StartupPath & "\Providers.rpt"
            ElseIf currentLanguage = "en-Us" Then
                ReportPath = Application.StartupPath & "\ProvidersEng.rpt"
            End If

            Dim myReport As New Reports.ClsReport
            ' The report is handed the query, dataset, file and table name before FrmMainReport is
            ' created and shown.
            myReport.SetvaluesForReport(TheSQL, myDset, ReportPath, "ViewPrintCustomerProvider")
            Dim FrmRpt As New Reports.FrmMainReport
            FrmRpt.Show()
        Catch ex As Exception

        End Try

    End Function
    Private Sub TxtPhone_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtPhone.TextChanged

    End Sub

    ''' <summary>
    ''' Only Backspace gets through, so the account number can be erased but is otherwise set only
    ''' by BTNADDRECORD, BtnBrowse or a loaded record.
    ''' </summary>
    Private Sub TxtAccountNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtAccountNo.KeyPress
        If Asc(e.KeyChar) = 8 Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub TxtAccountNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtAccountNo.TextChanged

    End Sub


    ''' <summary>
    ''' After the country dialog closes, the list is reloaded before selecting COID, so a newly
    ''' added country is there to select. Cities are then reloaded for it.
    ''' </summary>
    Private Sub BtnCountry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCountry.Click
       
        Dim FrmCou As New FrmCountries
        FrmCou.ShowDialog()
        FillCountry()
        If FrmCou.COID <> "" Then
            CmbCountry.SelectedValue = CInt(FrmCou.COID)

        End If
        FillCity()
    End Sub
    ''' <summary>
    ''' Same pattern for cities: reload first, then select the CIID returned by FrmCitys when it is
    ''' not empty.
    ''' </summary>
    Private Sub BtnCity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCity.Click
        
        Dim FrmCI As New FrmCitys
        FrmCI.ShowDialog()
        FillCity()
        If FrmCI.CIID <> "" Then
            CmbCity.SelectedValue = CInt(FrmCI.CIID)
        End If

    End Sub


    ''' <summary>
    ''' Stores the ID in the global CustomerID for FrmProviders_Shown, so it must be called before
    ''' the form is shown.
    ''' </summary>
    Function GetC(ByVal CustIDR As String)
        CustomerID = CustIDR
    End Function

    Private Sub FrmProviders_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Setting SelectedValue raises LisBSearch_SelectedIndexChanged, which loads that record.
        ' This runs on Shown, after Load has filled the list, and CInt needs CustomerID to be
        ' numeric.
        If CustomerID <> "" Then
            LisBSearch.SelectedValue = CInt(CustomerID)
        End If
    End Sub

    Private Sub TxtCustomerNameArb_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles TxtCustomerNameArb.GotFocus
        ' Focus on the Arabic name passes "ar-SA" to SetKeyboardLanguage; the English name passes
        ' "en".
        SetKeyboardLanguage("ar-SA")
    End Sub

    Private Sub TxtCustomerNameArb_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TxtCustomerNameArb.TextChanged

    End Sub

    'Reports
    Private Sub BtnReportStatment_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnReportStatment.Click
        ' Each linked form receives this record's account number or ID and opens as a child of
        ' this form's MDI parent, not as a dialog.
        Dim obj As New Accounting.FrmReportOfStatmentAccount
        obj.AccNID = TxtAccountNo.Text
        obj.BrID = BranchID
        obj.CoID = 0
        obj.MdiParent = Me.MdiParent
        obj.Show()
    End Sub

    Private Sub BtnReportOpeningBalance_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnReportOpeningBalance.Click
        Dim obj As New Accounting.FrmOpeningBalance()
        obj.AccRID = TxtAccountNo.Text
        obj.MdiParent = Me.MdiParent
        obj.Show()
    End Sub

    Private Sub BtnPurchasesPriceItems_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnPurchasesPriceItems.Click
        Dim obj As New Purchases.FrmPricePurchaseItems()
        ' The purchase forms receive TxtCustomerID rather than the account number.
        obj.Account(TxtCustomerID.Text)
        obj.MdiParent = Me.MdiParent
        obj.Show()
    End Sub

    Private Sub BtnReportPurchasesMovement_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnReportPurchasesMovement.Click
        Dim obj As New Purchases.FrmMovementsPurchaseInvoice()
        obj.Account(TxtCustomerID.Text)
        obj.MdiParent = Me.MdiParent
        obj.Show()
    End Sub

    Private Sub BtnArchive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnArchive.Click
        BTNARCHIVERECORED()
    End Sub
    ''' <summary>
    ''' Opens the document scanner for the loaded provider, keyed by its code; nothing happens when
    ''' no record is loaded.
    ''' </summary>
    Sub BTNARCHIVERECORED()
        If Not TxtCustomerNo.Text = "" Then
            Dim FrmScanerDoc As New FrmScanerDoc
            FrmScanerDoc.DocNoR = TxtCustomerNo.Text
            FrmScanerDoc.FrmR = 9
            'FrmProvider-9
            FrmScanerDoc.ShowDialog()
        End If
    End Sub
    Private Sub BtnPrintCard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrintCard.Click
        BTNPRINTEDCARD()
    End Sub
    Sub BTNPRINTEDCARD()
        Try
            Dim TheSQL As String = ""
            Dim myDset As New Reports.DSReport
            If Not TxtCustomerNo.Text = "" Then
                ' Builds a card only for the loaded provider, selected by its code. The CINameArb
                ' value from CompanyInformation is embedded as a literal Notes2 column, with
                ' apostrophes doubled in both texts.
                TheSQL = "Select ProviderCustomerCode,PCName,AccID,BarcodeNo,N'" & Replace(Clsmain.GetEnter2("CompanyInformation", "CINameArb") & "", "'", "''") & "' as Notes2 from ViewPrintCustomerProvider where BranchID=" & BranchID & " and FrmValueCust=1 and ProviderCustomerCode=N'" & TxtCustomerNo.Text.Replace("'", "''") & "'"
            Else
                Exit Sub
            End If
            Dim ReportPath As String = ""
            ReportPath = Application.StartupPath & "\ProviderCard.rpt"
            Dim myReport As New Reports.ClsReport
            myReport.SetvaluesForReport(TheSQL, myDset, ReportPath, "ViewPrintCustomerProvider")
            Dim FrmRpt As New Reports.FrmMainReport
            FrmRpt.Show()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub TxtBarcodeNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtBarcodeNo.TextChanged

    End Sub
    Private Sub TxtDiscountCash_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDiscountCash.Leave
        ' Caps the discount at 100 when focus leaves the field; for example, 150 becomes 100, and
        ' values up to 100 are kept.
        If Val(TxtDiscountCash.Text) > 100 Then
            TxtDiscountCash.Text = 100
        End If
    End Sub
    Private Sub TxtDiscountCash_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtDiscountCash.TextChanged

    End Sub
    Private Sub BtnDebitLimieCustomer_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnDebitLimieCustomer.Click
        ' Opens FrmDebitLimit for the account in TxtAccountNo as a child of the same MDI parent.
        Dim obj As New Accounting.FrmDebitLimit()
        obj.TypeAccNo = TxtAccountNo.Text
        obj.TypeAccID = 1
        obj.MdiParent = Me.MdiParent
        obj.Show()
    End Sub

    Private Sub TxtCustomerNameEng_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles TxtCustomerNameEng.GotFocus
        SetKeyboardLanguage("en")
    End Sub

    Private Sub TxtCustomerNameEng_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TxtCustomerNameEng.TextChanged

    End Sub

    Private Sub Label19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label19.Click

    End Sub
End Class
