' Handles part of the sales invoice form: it works out a line's unit price and discount when the
' tax-inclusive net amount is edited, and it opens linked documents (journal entry, return,
' receipt, user transaction report) from their number labels behind permission checks. Item-search
' menu actions load a chosen item into the entry controls, and a helper pair totals grid
' quantities per unit for a summary label. The current invoice can also be exported to PDF with
' Crystal Reports and passed to SendSalesInvoiceEmail. The handlers share form state such as
' CmbItemNo, WareID, BranchID and PermissionString. Several handlers swallow exceptions, so a
' failure part-way leaves whatever was already set.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class FrmSalesInvoices
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works backwards from the tax-inclusive line total to a unit price, and runs only while the
    ''' net box is editable; the intermediate values are kept as strings and read back with Val.
    ''' </summary>
    Private Sub TxtNetItems_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtNetItems.Leave
        If TxtNetItems.ReadOnly = False Then
            Dim DiscountNo As String
            Dim PriceWithTax As String
            Dim TaxItems As String
            Dim QtyNo As String
            ' Comparing with False compares with 0, so only a positive quantity is calculated; a
            ' zero or negative quantity sets the price to 0.
            If Val(TxtQty.Text) > False Then
                ShowAmountPercent(TxtDiscountItems.Text)
                ' Math.Round here uses the default banker's rounding, so a value exactly halfway
                ' between two thousandths goes to the even one.
                PriceWithTax = Math.Round(Val(TxtNetItems.Text), 3)
                ' Takes the tax out of the inclusive total as net minus net/(1+rate/100); for
                ' example, net 115 at 15% gives 115 minus 100 = 15.
                TaxItems = Math.Round(Val(PriceWithTax) - (Val(PriceWithTax) / ((Val(TxtTaxPerItem.Text) * 0.01) + 1)), 3)
                DiscountNo = Math.Round(Val(TxtDiscountItems.Text), 3)

                ' Unit price is (net + discount - tax) / qty, which reverses net = price*qty -
                ' discount + tax; net 115, tax 15, discount 0 and qty 2 give 50.
                QtyNo = Math.Round(((Val(PriceWithTax) + Val(DiscountNo) - Val(TaxItems)) / Val(TxtQty.Text)), 3)
                Dim RemDis As String = "0"
                ' If the three-place price no longer gives back the net, the typed discount is
                ' dropped and a small discount is worked out from the rounding instead.
                If Val(PriceWithTax) <> Math.Round(((Val(QtyNo) * Val(TxtQty.Text)) - Val(DiscountNo)) + Val(TaxItems), 3) Then
                    DiscountNo = 0
                    QtyNo = Math.Round(((Val(PriceWithTax) + Val(DiscountNo) - Val(TaxItems)) / Val(TxtQty.Text)), 3)
' Raises the price by 0.001 until price*qty is above the pre-tax amount, and the excess becomes
' the discount. For net 100, tax 0 and qty 3, 33.333 gives -0.001, so the price becomes 33.334 and
' the discount 0.002. The loop ends because each pass adds qty*0.001.
Start:
                    RemDis = Math.Round(((Val(QtyNo) * Val(TxtQty.Text)) - Val(PriceWithTax)) + Val(TaxItems), 3)
                    If Val(RemDis) > False Then
                        TxtPrice.Text = Math.Round(Val(QtyNo), 3)
                        TxtDiscountItems.Text = Math.Round(Val(RemDis), 3)
                    Else
                        QtyNo = Math.Round(Val(QtyNo) + 0.001, 3)
                        GoTo Start
                    End If
                Else
                    TxtPrice.Text = Math.Round(Val(QtyNo), 3)
                End If
            Else
                TxtPrice.Text = 0
            End If
        End If
    End Sub


    ''' <summary>
    ''' Opens the journal entry whose number the label shows as a child of this form's MDI parent;
    ''' "0" means none is linked, and without permission 44 nothing happens.
    ''' </summary>
    Private Sub LblGaidNo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblGaidNo.Click
        If LblGaidNo.Text = "0" Then
            Exit Sub
        Else
            If ClsPer.HasPermission(PermissionString, 44) = True Then
                Dim FrmH As New Accounting.FrmMovementsEntry
                FrmH.GetTypeAddj(0, LblGaidNo.Text)
                FrmH.MdiParent = Me.MdiParent
                FrmH.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the user transaction report for this invoice number with form type 16, only with
    ''' permission 477.
    ''' </summary>
    Private Sub LblUserNo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblUserNo.Click
        If LblUserNo.Text = "0" Then
            Exit Sub
        Else
            If ClsPer.HasPermission(PermissionString, 477) = True Then
                Dim FrmH As New BasicData.FrmReportOfAllTransUser
                FrmH.FrmTypeID = 16
                FrmH.FrmInINo = TxtInvoiceNo.Text
                FrmH.MdiParent = Me.MdiParent
                FrmH.Show()
            End If
        End If
    End Sub

    Private Sub LblReturnInNo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblReturnInNo.Click
        ' GetReturnNo runs first, so the "0" check and the opened form both use whatever number it
        ' leaves in the label.
        GetReturnNo()
        If LblReturnInNo.Text = "0" Then
            Exit Sub
        Else
            If ClsPer.HasPermission(PermissionString, 35) = True Then
                Dim FrmH As New FrmReturnSalesInvoices
                ' A stored "Sales" width other than "0" overrides the return form's own width.
                If Clsmain.GetSizeWForm("Sales") <> "0" Then
                    FrmH.Width = Clsmain.GetSizeWForm("Sales")
                End If
                FrmH.GetTypeAddj(0, LblReturnInNo.Text)
                FrmH.MdiParent = Me.MdiParent
                FrmH.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter moves focus from the note to the sale name box and from there (next handler) to the
    ''' save button; On Error Resume Next ignores any focus failure.
    ''' </summary>
    Private Sub TxtNote_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtNote.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtNameSale.Focus()
        End Select
    End Sub

    Private Sub TxtNameSale_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtNameSale.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnSave.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Reuses the label handler, so the "0" check and permission 44 apply here too.
    ''' </summary>
    Private Sub BtnBrowseGaid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnBrowseGaid.Click
        LblGaidNo_Click(sender, e)
    End Sub

    Private Sub TxtTaxTotal_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTaxTotal.TextChanged

    End Sub

    ''' <summary>
    ''' Same pattern as the return link, refreshing the label with GetReceiNo first and requiring
    ''' permission 354.
    ''' </summary>
    Private Sub LblRecieNo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblRecieNo.Click
        GetReceiNo()
        If LblRecieNo.Text = "0" Then
            Exit Sub
        Else
            If ClsPer.HasPermission(PermissionString, 354) = True Then
                Dim FrmH As New FrmReceiptSalesInvoices
                FrmH.GetTypeAddj(0, LblRecieNo.Text)
                FrmH.MdiParent = Me.MdiParent
                FrmH.Show()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds Quantity and QuantityBouns over the grid rows whose UnitID matches ID; with no rows it
    ''' returns 0, an exception stops the loop and returns the partial total, and the return type is
    ''' not declared, so it is Object.
    ''' </summary>
    Function SumUnit(ByVal ID As String)
        Try
            SumUnit = 0
            For Each iteam As DataGridViewRow In DGVINVOICE.Rows
                If iteam.Cells("UnitID").Value = ID Then
                    SumUnit = Val(iteam.Cells("Quantity").Value) + Val(iteam.Cells("QuantityBouns").Value) + Val(SumUnit)
                End If
            Next
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Builds the per-unit summary for every unit row in MainData with MFrmValue 1, keeping only
    ''' positive totals. Each new line is put in front, so the label lists units in reverse query
    ''' order. For example, A with 3 then B with 5 gives "5 B" above "3 A". An empty grid gives an
    ''' empty label, and any error leaves the label unchanged.
    ''' </summary>
    Private Sub FillGridUnit()
        Try
            Dim DtItem As New DataTable
            Dim No As String = ""
            Dim Units As String
            Units = ""
            Dim SqlDataAdp As New SqlDataAdapter("Select MDCode,MName from MainData where MFrmValue= 1", SqlConstring)
            Dim SqlCommand As New SqlCommandBuilder(SqlDataAdp)
            DtItem.Clear()
            SqlDataAdp.Fill(DtItem)
            For i As Integer = 0 To DtItem.Rows.Count - 1
                Units = SumUnit(DtItem.Rows(i).Item("MDCode").ToString())
                If Val(Units) > False Then
                    If No = "" Then
                        No = Units & " " & DtItem.Rows(i).Item("MName").ToString()
                    Else
                        No = Units & " " & DtItem.Rows(i).Item("MName").ToString() & vbNewLine & No
                    End If
                End If
            Next
            LblQtyUnit.Text = No
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' The unit and warehouse combos are filled before the warehouse is selected, and the batch
    ''' list is built from the selected warehouse before the batch is chosen; in another order the
    ''' selections would find no matching item. Languages other than ar-Sa and en-Us skip the combo
    ''' filling. Using disposes the dialog once its results are read.
    ''' </summary>
    Private Sub MAlterItems_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MAlterItems.Click
        Try
            Using FrmH As New BasicData.FrmSearchItemsAlternative
            FrmH.GETITEMSNO(CmbItemNo.Text)
            FrmH.ShowDialog()
            If FrmH.ItemSearchNo.Trim = "" Then
                CmbItemNo.Focus()
            Else
                CmbItemNo.Text = FrmH.ItemSearchNo
                CmbItemName.Text = FrmH.ItemSearchName
                If currentLanguage = "ar-Sa" Then
                    Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                ElseIf currentLanguage = "en-Us" Then
                    Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                End If
                WareID = FrmH.WareSearchNo
                CmbWarehoseName.SelectedValue = CInt(Val(WareID))
                Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbWarehoseName.SelectedValue, CmbBatchNo)
                CmbBatchNo.SelectedValue = FrmH.BacthSearchNo
                ' The item's tax value from the dialog is multiplied by ProTax before it becomes
                ' the line tax rate.
                TxtTaxPerItem.Text = Val(FrmH.ItemTax) * Val(ProTax)
                TxtQty.Focus()
            End If
            End Using
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Acts only if ItemsNo is non-empty once the dialog closes. It then calls CmbItemNo_Leave to
    ''' load the item as if the user left the box. ItemsNo is cleared afterwards, so a later search
    ''' that picks nothing does not reload the old item.
    ''' </summary>
    Private Sub MSearchItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MSearchItem.Click
        Dim FrmH As New BasicData.FrmSearchItems

        FrmH.GETITEMSNO("SIn", CmbItemNo.Text)
        FrmH.ShowDialog()
        If Not ItemsNo = "" Then
            Me.CmbItemNo.Text = ItemsNo
            Me.CmbItemNo_Leave(sender, e)
            ItemsNo = ""
            Me.CmbUnitName.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Like the alternative search, but the unit, warehouse and batch combos are not refilled, so
    ''' the batch selection only takes effect if the current batch list already holds that value.
    ''' </summary>
    Private Sub MPriceItems_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MPriceItems.Click
        Try
            Dim FrmH As New BasicData.FrmSearchItemsAll
            FrmH.GETITEMSNO("", CmbItemNo.Text)
            FrmH.ShowDialog()
            If FrmH.ItemSearchNo.Trim = "" Then
                CmbItemNo.Focus()
            Else
                CmbItemNo.Text = FrmH.ItemSearchNo
                CmbItemName.Text = FrmH.ItemSearchName
                WareID = FrmH.WareSearchNo
                TxtTaxPerItem.Text = Val(FrmH.ItemTax) * Val(ProTax)
                CmbUnitName.Focus()
                CmbBatchNo.SelectedValue = FrmH.BacthSearchNo
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Has no Handles clause and is called by name. The address comes from the selected customer's
    ''' record when the customer value is non-zero, otherwise from the points record for NewCardNo.
    ''' An empty address shows a message and stops.
    ''' </summary>
    Private Sub BtnSendEmail_Click()
        Try
            Dim EMail As String = ""
            If CmbNameCustomers.SelectedValue <> 0 Then
                EMail = Clsmain.GetEnter6("ProviderCustomers", "EMail", "ProviderCustomerID", CmbNameCustomers.SelectedValue, "BranchID", BranchID)
            Else
                EMail = Clsmain.GetEnter4("CustomersPoints", "PoCustomerEmail", "PoCustomerCardNo", NewCardNo)
            End If
            If EMail = "" Then
                MessageBox.Show(Clsmain.GetMsg("SelectEmailCustomer"), Clsmain.GetMsg("HeaderRepN"))
                Exit Sub
            End If
            Dim StrSql As String = ""
            Dim srpath As String
            Dim strDestPath As String
            Dim sqlConnObj As New SqlClient.SqlConnection
            Dim sqlDataAdp As SqlClient.SqlDataAdapter
            Dim sqlDataAdpCom As SqlClient.SqlDataAdapter
            Dim DsReportData As New Reports.DSReport
            sqlConnObj.ConnectionString = SqlConstring

            ' Invoice detail rows for TxtID, ordered by ID, go into a DataTable named after the
            ' view.
            StrSql = "Select InvNo as InvoiceID,* from ViewAllInvoice_InvoiceDetails where InvoiceCode=@InvoiceCode Order By ID"
            sqlDataAdp = New SqlClient.SqlDataAdapter(StrSql, sqlConnObj)
            sqlDataAdp.SelectCommand.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
            sqlDataAdp.Fill(DsReportData, "ViewAllInvoice_InvoiceDetails")

            ' Branch values take precedence over company data: phone and fax have the branch's
            ' appended, the image is the branch's when not NULL, and the VAT number is the
            ' company's only when the branch's is an empty string. Under SQL Server's default NULL
            ' handling, a NULL branch phone or fax makes that whole column NULL.
            StrSql = "SELECT CompanyCode,CountryID,CityID,Phone +' - '+ (Select BWPhone from BranchsAndWarehouse where BWCode=@BranchID) as Phone,Fax +' - ' +(Select BWFax from BranchsAndWarehouse where BWCode=@BranchID) as Fax,Emails,PBox,Case when (Select BWImage from BranchsAndWarehouse where BWCode=@BranchID) IS NOT Null then (Select BWImage from BranchsAndWarehouse where BWCode=@BranchID) else CIImage End  as CIImage,CityNameArb,CityNameEng,CINameArb,CINameEng as CINameEng,CIAddressEng,CConNameEng,CConNameArb,CIAddressArb,Case When (Select BWVatNo from BranchsAndWarehouse where BWCode=@BranchID)='' then CIVATNo else (Select BWVatNo from BranchsAndWarehouse where BWCode=@BranchID) End as CIVATNo FROM ViewCompanyData"
            sqlDataAdpCom = New SqlClient.SqlDataAdapter(StrSql, sqlConnObj)
            sqlDataAdpCom.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
            sqlDataAdpCom.Fill(DsReportData, "ViewCompanyData")

            srpath = ""
            srpath = Application.StartupPath & "\SalesInvoicesPdf.rpt"
            Report.Load(srpath)
            Report.SetDataSource(DsReportData)
            paramFields = Report.DataDefinition.ParameterFields
            SetParameter(paramFields, "Per", 1)
            If currentLanguage = "ar-Sa" Then
                ' Per1 gets the tafketArb or tafketEng result for the net total, chosen by
                ' language; any other language leaves Per1 unset.
                SetParameter(paramFields, "Per1", Clsmain.tafketArb(Clsmain.GetDis(TxtNet.Text), CurrName, PartCurr))
            ElseIf currentLanguage = "en-Us" Then
                SetParameter(paramFields, "Per1", Clsmain.tafketEng(Clsmain.GetDis(TxtNet.Text), CurrName, PartCurr))
            End If

            SetParameter(paramFields, "Per2", 0)
            SetParameter(paramFields, "Per3", 0)

            ' Each optional parameter has its own empty Try, so failing to set one does not stop
            ' the others or the export.
            Try
                SetParameter(paramFields, "User", UserNameEnter)
            Catch sqlex As Exception
            End Try
            Try
                SetParameter(paramFields, "CopyNo", LblCopyNo.Text)
            Catch sqlex As Exception
            End Try
            Try
                SetParameter(paramFields, "CO", True)
            Catch sqlex As Exception
            End Try
            Try
                SetParameter(paramFields, "PerBal", Val(Clsmain.GetDisNo(LblCustomerBalance.Text)))
            Catch sqlex As Exception
            End Try

            Try
                SetParameter(paramFields, "DeP", Val(Price3D))
            Catch sqlex As Exception
            End Try

            Dim DiskOpts As New DiskFileDestinationOptions
            Dim PdfRtfWordOpts As New PdfRtfWordFormatOptions

            ' The export folder is created on demand. The file name is built from the branch code
            ' and invoice number, so exporting the same invoice again targets the same path.
            If Not System.IO.Directory.Exists("C:\DocPdf") Then
                System.IO.Directory.CreateDirectory("C:\DocPdf")
            End If

            strDestPath = "C:\DocPdf\SalesInvoiceNo" & BranchCodeNo & "-" & TxtInvoiceNo.Text & ".pdf"
            DiskOpts.DiskFileName = strDestPath

            With Report.ExportOptions
                .ExportDestinationType = ExportDestinationType.DiskFile
                .ExportFormatType = ExportFormatType.PortableDocFormat
                .DestinationOptions = DiskOpts
                .FormatOptions = PdfRtfWordOpts
            End With

            Report.Export()
            ' Runs only after a successful export. Any failure above is shown to the user and no
            ' mail is sent.
            SendSalesInvoiceEmail(strDestPath, EMail)
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
    End Sub
End Class
