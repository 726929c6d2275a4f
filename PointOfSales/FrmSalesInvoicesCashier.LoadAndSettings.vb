Imports System.Data.SqlClient
Imports System.Math
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class FrmSalesInvoicesCashier
    Inherits System.Windows.Forms.Form

    Private Sub FrmSalesInvoicesCashier_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The language decides which name columns fill the unit, fund and warehouse combos and
        ' which company-info entry heads printouts: index 1 for Arabic, 4 for English. English
        ' also calls flipflop.
        BGCOLOR() 'Set BG Color
        LblBrCode.Text = BranchCodeNo
        ObInformation = Clsmain.GetEmailCompany()
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX4("ViewUnitItems", "MName", "MDCode", CmbUnitD)
            Clsmain.FILLCOMBOBOXIN10("MainData", "MName", "MDCode", "MFrmValue", "0", "MBranchID", BranchID, "MNotes", "2", CmbFund)
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaName", "BWCode", "BWType", 1, CmbWare)
            NameComPrint = ObInformation(1) & vbNewLine & Clsmain.GetCampanyData()
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX4("ViewUnitItems", "MNameEng", "MDCode", CmbUnitD)
            Clsmain.FILLCOMBOBOXIN10("MainData", "MNameEng", "MDCode", "MFrmValue", "0", "MBranchID", BranchID, "MNotes", "2", CmbFund)
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", "BWType", 1, CmbWare)
            NameComPrint = ObInformation(4) & vbNewLine & Clsmain.GetCampanyData()
            flipflop()
        End If
        Clsmain.SetAutoComplete(Nothing, CmbItemName, BranchID)
        CmbPrice.SelectedIndex = 0
        ' The remaining setup calls run after the combos are filled. GetSetting must run after the
        ' grid columns exist, because it sets their display formats.
        FillComboBoxes()
        GetScaleSetting()
        GetSetting()
        GetCurrency()
        DisplayDiscount()

    End Sub
    ''' <summary>
    ''' Reads the first currency row with LocalOrForiegn = 0 into CurrName, PartCurr and CurrCode,
    ''' in the current language. If no such row exists, the previous values stay. The reader and
    ''' connection are closed in Finally even when the query fails.
    ''' </summary>
    Public Sub GetCurrency()
        Dim cn3 As New SqlClient.SqlConnection
        cn3.ConnectionString = SqlConstring
        Dim cmd3 As SqlClient.SqlCommand = New SqlClient.SqlCommand
        cmd3.Connection = cn3
        Dim reader3 As SqlClient.SqlDataReader = Nothing
        Try
            If cn3.State = ConnectionState.Closed Then cn3.Open()
            cmd3.CommandText = "SELECT * FROM  Currency where LocalOrForiegn=0"
            reader3 = cmd3.ExecuteReader
            If reader3.Read Then
                If currentLanguage = "ar-Sa" Then
                    CurrName = reader3!CurrencyName
                    PartCurr = reader3!CurrencyPart
                    CurrCode = reader3!CurrencyCode
                ElseIf currentLanguage = "en-Us" Then
                    CurrName = reader3!CurrencyNameEng
                    PartCurr = reader3!CurrencyPartEng
                    CurrCode = reader3!CurrencyCodeEng
                End If
            End If
        Finally
            cmd3.Dispose()
            If reader3 IsNot Nothing Then reader3.Close()
            cn3.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Loads system-wide options from the first SettingSystem row into shared fields. Other code
    ''' compares BarCodeAdd and similar flags as text, such as BarCodeAdd = "True".
    ''' </summary>
    Public Sub GetSetting()
        Dim cn As New SqlClient.SqlConnection
        cn.ConnectionString = SqlConstring
        Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand
        cmd.Connection = cn
        Dim reader As SqlClient.SqlDataReader = Nothing
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            cmd.CommandText = "SELECT * FROM  SettingSystem"
            reader = cmd.ExecuteReader
            If reader.Read Then
                CalnderID = Val(reader!TypeCalendarNo)
                PriceSalesman = reader!SalesmanPrice.ToString
                BarCodeAdd = reader!BarcodeInvoice.ToString
                PrintAuto = reader!ChSelectPrint.ToString
                ShowPa = reader!ShowPaymentPos.ToString
                SelectMobile = reader!MobieCustCahsier.ToString
                Price3 = reader!PriceDeci
                ' The decimal count is PriceDeci's length minus 2. A pattern such as 0.000 has
                ' length 5, which gives 3 and the grid format N3.
                Price3D = Val(Len(Price3)) - 2
            End If
        Finally
            cmd.Dispose()
            If reader IsNot Nothing Then reader.Close()
            cn.Close()
        End Try
        ' The formats are applied after Finally, so they use the previous Price3D when no settings
        ' row is found.
        DGVINVOICE.Columns("Price").DefaultCellStyle.Format = "N" & Price3D
        DGVINVOICE.Columns("DiscountDetails").DefaultCellStyle.Format = "N" & Price3D
        DGVINVOICE.Columns("TaxDetails").DefaultCellStyle.Format = "N" & Price3D
        DGVINVOICE.Columns("NetDetails").DefaultCellStyle.Format = "N" & Price3D
    End Sub

End Class
