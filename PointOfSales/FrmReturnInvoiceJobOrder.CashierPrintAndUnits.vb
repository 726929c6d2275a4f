' Prints a return receipt and handles input and navigation on a return invoice form. The print
' routine reads a registry setting to choose between showing the report in a preview form and
' printing it straight to a cashier printer. Both paths pick an Arabic or English report file from
' currentLanguage. The other handlers cap the payment at the net amount and open linked journal or
' user-activity screens when the user has permission. They also revert salesman changes that the
' warehouse rules forbid and build a per-unit quantity summary from the invoice grid through
' FillGridUnit and SumUnit.
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
Imports Reports


Partial Public Class FrmReturnInvoiceJobOrder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prints the return receipt for the invoice in TxtID, either as an on-screen report or
    ''' straight to the cashier printer. Any error is shown to the cashier in a message box.
    ''' </summary>
    Private Sub BTNPRINTEDC()
        Try
            ' With no invoice loaded, nothing is printed and no message appears.
            If TxtID.Text = "" Then Exit Sub


            ' Only the exact text "False" selects the preview path; any other value, including an
            ' empty one, prints directly.
            If Clsmain.GetRegValue(Clsmain.GetApplicationName(), "ChprintCashier") = "False" Then
                Dim strSql As String = ""

                Dim ds As DSReport = New DSReport()

                Dim invoiceCode As Long
                ' A non-numeric ID exits silently; formatting with the invariant culture keeps
                ' 1205 as "1205" in the SQL text.
                If Not Long.TryParse(TxtID.Text, invoiceCode) Then Exit Sub
                strSql = "Select * from ViewAllInvoice_InvoiceDetails where InvoiceCode=" & invoiceCode.ToString(System.Globalization.CultureInfo.InvariantCulture) & ""

                Dim FName = ""
                Dim CompanyData As String = ""
                ' If currentLanguage is neither "ar-Sa" nor "en-Us", both the report path and the
                ' header text stay empty.
                If currentLanguage = "ar-Sa" Then
                    FName = Application.StartupPath & "\SalesInvoicesCashBookReturn.rpt"
                    CompanyData = Clsmain.GetEnter2("CompanyInformation", "CINameArb") & vbCrLf & Clsmain.GetCampanyData()
                ElseIf currentLanguage = "en-Us" Then
                    FName = Application.StartupPath & "\SalesInvoicesCashBookReturnEng.rpt"
                    CompanyData = Clsmain.GetEnter2("CompanyInformation", "CINameEng") & vbCrLf & Clsmain.GetCampanyData()

                End If
                Dim clsR As ClsReport = New ClsReport()

                clsR.SetvaluesForReport(strSql, ds, FName, "ViewAllInvoice_InvoiceDetails")

                Dim fr As New FrmMainReport


                ' The footer comes from the same registry key that the direct-print path uses, so
                ' both outputs share one footer.
                Dim EndData As String = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "CashierFooter")
                fr.GetValue3(11, CompanyData, EndData)

                fr.Show()
            Else
                Dim strSql As String = ""


                Dim sqlCon As SqlConnection = New SqlConnection()
                sqlCon.ConnectionString = SqlConstring

                Dim ds As DSReport = New DSReport()
                strSql = "Select * from ViewAllInvoice_InvoiceDetails where InvoiceCode=@InvoiceCode"
                Dim da As SqlDataAdapter = New SqlDataAdapter(strSql, sqlCon)
                ' The ID is passed as the raw text of TxtID, not as a parsed number.
                da.SelectCommand.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
                da.Fill(ds, "ViewAllInvoice_InvoiceDetails")

                ' Phone and fax join the company value with the current branch's value. The branch
                ' image replaces the company image whenever it is not null. The branch VAT number
                ' is used unless it is an empty string, in which case the company VAT number is
                ' used.
                strSql = "SELECT CompanyCode,CountryID,CityID,Phone +' - '+ (Select BWPhone from BranchsAndWarehouse where BWCode=" & ModPointOfSales.BranchID & ") as Phone,Fax +' - ' +(Select BWFax from BranchsAndWarehouse where BWCode=" & ModPointOfSales.BranchID & ") as Fax,Emails,PBox,Case when (Select BWImage from BranchsAndWarehouse where BWCode=" & ModPointOfSales.BranchID & ") IS NOT Null then (Select BWImage from BranchsAndWarehouse where BWCode=" & ModPointOfSales.BranchID & ") else CIImage End  as CIImage,CityNameArb,CityNameEng,CINameArb,CINameEng as CINameEng,CIAddressEng,CConNameEng,CConNameArb,CIAddressArb,Case When (Select BWVatNo from BranchsAndWarehouse where BWCode=" & ModPointOfSales.BranchID & ")='' then CIVATNo else (Select BWVatNo from BranchsAndWarehouse where BWCode=" & ModPointOfSales.BranchID & ") End as CIVATNo FROM ViewCompanyData"

                Dim da2 As SqlDataAdapter = New SqlDataAdapter(strSql, sqlCon)
                da2.Fill(ds, "ViewCompanyData")

                Dim FNameRpt = ""
                Dim CompanyData As String = ""
                Dim EndData As String = ""
                If currentLanguage = "ar-Sa" Then
                    FNameRpt = Application.StartupPath & "\SalesInvoicesCashBookReturn.rpt"
                    CompanyData = Clsmain.GetEnter2("CompanyInformation", "CINameArb") & vbCrLf & Clsmain.GetCampanyData()
                ElseIf currentLanguage = "en-Us" Then
                    FNameRpt = Application.StartupPath & "\SalesInvoicesCashBookReturnEng.rpt"
                    CompanyData = Clsmain.GetEnter2("CompanyInformation", "CINameEng") & vbCrLf & Clsmain.GetCampanyData()
                End If
                EndData = EndData & Clsmain.GetRegValue(Clsmain.GetApplicationName(), "CashierFooter")

                ' The data source is set after Load and before the parameters are filled, so the
                ' parameter definitions read here belong to the loaded report.
                Report.Load(FNameRpt)
                Report.SetDataSource(ds)
                paramFields = Report.DataDefinition.ParameterFields
                SetParameter(paramFields, "Per", 0)
                SetParameter(paramFields, "Per1", CompanyData)
                SetParameter(paramFields, "Per2", EndData)

                ' The User parameter is optional, so a report without it still prints; the error
                ' is swallowed.
                Try
                    SetParameter(paramFields, "User", ModPointOfSales.UserNameEnter)
                Catch ex As Exception

                End Try
                Report.PrintOptions.PrinterName = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "printcashier")
                ' Prints one collated copy; a start and end page of 0 means all pages.
                Report.PrintToPrinter(1, True, 0, 0)
            End If

        Catch ex As Exception
            ' Failures in either path, such as a missing report file or a printer error, end here
            ' with the exception text.
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
    End Sub
    Private Sub TxtPayment_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPayment.KeyUp
        ' Errors are ignored so that a key press can never interrupt typing.
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnSave.Focus()
        End Select
    End Sub

    Private Sub TxtPayment_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPayment.Leave
        Try
            ' Val reads the leading number and treats non-numeric text as 0. A payment of 150
            ' against a net of 120 becomes 120.
            If Val(TxtPayment.Text) > Val(TxtNet.Text) Then
                TxtPayment.Text = Val(TxtNet.Text)
                Exit Sub
            End If
        Catch ex As Exception

        End Try

    End Sub
    Private Sub LblGaidNo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblGaidNo.Click
        ' "0" means no journal entry is linked, so clicking does nothing.
        If Not LblGaidNo.Text = "0" Then
            ' Permission 44 is required, otherwise the click is ignored.
            If ClsPer.HasPermission(ModPointOfSales.PermissionString, 44) Then
                Dim f1 As New Accounting.FrmMovementsEntry
                f1.GetTypeAddj(0, LblGaidNo.Text)
                f1.MdiParent = Me.MdiParent
                f1.Show()


            End If
        End If
    End Sub
    Private Sub LblUserNo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblUserNo.Click
        If Not LblUserNo.Text = "0" Then
            ' Permission 477 is required; the opened report is filtered by this form's invoice
            ' number.
            If ClsPer.HasPermission(ModPointOfSales.PermissionString, 477) Then

                Dim frm As New BasicData.FrmReportOfAllTransUser

                frm.FrmTypeID = 207
                frm.FrmInINo = TxtInvoiceNo.Text
                frm.MdiParent = Me.MdiParent
                frm.Show()

            End If
        End If
    End Sub

    Private Sub CmbWarehoseName_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbWarehoseName.SelectionChangeCommitted
        ' Reloads the batch list for the current item in the chosen warehouse of the current
        ' branch.
        Clsmain.GetBatchNo(CmbItemNo.Text, ModPointOfSales.BranchID, CmbWarehoseName.SelectedValue, CmbBatchNo)
    End Sub

    Private Sub CmbNameSalesman_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbNameSalesman.GotFocus

        ' Stores the salesman before the user changes it, so that SelectedIndexChanged can restore
        ' it.
        SaID = CmbNameSalesman.SelectedValue
    End Sub
    Private Sub CmbNameSalesman_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbNameSalesman.SelectedIndexChanged
        ' Changes are checked only while the invoice is editable and has rows. If any row has
        ' warehouse 0, the previous salesman is restored. Otherwise the new salesman is kept only
        ' when his HisWarhouse value is 0.
        If BtnSave.Enabled = True Then
            If DGVINVOICE.Rows.Count > 0 Then
                If GetWareHouseT() = True Then
                    CmbNameSalesman.SelectedValue = CInt(Val(SaID))
                Else
                    If Clsmain.MaxAccount("SELECT HisWarhouse FROM SalesManInfo where  BranchID=" & BranchID & " and SalesManCode=" & CmbNameSalesman.SelectedValue & "") = 0 Then
                    Else

                        CmbNameSalesman.SelectedValue = CInt(Val(SaID))
                    End If
                End If
            End If

        End If
    End Sub
    ''' <summary>
    ''' Returns True at the first row whose WarehouseID is 0; if reading a cell fails, it returns
    ''' False.
    ''' </summary>
    Public Function GetWareHouseT() As Boolean
        GetWareHouseT = False
        Try
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If row.Cells("WarehouseID").Value = 0 Then
                    GetWareHouseT = True
                    Exit Function
                End If
            Next
        Catch ex As Exception

        End Try
    End Function

    Private Sub BtnBrowseGaid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrowseGaid.Click
        LblGaidNo_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Adds up Quantity over the rows whose UnitID equals ID, so rows of unit "3" with quantities 2
    ''' and 5 give 7. An error returns whatever was summed so far.
    ''' </summary>
    Public Function SumUnit(ByVal ID As String)
        Try
            SumUnit = 0

            For Each row As DataGridViewRow In DGVINVOICE.Rows

                If row.Cells("UnitID").Value = ID Then

                    SumUnit = Val(row.Cells("Quantity").Value) + Val(SumUnit)


                End If

            Next
        Catch ex As Exception

        End Try
    End Function
    Private Sub FillGridUnit()
        Try
            Dim MyTable As New DataTable()
            Dim str As String = ""
            Dim k As String = ""
            ' The MainData rows with MFrmValue 1 supply the codes matched against each row's
            ' UnitID, and the names shown in the label.
            Dim DataAdapter As New SqlClient.SqlDataAdapter("Select MDCode,MName from MainData where MFrmValue= 1", SqlConstring)
            Dim cmdbuilder As New SqlClient.SqlCommandBuilder(DataAdapter)
            MyTable.Clear()
            DataAdapter.Fill(MyTable)
            For iC As Integer = 0 To MyTable.Rows.Count - 1
                k = SumUnit((MyTable.Rows(iC)("MDCode").ToString))

                ' Units with a zero or negative total are left out. Each new unit is put in front,
                ' so the label lists units in reverse table order: code 1 "Box" with 2 and code 2
                ' "Piece" with 5 give "5 Piece" above "2 Box".
                If Val(k) > 0 Then
                    If str = "" Then
                        str = k & " " & MyTable.Rows(iC)("MName").ToString
                    Else
                        str = k & " " & MyTable.Rows(iC)("MName").ToString & vbCrLf & str
                    End If
                End If

            Next
            ' The label is blank when no unit has a positive total; if an error occurs, the label
            ' keeps its old text.
            LblQtyUnit.Text = str

        Catch ex As Exception

        End Try
    End Sub


End Class
