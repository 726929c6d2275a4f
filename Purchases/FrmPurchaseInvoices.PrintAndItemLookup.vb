' Prints the current purchase invoice, either through an on-screen report window or straight to a
' printer. It also turns what the user types into the item number or item name box into a full
' item line: name, units, warehouses, batch and tax. Printing builds a dataset from
' ViewAllInvoice_InvoiceDetails, picks the report file by currentLanguage and passes the net
' amount in words. Afterwards it records the copy count and decides again whether the print button
' stays enabled. The Leave handlers try an exact Items match first, then a unit barcode or batch
' number, then a search dialog, and finally offer to create a new item. The form state they share
' includes BranchID, ProTax, WarehousePosID and currentLanguage.
Imports BasicData
Imports System.Data.SqlClient
Imports Classes
Imports Accounting
Imports Reports
Partial Public Class FrmPurchaseInvoices
    Inherits System.Windows.Forms.Form

#Region "Print Invoices"
    ''' <summary>
    ''' Prints the current invoice. When ChprintPurchases is "True" or Chprintinvoice is "False", it
    ''' opens the on-screen report. Any other pair of registry values, including empty ones, sends
    ''' the invoice straight to the printer. Any exception ends the method with a message.
    ''' </summary>
    Public Function BTNPRINTED()
        Try
            Dim sqlcomstr As String = ""
            Dim rptds As New DSReport
            Dim RptFilePath As String = ""
            Dim Rpt As FrmMainReport
            ' The copy counter goes up before any printing is attempted. The outer Catch lowers it
            ' again, so 2 becomes 3 and a failed print brings it back to 2.
            LblCopyNo.Text = Val(LblCopyNo.Text) + 1
            ' The button stays disabled for the whole print. It is enabled again after success or
            ' in the Catch, and may then be disabled again by the permission check below.
            Me.BtnPrint.Enabled = False
            If Clsmain.GetRegValue(Clsmain.GetApplicationName, "ChprintPurchases") = "True" Or Clsmain.GetRegValue(Clsmain.GetApplicationName, "Chprintinvoice") = "False" Then
                ' Long.Parse throws on an empty or non-numeric TxtID. The outer Catch then ends
                ' the method before the report is shown.
                sqlcomstr = "Select InvNo as InvoiceID ,* from ViewAllInvoice_InvoiceDetails where InvoiceCode=" & Long.Parse(TxtID.Text).ToString() & " Order By ID"
                Dim RpPath As String = ""
                Dim Clrpt As New ClsReport
                If currentLanguage = "ar-Sa" Then
                    RpPath = Application.StartupPath & "\PurchasesInvoices.rpt"
                ElseIf currentLanguage = "en-Us" Then
                    RpPath = Application.StartupPath & "\PurchasesInvoicesEng.rpt"
                End If
                ' ClsReport gets the query, the empty dataset, the report path and the table name.
                ' FrmMainReport then receives the copy number and a code, and shows the report.
                Clrpt.SetvaluesForReport(sqlcomstr, rptds, RpPath, "ViewAllInvoice_InvoiceDetails")
                Rpt = New FrmMainReport()
                Rpt.CopyNo = Val(LblCopyNo.Text)
                ' RptFilePath holds a code here, not a path. It is "2" when ChprintPurchases is
                ' "True", and "14" when this branch was reached only because Chprintinvoice is
                ' "False".
                If Clsmain.GetRegValue(Clsmain.GetApplicationName, "ChprintPurchases") = "True" Then
                    RptFilePath = "2"
                Else
                    RptFilePath = "14"
                End If
                ' The amount in words is built by passing TxtNet through GetDis and then tafketArb
                ' or tafketEng with CurrName and PartCurr. The third GetValueHi argument is False
                ' when TxtNet is masked with "*" and True otherwise. The same rule sets the CO
                ' parameter in the printer branch.
                If TxtNet.PasswordChar = "*" Then
                    If currentLanguage = "ar-Sa" Then
                        Rpt.GetValueHi(RptFilePath, Clsmain.tafketArb(Clsmain.GetDis(TxtNet.Text), CurrName, PartCurr), False)
                    ElseIf currentLanguage = "en-Us" Then
                        Rpt.GetValueHi(RptFilePath, Clsmain.tafketEng(Clsmain.GetDis(TxtNet.Text), CurrName, PartCurr), False)
                    End If
                Else
                    If currentLanguage = "ar-Sa" Then
                        Rpt.GetValueHi(RptFilePath, Clsmain.tafketArb(Clsmain.GetDis(TxtNet.Text), CurrName, PartCurr), True)
                    ElseIf currentLanguage = "en-Us" Then
                        Rpt.GetValueHi(RptFilePath, Clsmain.tafketEng(Clsmain.GetDis(TxtNet.Text), CurrName, PartCurr), True)
                    End If
                End If
                Rpt.Show()
            Else
                ' The direct-print branch fills its own dataset with two tables: the invoice lines
                ' and the company header data.
                Dim Con As New SqlConnection
                Con.ConnectionString = SqlConstring
                Dim cmdDset As SqlDataAdapter
                Dim cmdDset2 As SqlDataAdapter
                ' Here the invoice code goes in as a parameter carrying TxtID text as typed; it is
                ' not parsed with Long.Parse as in the report branch.
                sqlcomstr = "Select InvNo as InvoiceID ,* from ViewAllInvoice_InvoiceDetails where InvoiceCode=@InvoiceCode Order By ID"
                cmdDset = New SqlDataAdapter(sqlcomstr, Con)
                cmdDset.SelectCommand.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
                ' SqlDataAdapter.Fill opens the closed connection itself and closes it again when
                ' done.
                cmdDset.Fill(rptds, "ViewAllInvoice_InvoiceDetails")
                ' Phone and fax join the company value and the BranchID branch value with " - ".
                ' The image is the branch image when it is not NULL, otherwise CIImage. The VAT
                ' number is CIVATNo when the branch's BWVatNo equals '', otherwise the branch
                ' value.
                sqlcomstr = "SELECT CompanyCode,CountryID,CityID,Phone +' - '+ (Select BWPhone from BranchsAndWarehouse where BWCode=" & BranchID & ") as Phone,Fax +' - ' +(Select BWFax from BranchsAndWarehouse where BWCode=" & BranchID & ") as Fax,Emails,PBox,Case when (Select BWImage from BranchsAndWarehouse where BWCode=" & BranchID & ") IS NOT Null then (Select BWImage from BranchsAndWarehouse where BWCode=" & BranchID & ") else CIImage End  as CIImage,CityNameArb,CityNameEng,CINameArb,CINameEng as CINameEng,CIAddressEng,CConNameEng,CConNameArb,CIAddressArb,Case When (Select BWVatNo from BranchsAndWarehouse where BWCode=" & BranchID & ")='' then CIVATNo else (Select BWVatNo from BranchsAndWarehouse where BWCode=" & BranchID & ") End as CIVATNo FROM ViewCompanyData"
                cmdDset2 = New SqlDataAdapter(sqlcomstr, Con)
                cmdDset2.Fill(rptds, "ViewCompanyData")
                Dim rptfilepath2 As String = ""
                If currentLanguage = "ar-Sa" Then
                    rptfilepath2 = Application.StartupPath & "\PurchasesInvoices.rpt"
                ElseIf currentLanguage = "en-Us" Then
                    rptfilepath2 = Application.StartupPath & "\PurchasesInvoicesEng.rpt"
                End If
                ' Report and paramFields are fields outside this method. The report is loaded
                ' again on each print, so parameters from an earlier print are set anew.
                Report.Load(rptfilepath2)
                Report.SetDataSource(rptds)
                paramFields = Report.DataDefinition.ParameterFields
                ' Per is always 1 here. Per and Per1 sit outside the inner Try blocks, so a
                ' failure while setting them goes to the outer Catch and rolls back the copy
                ' count.
                SetParameter(paramFields, "Per", 1)
                If currentLanguage = "ar-Sa" Then
                    SetParameter(paramFields, "Per1", Clsmain.tafketArb(Clsmain.GetDis(TxtNet.Text), CurrName, PartCurr))
                ElseIf currentLanguage = "en-Us" Then
                    SetParameter(paramFields, "Per1", Clsmain.tafketEng(Clsmain.GetDis(TxtNet.Text), CurrName, PartCurr))
                End If
                ' Each of the following parameters is set in its own Try with an empty Catch. An
                ' exception while setting one is ignored, and printing carries on with the rest.
                Try
                    SetParameter(paramFields, "User", UserNameEnter)
                Catch ex As Exception
                End Try
                Try
                    If TxtNet.PasswordChar = "*" Then
                        SetParameter(paramFields, "CO", False)
                    Else
                        SetParameter(paramFields, "CO", True)
                    End If
                Catch ex As Exception
                End Try
                Try
                    SetParameter(paramFields, "CopyNo", LblCopyNo.Text)
                Catch ex As Exception
                End Try
                Try
                    SetParameter(paramFields, "DeP", Val(Price3D))
                Catch ex As Exception
                End Try
                ' The printer name comes from the printinvoice registry value. The paper size is
                ' looked up for that printer under the name "lanmebex".
                Report.PrintOptions.PrinterName = Clsmain.GetRegValue(Clsmain.GetApplicationName, "printinvoice")
                Report.PrintOptions.PaperSize = Clsmain.GetPapersizeID(Report.PrintOptions.PrinterName.ToString, "lanmebex")
                ' Prints one collated copy; start and end page 0 ask for all pages.
                Report.PrintToPrinter(1, True, 0, 0)
            End If
            ' This runs after either branch succeeds. In the report branch Rpt.Show does not wait,
            ' so the copy is recorded once the window opens, not when the user prints from it.
            Clsmain.UpdateCopayInNo(Me.TxtInvoiceNo.Text, BranchID, "12")
            Me.BtnPrint.Enabled = True
            ' Without permission 785, any positive copy count disables the button. A first print
            ' takes the count from 0 to 1, so that user cannot reprint.
            If ClsPer.HasPermission(PermissionString, 785) = False Then
                If Val(Me.LblCopyNo.Text) > 0 Then
                    Me.BtnPrint.Enabled = False
                End If
            End If
        Catch ex As Exception
            ' This undoes the increment made at the start, so only successful prints are counted.
            LblCopyNo.Text = Val(LblCopyNo.Text) - 1
            Me.BtnPrint.Enabled = True
            MessageBox.Show(ex.Message)
        End Try
    End Function
#End Region
    ''' <summary>
    ''' Handles TxtInvoiceNo. Enter (13), Backspace (8), code 0 and numeric characters pass; any
    ''' other key is swallowed by setting Handled. For example "7" passes and "a" is blocked.
    ''' </summary>
    Private Sub TxtAdjuNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtInvoiceNo.KeyPress
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' When Ty is "0", CmbItemNo text is matched against UnitBarcode; any other Ty matches BatchNo.
    ''' Both searches are limited to the current BranchID. The function returns True only when a row
    ''' is found and every field below is filled. A missing row, or an exception raised earlier,
    ''' leaves it False because the empty Catch swallows the error.
    ''' </summary>
    Public Function GetBarcodeUnitItems(ByVal Ty As String) As Boolean
        Dim con1 As New SqlConnection
        Dim DRead As SqlDataReader = Nothing
        Try
            GetBarcodeUnitItems = False
            con1.ConnectionString = SqlConstring
            Dim cmd3 As New SqlCommand
            cmd3.Connection = con1
            con1.Open()
            If Ty = "0" Then
                cmd3.CommandText = "SELECT ItemID,ItemName,ItemNameEng,UnitID,BatchNo,AmountVan FROM ViewIndexOfItems WHERE  UnitBarcode=@ItemCode and BranchID=" & BranchID & ""
            Else
                cmd3.CommandText = "SELECT ItemID,ItemName,ItemNameEng,UnitID,BatchNo,AmountVan FROM ViewIndexOfItems WHERE  BatchNo=@ItemCode and BranchID=" & BranchID & ""
            End If
            cmd3.Parameters.AddWithValue("@ItemCode", Me.CmbItemNo.Text)
            DRead = cmd3.ExecuteReader
            If DRead.Read = True Then
                ' The scanned code is replaced by the ItemID, so the fill calls below are keyed on
                ' the item, not the barcode. The query parameter already holds the old text.
                Me.CmbItemNo.Text = DRead("ItemID").ToString
                If currentLanguage = "ar-Sa" Then
                    Me.CmbItemName.Text = DRead("ItemName").ToString
                    Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", Me.CmbItemNo.Text, "BranchID", BranchID, "Qty", Me.CmbUnitName)
                    Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", Me.CmbItemNo.Text, "BranchID", BranchID, Me.CmbWarehoseName)
                ElseIf currentLanguage = "en-Us" Then
                    Me.CmbItemName.Text = DRead("ItemNameEng").ToString
                    Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", Me.CmbItemNo.Text, "BranchID", BranchID, "Qty", Me.CmbUnitName)
                    Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", Me.CmbItemNo.Text, "BranchID", BranchID, Me.CmbWarehoseName)
                End If
                ' Tax per item is AmountVan times ProTax, both read through Val. For example "15"
                ' and "1" give 15, and a non-numeric value gives 0.
                Me.TxtTaxPerItem.Text = Val(DRead("AmountVan").ToString) * Val(ProTax)
                ' The unit is selected only after FILLCOMBOBOXUNIT8 has loaded the list, so the
                ' UnitID can match a loaded row.
                Me.CmbUnitName.SelectedValue = CInt(Val(DRead("UnitID").ToString))
                ' When a fixed POS warehouse is set, the warehouse box is locked to it, whatever
                ' list was just loaded.
                If Not WarehousePosID = "0" Then
                    Me.CmbWarehoseName.Enabled = False
                    Me.CmbWarehoseName.SelectedValue = WarehousePosID
                End If
                ' The batch list depends on the item and the selected warehouse, so it is filled
                ' after the warehouse is settled. Only then is the row's BatchNo selected.
                Clsmain.GetBatchNo(Me.CmbItemNo.Text, BranchID, Me.CmbWarehoseName.SelectedValue, Me.CmbBatchNo)
                Me.CmbBatchNo.SelectedValue = DRead("BatchNo").ToString
                GetBarcodeUnitItems = True
            End If
            ' Finally repeats these closes so they also run after an exception. Closing an already
            ' closed reader or connection does not throw.
            DRead.Close()
            con1.Close()
        Catch ex As Exception
        Finally
            If DRead IsNot Nothing Then DRead.Close()
            con1.Close()
        End Try
    End Function
    ''' <summary>
    ''' Item codes are typed with an English keyboard layout. A failure to switch is ignored.
    ''' </summary>
    Private Sub CmbItemNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemNo.GotFocus
        Try
            SetKeyboardLanguage("en")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Resolution order: an exact ItemID in Items, then a unit barcode or batch number, then the
    ''' search dialog, then an offer to add a new item. Each path that settles an item ends with the
    ''' unit commit handler, and most also call the warehouse one, so the dependent fields refresh.
    ''' </summary>
    Private Sub CmbItemNo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemNo.Leave
        Try
            If Not Me.CmbItemNo.Text.Trim = "" Then
                GetPerPro()
                Dim NameOfItem As String = ""
                If currentLanguage = "ar-Sa" Then
                    NameOfItem = Clsmain.GetEnter4("Items", "ItemName", "ItemID", Me.CmbItemNo.Text)
                ElseIf currentLanguage = "en-Us" Then
                    NameOfItem = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", Me.CmbItemNo.Text)
                End If
                ' An empty name means the text is not an ItemID, so it is tried as a barcode.
                If NameOfItem = "" Then
                    ' When GetUnitBarcode returns 1, the unit barcode lookup runs and the unit
                    ' commit follows whatever the lookup returned. Otherwise a batch number lookup
                    ' runs, and the commit happens only if it succeeds.
                    If Clsmain.GetUnitBarcode(Me.CmbItemNo.Text) = 1 Then
                        GetBarcodeUnitItems("0")
                        CmbUnitName_SelectionChangeCommitted(sender, e)
                    Else
                        If Me.GetBarcodeUnitItems("1") Then
                            CmbUnitName_SelectionChangeCommitted(sender, e)
                        Else
                            ' The search dialog is seeded with the typed code as its second
                            ' argument and waits until the user closes it.
                            Dim FrmSearch As New FrmSearchItemsAll
                            FrmSearch.GETITEMSNO("", Me.CmbItemNo.Text)
                            FrmSearch.ShowDialog()
                            If FrmSearch.ItemSearchNo.Trim = "" Then
                                Me.CmbItemNo.Focus()
                            Else
                                Me.CmbItemNo.Text = FrmSearch.ItemSearchNo
                                Me.CmbItemName.Text = FrmSearch.ItemSearchName
                                Me.CmbItemNo.Focus()
                                ' Values are taken from the dialog. This path moves focus to the
                                ' unit box instead of calling the commit handlers.
                                Me.CmbWarehoseName.SelectedValue = CInt(Val(FrmSearch.WareSearchNo))
                                Me.TxtTaxPerItem.Text = Val(FrmSearch.ItemTax) * Val(ProTax)
                                Me.CmbUnitName.Focus()
                                Me.CmbBatchNo.SelectedValue = FrmSearch.BacthSearchNo
                            End If
                            ' This compares the untrimmed value. Only an exactly empty result
                            ' leads to the new-item offer; a blank of spaces only refocuses above.
                            If FrmSearch.ItemSearchNo = "" Then
                                ' Permission 125 is required before the offer to create the item
                                ' is shown. Without it nothing more happens.
                                If ClsPer.HasPermission(PermissionString, 125) Then

                                    If MessageBox.Show(Clsmain.GetMsg("CmbItemNameNotN") & vbNewLine & Clsmain.GetMsg("AddItemsNewN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                                        ItemsNo = Me.CmbItemNo.Text
                                        Dim frmitmesNew As New FrmNewItems
                                        frmitmesNew.ItemAddNo = ItemsNo
                                        frmitmesNew.ShowDialog()
                                        ' Both item combo sources are reloaded only when the
                                        ' new-item form returns a number, so a new item can appear
                                        ' in them. The number is copied into CmbItemNo either way.
                                        If Not frmitmesNew.ItemAddNo = "" Then
                                            Clsmain.FillDataSetItems(Me.CmbItemName, Nothing, "0")
                                            Clsmain.FillDataSetItems(Me.CmbItemNo, Nothing, "1")
                                        End If
                                        Me.CmbItemNo.Text = frmitmesNew.ItemAddNo
                                        If currentLanguage = "ar-Sa" Then
                                            Me.CmbItemName.Text = Clsmain.GetEnter4("Items", "ItemName", "ItemID", Me.CmbItemNo.Text)
                                            Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", Me.CmbItemNo.Text, "BranchID", BranchID, "Qty", Me.CmbUnitName)
                                        ElseIf currentLanguage = "en-Us" Then
                                            Me.CmbItemName.Text = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", Me.CmbItemNo.Text)
                                            Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", Me.CmbItemNo.Text, "BranchID", BranchID, "Qty", Me.CmbUnitName)
                                        End If
                                        Me.TxtTaxPerItem.Text = Val(Clsmain.GetEnter4("Items", "AmountVan", "ItemID", Me.CmbItemNo.Text)) * Val(ProTax)
                                        CmbUnitName_SelectionChangeCommitted(sender, e)
                                        If Not WarehousePosID = "0" Then
                                            Me.CmbWarehoseName.Enabled = False
                                            Me.CmbWarehoseName.SelectedValue = WarehousePosID
                                        End If
                                        ' The warehouse commit runs after the unit commit and
                                        ' after any fixed POS warehouse has been applied.
                                        CmbWarehoseName_SelectionChangeCommitted(sender, e)
                                    Else
                                        ' When the user declines, both boxes are cleared and focus
                                        ' returns so a new code can be typed.
                                        Me.CmbItemNo.Text = ""
                                        Me.CmbItemName.Text = ""
                                        Me.CmbItemNo.Focus()
                                    End If
                                End If
                            End If
                        End If
                    End If
                Else
                    ' On an exact match the name is known already; the tax, units and warehouses
                    ' are loaded for the ItemID.
                    Me.CmbItemName.Text = NameOfItem
                    Me.TxtTaxPerItem.Text = Val(Clsmain.GetEnter4("Items", "AmountVan", "ItemID", Me.CmbItemNo.Text)) * Val(ProTax)
                    If currentLanguage = "ar-Sa" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", Me.CmbItemNo.Text, "BranchID", BranchID, "Qty", Me.CmbUnitName)
                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", Me.CmbItemNo.Text, "BranchID", BranchID, Me.CmbWarehoseName)
                    ElseIf currentLanguage = "en-Us" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", Me.CmbItemNo.Text, "BranchID", BranchID, "Qty", Me.CmbUnitName)
                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", Me.CmbItemNo.Text, "BranchID", BranchID, Me.CmbWarehoseName)
                    End If
                    If Not WarehousePosID = "0" Then
                        Me.CmbWarehoseName.Enabled = False
                        Me.CmbWarehoseName.SelectedValue = WarehousePosID
                    End If
                    CmbUnitName_SelectionChangeCommitted(sender, e)
                    CmbWarehoseName_SelectionChangeCommitted(sender, e)
                End If
            End If
        Catch ex As Exception
        End Try
        Exit Sub
    End Sub

    ''' <summary>
    ''' The keyboard layout follows the interface language, so names are typed in the matching
    ''' script.
    ''' </summary>
    Private Sub CmbItemName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then
            SetKeyboardLanguage("ar-SA")
        ElseIf currentLanguage = "en-Us" Then
            SetKeyboardLanguage("en")
        End If
    End Sub
    ''' <summary>
    ''' This mirrors CmbItemNo_Leave, but resolves a name to an ItemID by swapping the GetEnter4
    ''' columns. It has no barcode step and no new-item offer.
    ''' </summary>
    Private Sub CmbItemName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemName.Leave
        Try
            If Not Me.CmbItemName.Text = "" Then
                GetPerPro()
                Dim NO As String = ""
                If currentLanguage = "ar-Sa" Then
                    NO = Clsmain.GetEnter4("Items", "ItemID", "ItemName", Me.CmbItemName.Text)
                ElseIf currentLanguage = "en-Us" Then
                    NO = Clsmain.GetEnter4("Items", "ItemID", "ItemNameEng", Me.CmbItemName.Text)
                End If
                If NO = "" Then
                    Dim FrmSearch As New FrmSearchItemsAll
                    ' Here the typed name is passed as the first argument and the code is left
                    ' empty.
                    FrmSearch.GETITEMSNO(Me.CmbItemName.Text, "")
                    FrmSearch.ShowDialog()
                    If FrmSearch.ItemSearchNo.Trim = "" Then
                        Me.CmbItemName.Focus()
                    Else
                        Me.CmbItemNo.Text = FrmSearch.ItemSearchNo
                        Me.CmbItemName.Text = FrmSearch.ItemSearchName
                        Me.CmbItemNo.Focus()
                        Me.CmbWarehoseName.SelectedValue = CInt(Val(FrmSearch.WareSearchNo))
                        Me.TxtTaxPerItem.Text = Val(FrmSearch.ItemTax) * Val(ProTax)
                        Me.CmbUnitName.Focus()
                        Me.CmbBatchNo.SelectedValue = FrmSearch.BacthSearchNo
                    End If
                Else
                    Me.CmbItemNo.Text = NO
                    ' Only the unit list is filled on this path; the warehouse box keeps its
                    ' current list before the two commit handlers run.
                    Me.TxtTaxPerItem.Text = Val(Clsmain.GetEnter4("Items", "AmountVan", "ItemID", Me.CmbItemNo.Text)) * Val(ProTax)

                    If currentLanguage = "ar-Sa" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", Me.CmbItemNo.Text, "BranchID", BranchID, "Qty", Me.CmbUnitName)
                    ElseIf currentLanguage = "en-Us" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", Me.CmbItemNo.Text, "BranchID", BranchID, "Qty", Me.CmbUnitName)
                    End If

                    If Not WarehousePosID = "0" Then
                        Me.CmbWarehoseName.Enabled = False
                        Me.CmbWarehoseName.SelectedValue = WarehousePosID
                    End If
                    CmbUnitName_SelectionChangeCommitted(sender, e)
                    CmbWarehoseName_SelectionChangeCommitted(sender, e)
                End If
            End If
        Catch ex As Exception
        End Try

    End Sub

End Class
