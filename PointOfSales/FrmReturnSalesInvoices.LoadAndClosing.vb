' Prepares and closes the return-sales-invoice form. On load it applies colours and the branch
' code, then fills the lookup combo boxes with Arabic or English name columns depending on
' currentLanguage, and mirrors the panel layouts only on the English path. It then selects the
' first entry of three combos and reads the local currency names and the discount settings into
' shared fields. Each query opens its own connection from SqlConstring. Closing asks for
' confirmation while the save button is enabled.
#Region " Imports "
Imports System.Drawing.Printing
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Resources
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports System.Net.Mail
#End Region

Partial Public Class FrmReturnSalesInvoices
    Inherits System.Windows.Forms.Form

#Region "  Send Email  "
#End Region
#Region " FORM - EVENT  "

    ''' <summary>
    ''' An enabled save button is treated as unsaved work; the default button is the second one
    ''' (No), so pressing Enter keeps the form open.
    ''' </summary>
    Private Sub FrmReturnSalesInvoices_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If BtnSave.Enabled = True Then
            Dim v As String
            v = MessageBox.Show(Clsmain.GetMsg("CloseFormN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
               MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)

            If v = vbYes Then

            Else
                ' Cancelling the event keeps the form open; answering Yes lets it close.
                e.Cancel = True
            End If
        Else

        End If

    End Sub
    ''' <summary>
    ''' Mirrors each direct child of every top-level Panel horizontally, with the new left equal to
    ''' the panel width minus the child's right edge; for example, a 500-wide panel with a child at
    ''' Left 20 and Width 100 moves it to Left 380. Grandchildren and controls outside panels are
    ''' not moved.
    ''' </summary>
    Public Sub flipflop()

        For Each c As Control In Controls

            If TypeOf c Is Panel Then
                For Each c1 As Control In c.Controls
                    Dim ctrlc1 As Control
                    ctrlc1 = c1
                    ctrlc1.Location = New Point(Val(c.Width - (c1.Left + c1.Width)), c1.Top)
                    ctrlc1 = Nothing
                Next
            End If
        Next

    End Sub
    Private Sub FrmReturnSalesInvoices_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BGCOLOR()
        LblBrCode.Text = BranchCodeNo
        LblBrCode1.Text = BranchCodeNo

        ObInformation = Clsmain.GetEmailCompany()
        ' Only the exact strings "ar-Sa" and "en-Us" fill these combos, and the two branches
        ' differ only in the display column; any other value leaves them unfilled.
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX4("ViewUnitItems", "MName", "MDCode", CmbUnitD)
            Clsmain.FILLCOMBOBOX8("ProviderCustomers", "PCName", "ProviderCustomerID", "BranchID", BranchID, "FrmValueCust", 0, CmbNameCustomers)

            Clsmain.FILLCOMBOBOX8("MainData", "MName", "MDCode", "MFrmValue", "0", "MBranchID", BranchID, CmbFund)
            Clsmain.FILLCOMBOBOX6("ViewWarwHouseRelted", "BWBrWaName", "WarehouseID", "BranchID", BranchID, CmbWarehoseName)
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaName", "BWCode", "BWType", 1, CmbWare)

        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX4("ViewUnitItems", "MNameEng", "MDCode", CmbUnitD)
            Clsmain.FILLCOMBOBOX8("ProviderCustomers", "PCNameEng", "ProviderCustomerID", "BranchID", BranchID, "FrmValueCust", 0, CmbNameCustomers)
            Clsmain.FILLCOMBOBOX8("MainData", "MNameEng", "MDCode", "MFrmValue", "0", "MBranchID", BranchID, CmbFund)
            Clsmain.FILLCOMBOBOX6("ViewWarwHouseRelted", "BWBrWaNameEng", "WarehouseID", "BranchID", BranchID, CmbWarehoseName)
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", "BWType", 1, CmbWare)
            flipflop()

        End If
        Clsmain.SetAutoComplete(Me.CmbItemNo, Me.CmbItemName, BranchID)

        FillComboBoxes()
        ' Setting SelectedIndex to 0 needs at least one item in each list, otherwise the ComboBox
        ' throws.
        CmbPrice.SelectedIndex = 0
        CmbTypeInvoice.SelectedIndex = 0
        CmbTypeReturn.SelectedIndex = 0

        GetCurrency()

        GetSetting()
        DisplayDiscount()
    End Sub


    Public Sub DisplayDiscount()

        Try
            ' ObIn is reset to 0, 0, 2 before the query, so these values hold even when the query
            ' fails.
            ObIn(0) = 0
            ObIn(1) = 0
            ObIn(2) = 2
            Dim conn As New SqlConnection
            conn.ConnectionString = SqlConstring
            Dim command As SqlCommand
            command = New SqlCommand
            command.Connection = conn

            If conn.State = ConnectionState.Closed Then
                conn.Open()
            End If

            ' Only the first row with StatsCardNo=0 is used; if there is none, or an exception is
            ' swallowed below, objDis keeps its earlier values. Val turns empty or non-numeric
            ' text into 0.
            command.CommandText = "Select * from SettingSystem where StatsCardNo=0"
            Dim reader As SqlDataReader

            reader = command.ExecuteReader
            If reader.Read Then

                objDis(0) = Val(reader("DisPercent").ToString)

                objDis(1) = Val(reader("MinAmount").ToString)
                objDis(2) = Val(reader("TypeCardNo").ToString)

            End If


            command.Dispose()
            reader.Close()


            conn.Close()

        Catch ex As Exception
        End Try


    End Sub

    Sub GetCurrency()
        Dim conn As New SqlConnection
        conn.ConnectionString = SqlConstring
        Dim command As SqlCommand
        command = New SqlCommand
        command.Connection = conn

        Dim reader As SqlDataReader = Nothing
        Try
        If conn.State = ConnectionState.Closed Then
            conn.Open()

        End If


        ' Reads the first row flagged as the local currency; for a language other than the two
        ' handled, CurrName and PartCurr are left unchanged.
        command.CommandText = "SELECT * FROM  Currency where LocalOrForiegn=0"
        reader = command.ExecuteReader
        If reader.Read Then
            If currentLanguage = "ar-Sa" Then
                CurrName = reader("CurrencyName")
                PartCurr = reader("CurrencyPart")
            ElseIf currentLanguage = "en-Us" Then
                CurrName = reader("CurrencyNameEng")
                PartCurr = reader("CurrencyPartEng")
            End If
        End If
        Finally
            ' Cleanup runs even on failure, but the exception still propagates to the Load
            ' handler.
            command.Dispose()
            If reader IsNot Nothing Then reader.Close()
            conn.Close()
        End Try

    End Sub


#End Region

End Class
