' Prepares the quotation form when it opens. The load handler fills the unit, customer, fund and
' warehouse lists from the language-specific name columns, with customers and funds limited to the
' current branch. It then reads system settings, which set the decimal display of the invoice
' grid's money columns, wires item autocomplete, fills salesmen and loads the local currency
' names. For English only, flipflop mirrors the controls inside each top-level panel from right to
' left.
Imports System.Data.SqlClient
Imports System.Math
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class FrmQuotations
    Inherits System.Windows.Forms.Form

    Private Sub FrmQuotations_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LblBrCode.Text = BranchCodeNo
        ' Only these two language codes are handled; any other value leaves these four lists
        ' unfilled and the layout unmirrored.
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX4("ViewUnitItems", "MName", "MDCode", CmbUnitD)

            Clsmain.FILLCOMBOBOX8("ProviderCustomers", "PCName", "ProviderCustomerID", "BranchID", BranchID, "FrmValueCust", 0, CmbNameCustomers)
            Clsmain.FILLCOMBOBOX8("MainData", "MName", "MDCode", "MFrmValue", "0", "MBranchID", BranchID, CmbFund)
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaName", "BWCode", "BWType", 1, CmbWare)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX4("ViewUnitItems", "MNameEng", "MDCode", CmbUnitD)

            Clsmain.FILLCOMBOBOX8("ProviderCustomers", "PCNameEng", "ProviderCustomerID", "BranchID", BranchID, "FrmValueCust", 0, CmbNameCustomers)
            Clsmain.FILLCOMBOBOX8("MainData", "MNameEng", "MDCode", "MFrmValue", "0", "MBranchID", BranchID, CmbFund)
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", "BWType", 1, CmbWare)

            flipflop()

        End If
        GetSetting()
        Clsmain.SetAutoComplete(CmbItemNo, CmbItemName, BranchID)

        CmbPrice.SelectedIndex = 0
        CmbTypeInvoice.SelectedIndex = 0
        FillComboBoxes()
        GetCyrrency()
    End Sub

    ''' <summary>
    ''' Uses only the first row read; if no currency has LocalOrForiegn=0, CurrName and PartCurr
    ''' keep their previous values.
    ''' </summary>
    Sub GetCyrrency()


        Dim Drr As SqlDataReader = Nothing
        Dim SqlConn As New SqlConnection
        SqlConn.ConnectionString = SqlConstring
        Dim Sqlcomm As New SqlCommand
        Sqlcomm.Connection = SqlConn
        Try
        SqlConn.Open()
        Sqlcomm.CommandText = "SELECT * FROM  Currency where LocalOrForiegn=0"
        Drr = Sqlcomm.ExecuteReader
        If Drr.Read Then
            If currentLanguage = "ar-Sa" Then
                CurrName = Drr.Item("CurrencyName")
                PartCurr = Drr.Item("CurrencyPart")
            ElseIf currentLanguage = "en-Us" Then
                CurrName = Drr.Item("CurrencyNameEng")
                PartCurr = Drr.Item("CurrencyPartEng")
            End If
        End If
        Finally
        Sqlcomm.Dispose()
        ' Closes the reader before the connection, whether or not the query succeeded.
        If Drr IsNot Nothing Then Drr.Close()
        SqlConn.Close()
        End Try

    End Sub

    Sub GetSetting()


        Dim Drr As SqlDataReader = Nothing
        Dim SqlConn As New SqlConnection
        SqlConn.ConnectionString = SqlConstring
        Dim Sqlcomm As New SqlCommand
        Sqlcomm.Connection = SqlConn
        Try
        SqlConn.Open()
        Sqlcomm.CommandText = "SELECT * FROM  SettingSystem"
        Drr = Sqlcomm.ExecuteReader
        If Drr.Read Then
            CalnderID = Val(Drr.Item("TypeCalendarNo"))
            PriceSalesman = Val(Drr.Item("SalesmanPrice"))
            ChangeUserNo = Drr.Item("ChangeUserDoc")
            Price3 = Drr.Item("PriceDeci")
            ' The decimal count is the length of the PriceDeci value minus two, e.g. "0.000" gives
            ' 5 - 2 = 3 and the format "N3".
            Price3D = Val(Len(Price3)) - 2

        End If
        Finally
        Sqlcomm.Dispose()
        If Drr IsNot Nothing Then Drr.Close()
        SqlConn.Close()
        End Try

        ' Runs after the Finally block, so it is reached only when the query did not throw; with
        ' no settings row, Price3D keeps its earlier value.
        DGVINVOICE.Columns("Price").DefaultCellStyle.Format = "N" & Price3D
        DGVINVOICE.Columns("DiscountDetails").DefaultCellStyle.Format = "N" & Price3D
        DGVINVOICE.Columns("TaxDetails").DefaultCellStyle.Format = "N" & Price3D
        DGVINVOICE.Columns("NetDetails").DefaultCellStyle.Format = "N" & Price3D
    End Sub

    Sub FillComboBoxes()
        Dim ds As New DataSet
        Dim sqlstring As String = "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo where  BranchID=" & BranchID & ""
        Clsmain.filldataset(CmbNameSalesman, ds, sqlstring, "2")
        CmbNameSalesman.SelectedValue = 0
    End Sub

    ''' <summary>
    ''' Each child's new Left is the panel width minus its old right edge, e.g. width 500, Left 20,
    ''' Width 100 gives Left 380. Only direct children of top-level panels are moved; nested
    ''' controls keep their positions relative to their own containers.
    ''' </summary>
    Sub flipflop()
        For Each Ctrl As Control In Me.Controls
            If TypeOf Ctrl Is Panel Then


                For Each e As Control In Ctrl.Controls
                    e.Location = New Point(Val(Ctrl.Width - (e.Left + e.Width)), e.Top)
                Next
            End If
        Next

    End Sub

End Class
