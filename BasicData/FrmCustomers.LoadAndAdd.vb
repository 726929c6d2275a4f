' Runs a customer maintenance form. On load it mirrors the layout for English and fills the lookup
' combos for country, city, salesman, group and the customer list. It then reads the user's
' permission strings and uses them to enable the toolbar buttons, and it blocks editing in a
' closed financial year. Adding a record clears the inputs, works out the next ID, code, account
' number and barcode, and reloads the branch grid. Several steps rely on shared state filled by
' the steps before them, so their order matters.
Imports System.Data.SqlClient
Partial Public Class FrmCustomers
    Inherits System.Windows.Forms.Form

    Private Sub FrmCustomers_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The Arabic branch is empty because the designed layout is already right-to-left. Only
        ' "en-Us" triggers mirroring, and any other value leaves the layout and the
        ' language-specific combos untouched.
        If currentLanguage = "ar-Sa" Then

        ElseIf currentLanguage = "en-Us" Then
            flipflop()
        End If
        ' This must follow FillCountry, because the city list is filtered by
        ' CmbCountry.SelectedValue.
        FillCountry()
        FillCity()
        FillCombox()
        ' Index 1 requires CmbSearch to hold at least two items, or this throws.
        CmbSearch.SelectedIndex = 1
        FillCom()
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        PermissionStringAcc = Clsmain.GetEnter6("UserDataPermission", "PermssisonStringAcc", "UserID", UserLoginID, "BranchID", BranchID)
        BTNENABLEDTRUE()
        ' The permission check needs both permission strings read just above.
        SetThisFormPermissions()
        ' This runs after the permission step so that a closed year disables buttons even when the
        ' user is permitted to use them.
        ArchiveFiles()
        ' The handler is called directly so the current list selection gets loaded without a user
        ' click.
        LisBSearch_SelectedIndexChanged(sender, e)

    End Sub
    Private Sub FillBranchCustomer()
        Try
            Dim Qr As String = ""
            ' ROW_NUMBER numbers the rows 1..n in ID order for display. The customer ID comes from
            ' TxtCustomerID.Text as a parameter.
            Ad = New SqlClient.SqlDataAdapter("SELECT ROW_NUMBER() OVER(ORDER BY ID) as Sr,PCName,PCPerson,Mobile FROM CustomersBranch where  CustomerID=@CustomerID ", SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@CustomerID", TxtCustomerID.Text)
            cmd = New SqlClient.SqlCommandBuilder(Ad)
            ' Clearing the shared DataSet empties all of its tables, so repeated calls don't pile
            ' up old CusB rows.
            Tb.Clear()
            Ad.Fill(Tb, "CusB")
            DGVINVOICE.DataSource = Tb.Tables("CusB")

        Catch ex As Exception
            ' On failure the grid keeps its previous data source.
            MessageBox.Show(ex.Message)
        End Try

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
    Sub FillCombox()
        Dim QrNew As String = ""
        Dim Dtset As DataSet = New DataSet
        ' BranchID is concatenated into the SQL text rather than passed as a parameter.
        QrNew = "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo where BranchID=" & BranchID & ""
        Clsmain.filldataset(CmbNameSalesman, Dtset, QrNew, "2")
        CmbNameSalesman.SelectedValue = 0

        QrNew = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=7"
        Clsmain.filldataset(CmbCustomerGroup, Dtset, QrNew, "2")
        CmbCustomerGroup.SelectedValue = 0

    End Sub
    Sub flipflop()

        ' Only controls on TabPages that sit directly inside a top-level control are mirrored.
        ' Controls placed on the form itself, or nested deeper, keep their position.
        For Each ctl As Control In Me.Controls

            Dim splt As Control = ctl
            splt = Nothing
            For Each ctl1 As Control In ctl.Controls

                If TypeOf ctl1 Is TabPage Then

                    For Each ctl2 As Control In ctl1.Controls

                        Dim t As Control = ctl2
                        ' The new left equals page width minus the old right edge. For example, on
                        ' a 600-wide page a control at left 50 with width 100 moves to 450.
                        t.Location = New Point(Val(ctl1.Width - (ctl2.Left + ctl2.Width)), ctl2.Top)
                        t = Nothing
                    Next
                End If
            Next
        Next
    End Sub
    Sub ArchiveFiles()
        ' In a closed year the undo, save, new, edit and delete buttons are disabled, while print
        ' and report buttons stay as permissions left them.
        If FYear = True Then

            BtnUndo.Enabled = False
            BtnSave.Enabled = False
            BtnNew.Enabled = False
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
            Exit Sub
        End If
    End Sub
    Private Sub SetThisFormPermissions()
        BtnNew.Enabled = ClsPer.HasPermission(PermissionString, 109)
        BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 110)
        BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, 111)
        BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, 112)
        BtnReportStatment.Enabled = ClsPer.HasPermission(PermissionString, 73)
        BtnPurchasesPriceItems.Enabled = ClsPer.HasPermission(PermissionString, 36)
        BtnReportOpeningBalance.Enabled = ClsPer.HasPermission(PermissionString, 74)
        BtnReportPurchasesMovement.Enabled = ClsPer.HasPermission(PermissionString, 68)
        BtnDebitLimieCustomer.Enabled = ClsPer.HasPermission(PermissionString, 42)
    End Sub
    Sub FillCom()
        If currentLanguage = "ar-Sa" Then
            ' FrmValueCust "0" selects the same customer subset that BTNADDRECORD uses for its
            ' code, account and barcode numbering.
            Clsmain.FILLCOMBOBOX8("ProviderCustomers", "PCName", "ProviderCustomerID", "FrmValueCust", "0", "BranchID", BranchID, LisBSearch)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX8("ProviderCustomers", "PCNameEng", "ProviderCustomerID", "FrmValueCust", "0", "BranchID", BranchID, LisBSearch)
        End If
    End Sub
    Private Sub CLEARDATA()
        Dim ctl As Object
        Dim Ctl1 As Control
        For Each ctl In Me.Controls
            If TypeOf (ctl) Is TextBox Or TypeOf (ctl) Is ComboBox Then
                ctl.Text = ""
            End If
            ' Inside tab pages only TextBoxes are blanked, so combo boxes there keep their text.
            For Each Ctl1 In ctl.Controls
                If TypeOf (Ctl1) Is TabPage Then
                    For Each cntr As Control In Ctl1.Controls
                        If TypeOf (cntr) Is TextBox Then
                            With cntr
                                .Text = ""
                            End With
                        End If

                    Next
                End If
            Next
        Next
        ' The balances are reset to zero rather than left blank.
        TxtOpenBal.Text = 0
        TxtDebitBal.Text = 0
        TxtCreditBal.Text = 0
        TxtCurBal.Text = 0
    End Sub
    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        BTNADDRECORD()
    End Sub
    Public Sub BTNADDRECORD()
        X = False
        CLEARDATA()
        BtnEnableFalse()
        TxtCustomerNo.ReadOnly = False
        ' The ID is the table-wide next value, while the customer code below is numbered per
        ' branch and FrmValueCust.
        TxtCustomerID.Text = Clsmain.MaxRecord2("ProviderCustomers", "ProviderCustomerID")
        TxtCustomerNo.Text = Clsmain.MaxRecord6("ProviderCustomers", "ProviderCustomerCode", "FrmValueCust", 0, "BranchID", BranchID)
        ' When this lookup returns 0, the account number stays blank from CLEARDATA.
        If Clsmain.MaxAccount("Select MainAccountNo from TreeAccount where AccID=(select TOP 1 AccID  as Max from ProviderCustomers where FrmValueCust =0 and BranchID=" & BranchID & ")") = 0 Then
        Else
            ' The next account is the highest AccID under the same parent account plus one, so a
            ' max of 1205 gives 1206.
            TxtAccountNo.Text = Clsmain.MaxAccount("Select Max(AccID) As Max  from TreeAccount where MainAccountNo=(Select MainAccountNo from TreeAccount where AccID=(select TOP 1 AccID as Max from ProviderCustomers where FrmValueCust =0 and BranchID=" & BranchID & "))") + 1
        End If
        ' The barcode is the branch's highest barcode plus one.
        TxtBarcodeNo.Text = Clsmain.MaxAccount("Select Max(BarcodeNo) from ProviderCustomers where FrmValueCust =0 and BranchID=" & BranchID & "") + 1


        CmbNameSalesman.SelectedValue = 0
        CmbType.SelectedIndex = 0
        CmbPrice.SelectedIndex = 0
        CmbCustomerGroup.SelectedValue = 0
        ChAddTax.Checked = True
        ' The branch grid reloads for the newly assigned TxtCustomerID.
        FillBranchCustomer()
        TabControl1.SelectedIndex = 0
        TxtCustomerNameArb.Focus()

    End Sub

    ''' <summary>
    ''' Stores the given value in CustomerID. The function sets no return value, so it returns
    ''' Nothing.
    ''' </summary>
    Public Function GetC(ByVal CustIDR As String)
        CustomerID = CustIDR

    End Function
End Class
