Imports System.Data.SqlClient
''' <summary>
''' The form's start, show, closing and grid formatting handlers, as on the cashier screen.
''' </summary>
Partial Public Class FrmSalesInvoicesCashierDisplay

    ''' <summary>
    ''' Fills the lookup lists in the current language, then reads the first SettingSystem row into
    ''' the form's settings. Any error while reading settings is swallowed, so those settings are
    ''' simply not set.
    ''' </summary>
    Private Sub FrmSalesInvoicesCashierDisplay_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        LblBrCode.Text = BranchCodeNo
        ObInformation = Clsmain.GetEmailCompany()
        ' Only "en-Us" uses the English name columns. Every other language falls to the MName and
        ' BWBrWaName columns.
        If currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX4("ViewUnitItems", "MNameEng", "MDCode", CmbUnitD)
            Clsmain.FILLCOMBOBOXIN10("MainData", "MNameEng", "MDCode", "MFrmValue", "0", "MBranchID", BranchID, "MNotes", "2", CmbFund)
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", "BWType", 1, CmbWare)
            ' The print header is element 4 of the company information in English and element 1
            ' otherwise, followed by the company data on a new line.
            NameComPrint = ObInformation(4) & vbNewLine & Clsmain.GetCampanyData()
        Else
            Clsmain.FILLCOMBOBOX4("ViewUnitItems", "MName", "MDCode", CmbUnitD)
            Clsmain.FILLCOMBOBOXIN10("MainData", "MName", "MDCode", "MFrmValue", "0", "MBranchID", BranchID, "MNotes", "2", CmbFund)
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaName", "BWCode", "BWType", 1, CmbWare)
            NameComPrint = ObInformation(1) & vbNewLine & Clsmain.GetCampanyData()
        End If
        Dim DS As New DataSet
        Clsmain.filldataset(CmbNameSalesman, DS, "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo where  BranchID=" & BranchID & "  and HisWarhouse=0 ", 2)
        Clsmain.filldataset(CmbNameCustomers, DS, "SELECT ProviderCustomerID,PCName,PCNameEng FROM ProviderCustomers where  BranchID=" & BranchID & " and FrmValueCust=0", 4)
        Clsmain.filldataset(CmbUserName, DS, "SELECT UserID,UserName,UserName FROM UsersData ", "1")
        ' This runs outside the Try, so a non-numeric UserLoginID makes CInt throw out of Load.
        CmbUserName.SelectedValue = CInt(UserLoginID)
        Try
            Using Cn As New SqlConnection(SqlConstring)
                Cn.Open()
                Using Rd As SqlDataReader = New SqlCommand("SELECT * FROM  SettingSystem", Cn).ExecuteReader
                    If Rd.Read Then
                        CalnderID = Val(Rd!TypeCalendarNo.ToString)
                        PriceSalesman = Val(Rd!SalesmanPrice.ToString)
                        BarCodeAdd = Rd!BarcodeInvoice.ToString
                        PrintAuto = Rd!ChSelectPrint.ToString
                        ShowPa = Rd!ShowPaymentPos.ToString
                        SelectMobile = Rd!MobieCustCahsier.ToString
                        Price3 = Rd!PriceDeci.ToString
                        ' Price3D is the length of the PriceDeci text minus 2. For example,
                        ' "0.000" has 5 characters and gives 3.
                        Price3D = Val(Len(Price3)) - 2
                    End If
                End Using
            End Using
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FrmSalesInvoicesCashierDisplay_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        ' PermissionString is loaded first, so it is in place before the permission, scale and
        ' new-record steps that follow.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
        GetScaleSetting()
        NEWRECORD()
        Display4CustomerWelcome()
    End Sub

    ''' <summary>
    ''' An invoice with lines still open is closed only on confirmation (permission 633) or with
    ''' the supervisor's approval.
    ''' </summary>
    Private Sub FrmSalesInvoicesCashierDisplay_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' The check applies only while Save is enabled and the grid has lines. Otherwise the form
        ' closes without asking.
        If BtnSave.Enabled And DGVINVOICE.Rows.Count > 0 Then
            If ClsPer.HasPermission(PermissionString, 633) Then
                If MessageBox.Show(Clsmain.GetMsg("CloseFormN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then e.Cancel = True
            Else
                ' Without permission 633, the close is cancelled unless the dialog leaves
                ' DeleteDone non-empty. DeleteDone is then reset so the next check starts empty.
                Dim Pass As New FrmDeleteItemCashier
                Pass.ShowDialog()
                If DeleteDone = "" Then e.Cancel = True
                DeleteDone = ""
            End If
        End If
    End Sub

    Private Sub Grid_CellFormatting(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting, DataGridViewD.CellFormatting
        Dim Grid As DataGridView = sender
        ' Header cells have row index -1 and are skipped. Only columns bound to "S" get the
        ' colours.
        If e.RowIndex >= 0 AndAlso Grid.Columns(e.ColumnIndex).DataPropertyName = "S" Then
            e.CellStyle.BackColor = Color.FromArgb(11, 67, 123)
            e.CellStyle.ForeColor = Color.White
        End If
    End Sub

    Public Sub PriceType()
        ' Permissions only lock or unlock fields here: 553 for price, 608 for net and 413 for
        ' discounts. Without 413, TxtDiscountPer becomes read-only, which is the only state in
        ' which BtnGetDiscountUser opens its discount dialog.
        If Not ClsPer.HasPermission(PermissionString, 553) Then TxtPrice.ReadOnly = True
        If ClsPer.HasPermission(PermissionString, 608) Then TxtNetItems.ReadOnly = False
        If Not ClsPer.HasPermission(PermissionString, 413) Then
            TxtDiscountItems.ReadOnly = True
            TxtDiscountAmount.ReadOnly = True
            TxtDiscountPer.ReadOnly = True
        End If
    End Sub

    Public Sub PostGaid(ByVal UserIDR As String)
        ' The title shows the user name looked up in UsersData for UserIDR.
        Me.Text = Clsmain.GetMsg("SalesInvoicePOS") & " | " & Clsmain.GetMsg("UserName") & " : " & Clsmain.GetEnter4("UsersData", "UserName", "UserID", UserIDR)
    End Sub
End Class
