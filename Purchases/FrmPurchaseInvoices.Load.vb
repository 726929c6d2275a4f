' Sets up the purchase invoice form when it loads. It applies colours, shows the branch code, and
' fills the lookup combo boxes from database tables, taking Arabic or English name columns
' according to currentLanguage. It then loads settings, item autocomplete, the currency list and
' other combos. Last, GetCyrrency stores the local currency's names in shared variables, and three
' combos get default selections.
Imports System.Data.SqlClient
Partial Public Class FrmPurchaseInvoices
    Inherits System.Windows.Forms.Form

    Private Sub FrmPurchaseInvoices_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BGCOLOR()


        LblBrCode.Text = BranchCodeNo
        ' Only "ar-Sa" and "en-Us" are matched; any other value leaves these five combos unfilled
        ' and skips flipflop.
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX6("MainData", "MName", "MDCode", "MFrmValue", 1, Me.CmbUnitD)
            Clsmain.FILLCOMBOBOX8("ProviderCustomers", "PCName", "ProviderCustomerID", "BranchID", BranchID, "FrmValueCust", 1, Me.CmbNameProvider)
            Clsmain.FILLCOMBOBOX8("MainData", "MName", "MDCode", "MFrmValue", "0", "MBranchID", BranchID, Me.CmbFund)
            Clsmain.FILLCOMBOBOX6("ViewWarwHouseRelted", "BWBrWaName", "WarehouseID", "BranchID", BranchID, Me.CmbWarehoseName)
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaName", "BWCode", "BWType", 1, Me.CmbWare)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("MainData", "MNameEng", "MDCode", "MFrmValue", 1, Me.CmbUnitD)
            Clsmain.FILLCOMBOBOX8("ProviderCustomers", "PCNameEng", "ProviderCustomerID", "BranchID", BranchID, "FrmValueCust", 1, Me.CmbNameProvider)
            Clsmain.FILLCOMBOBOX8("MainData", "MNameEng", "MDCode", "MFrmValue", "0", "MBranchID", BranchID, Me.CmbFund)
            Clsmain.FILLCOMBOBOX6("ViewWarwHouseRelted", "BWBrWaNameEng", "WarehouseID", "BranchID", BranchID, Me.CmbWarehoseName)
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", "BWType", 1, Me.CmbWare)
            ' Only the English branch calls flipflop.
            flipflop()
        End If
        GetSetting()
        Clsmain.SetAutoComplete(Me.CmbItemNo, Me.CmbItemName, BranchID)
        Clsmain.FILLCOMBOBOX4("Currency", "CurrencyCode", "CurrencyID", Me.CmbCurr)

        Call FillComboBoxes()
        Call GetCyrrency()
        ' These three combos must already hold items, because setting SelectedIndex to 0 on an
        ' empty ComboBox throws ArgumentOutOfRangeException.
        Me.CmbTypeInvoice.SelectedIndex = 0
        Me.CmbPayments.SelectedIndex = 0
        Me.CmbUpdatePrice.SelectedIndex = 0

    End Sub
    Sub GetCyrrency()
        Dim cmd As SqlCommand
        Dim reader As SqlDataReader = Nothing
        Dim str As String
        Dim conn As New SqlConnection
        conn.ConnectionString = SqlConstring
        cmd = New SqlCommand
        cmd.Connection = conn

        conn.Open()
        Try
        ' The filter LocalOrForiegn=0 selects the local currency.
        str = "SELECT * FROM  Currency where LocalOrForiegn=0"
        cmd.CommandText = str
        reader = cmd.ExecuteReader
        ' Only the first matching row is read. With no row, CurrName, PartCurr and CurrCode keep
        ' their earlier values. A NULL column makes CStr throw InvalidCastException.
        If reader.Read Then
            If currentLanguage = "ar-Sa" Then
                CurrName = CStr(reader("CurrencyName"))
                PartCurr = CStr(reader("CurrencyPart"))
                CurrCode = CStr(reader("CurrencyCode"))
            ElseIf currentLanguage = "en-Us" Then
                CurrName = CStr(reader("CurrencyNameEng"))
                PartCurr = CStr(reader("CurrencyPartEng"))
                CurrCode = CStr(reader("CurrencyCodeEng"))

            End If
        End If
        Finally
            ' Runs on both success and exception, so the reader and connection are closed even
            ' when a read fails.
            cmd.Dispose()
            If reader IsNot Nothing Then reader.Close()
            conn.Close()
        End Try
    End Sub


End Class
