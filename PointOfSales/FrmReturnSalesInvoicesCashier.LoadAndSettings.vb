' Prepares the cashier's return-invoice form when it opens, and guards it when it closes. On load
' it sets the background colour and fills the warehouse and unit combo boxes in the current
' language, mirroring the panel layout for English. It then reads system settings, currency,
' registry scale values and discount settings into shared variables, in a fixed order. GetSetting
' sets the number format of the grid's price columns from the price-decimals setting. On closing
' with unsaved rows, the form either asks for confirmation or, without permission 633, lets a
' separate dialog decide.
Imports System.Data.SqlClient
Imports System.Drawing.Printing

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Math

Partial Public Class FrmReturnSalesInvoicesCashier
    Inherits System.Windows.Forms.Form

    Private Sub FrmReturnSalesInvoicesCashier_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' The close guard applies only while saving is possible and the grid has rows.
            ' DeletePermission ties BtnSave to the row count and to permission 592.
            If BtnSave.Enabled = True Then
                If (DGVINVOICE.Rows.Count > 0) Then
                    If ClsPer.HasPermission(PermissionString, 633) = True Then
                        Dim result As String = MessageBox.Show(Clsmain.GetMsg("CloseFormN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
                        ' Yes leaves e.Cancel unset, so the form closes. No cancels the close and
                        ' puts focus back on the item-number box.
                        If result = vbYes Then
                            Exit Sub
                        Else
                            e.Cancel = True
                            CmbItemNo.Focus()
                        End If
                    Else
                        ' Without permission 633, the close is cancelled unless the dialog leaves
                        ' DeleteDone non-empty.
                        Dim frm As FrmDeleteItemCashier = New FrmDeleteItemCashier()
                        frm.ShowDialog()
                        If DeleteDone = "" Then
                            e.Cancel = True
                        End If
                    End If
                End If
            End If
        Catch ex As Exception

        End Try


    End Sub


    ''' <summary>
    ''' Mirrors each direct child of every top-level Panel horizontally, using new Left = panel
    ''' width - (old Left + width). For example, in a 500-wide panel a control at Left 20 that is
    ''' 100 wide moves to Left 380. Controls outside panels, or nested deeper, are not moved.
    ''' </summary>
    Public Sub flipflop()
        For Each _control As Control In Me.Controls
            If TypeOf _control Is Panel Then
                For Each itm As Control In _control.Controls
                    Dim c As Control = itm
                    c.Location = New Point(Val(_control.Width - (itm.Left + itm.Width)), itm.Top)
                    c = Nothing
                Next
            End If
        Next
    End Sub

    Private Sub FrmReturnSalesInvoices_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BGCOLOR()
        LblBrCode.Text = BranchCodeNo
        LblBrCode1.Text = BranchCodeNo
        ObInformation = Clsmain.GetEmailCompany()
        ' Arabic uses the Arabic name columns. English uses the Eng columns and mirrors the
        ' layout. Any other language value leaves these combos unfilled and NameComPrint unset.
        If currentLanguage = "ar-Sa" Then

            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaName", "BWCode", "BWType", 1, CmbWare)

            Clsmain.FILLCOMBOBOX4("ViewUnitItems", "MName", "MDCode", CmbUnitD)

            ' The print header is company-info entry 1 (Arabic) or entry 4 (English), then a line
            ' break and the company data.
            NameComPrint = ObInformation(1) & vbCrLf & Clsmain.GetCampanyData
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", "BWType", 1, CmbWare)
            Clsmain.FILLCOMBOBOX4("ViewUnitItems", "MNameEng", "MDCode", CmbUnitD)
            NameComPrint = ObInformation(4) & vbCrLf & Clsmain.GetCampanyData
            flipflop()
        End If
        CmbTypePay.SelectedIndex = 0
        ' GetSetting runs before the auto-complete and combo fills, so its price format is already
        ' on the grid columns.
        GetSetting()
        Clsmain.SetAutoComplete(Nothing, CmbItemName, BranchID)
        FillCashier()


        FillComboBoxes()

        GetCurrency()

        GetScaleSetting()
        DisplayDiscount()

    End Sub

    ''' <summary>
    ''' Reads the first Currency row with LocalOrForiegn=0 and takes the name, part and code columns
    ''' that match the language. If there is no row, or the language is neither value, the previous
    ''' values stay.
    ''' </summary>
    Sub GetCurrency()

        Using connection As New SqlConnection
        connection.ConnectionString = SqlConstring
        Dim cmd As New SqlCommand()
        cmd.Connection = connection
        Dim reader As SqlDataReader
        If connection.State = ConnectionState.Closed Then
            connection.Open()
        End If

        cmd.CommandText = "SELECT * FROM  Currency where LocalOrForiegn=0"

        reader = (cmd.ExecuteReader)
        If reader.Read Then
            If currentLanguage = "ar-Sa" Then
                CurrName = reader.Item("CurrencyName")
                PartCurr = reader.Item("CurrencyPart")
                CurrCode = reader.Item("CurrencyCode")
            Else
                If currentLanguage = "en-Us" Then
                    CurrName = reader.Item("CurrencyNameEng")
                    PartCurr = reader.Item("CurrencyPartEng")
                    CurrCode = reader.Item("CurrencyCodeEng")
                End If
            End If
        End If

        cmd.Dispose()
        reader.Close()
        connection.Close()
        End Using

    End Sub

    ''' <summary>
    ''' Colours the "S" column cell of each row as it is formatted. Header cells arrive with
    ''' RowIndex -1, which makes Rows throw, and the Try lets them pass without effect.
    ''' </summary>
    Private Sub DGVINVOICE_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try
            DGVINVOICE.Item(DGVINVOICE.Columns("S").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(11, 67, 123)
            DGVINVOICE.Item(DGVINVOICE.Columns("S").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.ForeColor = Color.White
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Loads settings from the first SettingSystem row: calendar type, salesman price,
    ''' barcode-on-invoice and auto-print flags, and the price-decimals pattern.
    ''' </summary>
    Sub GetSetting()

        Using connection As New SqlConnection
        connection.ConnectionString = SqlConstring
        Dim cmd As New SqlCommand()
        cmd.Connection = connection
        Dim reader As SqlDataReader
        If connection.State = ConnectionState.Closed Then
            connection.Open()
        End If
        cmd.CommandText = "SELECT * FROM  SettingSystem"
        reader = (cmd.ExecuteReader)

        If reader.Read Then
            CalnderID = Val(reader.Item("TypeCalendarNo"))
            PriceSalesman = reader.Item("SalesmanPrice").ToString
            BarCodeAdd = reader.Item("BarcodeInvoice").ToString
            PrintAuto = reader.Item("ChSelectPrint").ToString

            Price3 = reader.Item("PriceDeci")
            ' The decimal count is the pattern length minus two. For example, "0.000" has length
            ' 5, giving 3 and the format "N3".
            Price3D = Val(Len(Price3)) - 2

        End If
        cmd.Dispose()
        reader.Close()
        connection.Close()
        End Using

        ' The format is applied after the connection closes. These four grid columns must exist
        ' under these names.
        DGVINVOICE.Columns("Price").DefaultCellStyle.Format = "N" & Price3D
        DGVINVOICE.Columns("DiscountDetails").DefaultCellStyle.Format = "N" & Price3D
        DGVINVOICE.Columns("TaxDetails").DefaultCellStyle.Format = "N" & Price3D
        DGVINVOICE.Columns("NetDetails").DefaultCellStyle.Format = "N" & Price3D

    End Sub
    ''' <summary>
    ''' Converts the colour name stored in SettingColor row ID 4 with ColorConverter. Any failure
    ''' keeps the form's current colour.
    ''' </summary>
    Sub BGCOLOR()

        Try
            Dim xx As New ColorConverter()
            Me.BackColor = xx.ConvertFromString(Clsmain.GetEnter4("SettingColor", "NameColor", "ID", "4"))
        Catch
        End Try

    End Sub
    ''' <summary>
    ''' Resets ObIn to 0, 0, 2, then loads discount percent, minimum amount and card type from the
    ''' SettingSystem row with StatsCardNo=0. Val turns empty fields into 0. With no matching row,
    ''' objDis keeps its earlier values, and errors are swallowed so loading continues.
    ''' </summary>
    Sub DisplayDiscount()
        Try
            ObIn(0) = 0
            ObIn(1) = 0
            ObIn(2) = 2
            Using connection As New SqlConnection
            connection.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand()
            cmd.Connection = connection
            Dim reader As SqlDataReader
            If connection.State = ConnectionState.Closed Then
                connection.Open()
            End If
            cmd.CommandText = "Select * from SettingSystem" & _
                              " where StatsCardNo=0"
            reader = (cmd.ExecuteReader)
            If reader.Read Then
                objDis(0) = Val(reader.Item("DisPercent").ToString)
                objDis(1) = Val(reader.Item("MinAmount").ToString)
                objDis(2) = Val(reader.Item("TypeCardNo").ToString)
            End If
            cmd.Dispose()
            reader.Close()
            connection.Close()
            End Using
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Save needs rows plus permission 592. Delete needs only rows. An empty grid disables both.
    ''' </summary>
    Sub DeletePermission()

        If DGVINVOICE.Rows.Count > 0 Then
            BtnSave.Enabled = ClsPer.HasPermission(PermissionString, 592)
            BtnDelete.Enabled = True
        Else
            BtnSave.Enabled = False
            BtnDelete.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' Reads values from the registry under the application name. The scale's serial settings are
    ''' read only when ZPortNo exists. Otherwise PortNo becomes empty and the other serial values
    ''' keep what they held.
    ''' </summary>
    Sub GetScaleSetting()

        If Clsmain.GetRegValue(Clsmain.GetApplicationName(), "ZPortNo") Is Nothing Then
            PortNo = ""
        Else
            MSGWelcome = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "ZMSGWelcome")
            PortNo = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "ZPortNo")
            Speed = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "ZSpeed")
            ParityNo = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "ZParityNo")
            DataBit = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "ZDataBit")
            StopBit = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "ZStopBit")
            HandShaking = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "ZHandShaking")
        End If

        ' These POS and weight-barcode values are read every time, whether or not a scale port is
        ' set.
        POSFlag = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "PostFlag")
        PosCode = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "PosCode")
        TotalPriceCategory = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "Price")
        Weight = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "Weight")
        CheckDigit = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "CheckDigit")
        WeightTax = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "ChTax")

    End Sub
    ''' <summary>
    ''' Fills the salesman and customer combos with rows for the current branch only. Customers must
    ''' also have FrmValueCust=0. One DataSet serves both queries.
    ''' </summary>
    Sub FillComboBoxes()
        Dim ds3 As New DataSet
        Dim Str_ As String
        Str_ = "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo" & _
                " where  BranchID=" & ModPointOfSales.BranchID & " "

        Clsmain.filldataset(CmbNameSalesman, ds3, Str_, "2")
        ' Starts each combo on the item whose value is 0.
        CmbNameSalesman.SelectedValue = 0

        Str_ = "SELECT ProviderCustomerID,PCName,PCNameEng FROM ProviderCustomers" & _
                " where  BranchID=" & ModPointOfSales.BranchID & " and FrmValueCust=0"
        Clsmain.filldataset(CmbNameCustomers, ds3, Str_, "4")
        CmbNameCustomers.SelectedValue = 0
    End Sub
End Class
