' Prints the open quotation and fills the item-entry controls from whatever code the user types.
' BTNPRINTED reads two registry flags to pick a path. One path passes a query to ClsReport and
' opens FrmMainReport. The other fills DSReport with SqlDataAdapter, loads a Crystal report, sets
' its parameters and sends it straight to the printer. CmbItemNo_Leave resolves a typed code in
' order: item ID, then unit barcode or batch number through GetBarcodeUnitItems, then a search
' dialog; it then fills the unit, warehouse and batch combos and fires their change handlers.
' currentLanguage ("ar-Sa" or "en-Us") chooses the name columns, keyboard layout and report file,
' and BranchID limits every lookup.
Imports Classes
Imports BasicData
Imports Accounting
Imports Reports
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class FrmQuotations
    Inherits System.Windows.Forms.Form

#Region "Define Form Variable"

#End Region

#Region "Print Quotation"
    Public Function BTNPRINTED()
        Try
            Dim result As String = "", MySQL As String = ""
            Dim CR As New DSReport
            Dim frmMainReport As New FrmMainReport()
            Dim ReportName As String = ""
            ' Uses Or rather than OrElse, so both registry values are read. The flags
            ' "False"/"True" send the print to the printer; any other mix opens the preview form.
            Dim NewReport As Boolean = (Clsmain.GetRegValue(Clsmain.GetApplicationName(), "ChprintQuotation") = "True") Or (Clsmain.GetRegValue(Clsmain.GetApplicationName(), "Chprintinvoice") = "False")
            If NewReport Then
                ' A non-numeric TxtID throws here, and the outer Catch shows the message. A parsed
                ' value is rewritten in invariant form (" 0042" becomes "42") before it is joined
                ' into the SQL text.
                Dim InvoiceKey As String = InvoiceCodeLiteral()
                ' When IsValisProPrint returns "1", the user chooses whether joined product items
                ' print. No adds the ProductItem='0' filter; Yes keeps every detail row.
                If IsValisProPrint() = "1" Then
                    result = MessageBox.Show(Clsmain.GetMsg("ItemJoinPrint"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If result = MsgBoxResult.Yes Then
                        MySQL = "Select InvNo as InvoiceID ,* from ViewAllInvoice_InvoiceDetails where InvoiceCode=" & InvoiceKey & " Order By ID"
                    Else
                        MySQL = "Select InvNo as InvoiceID ,* from ViewAllInvoice_InvoiceDetails where InvoiceCode=" & InvoiceKey & " and ProductItem='0' Order By ID"
                    End If
                Else
                    MySQL = "Select InvNo as InvoiceID ,* from ViewAllInvoice_InvoiceDetails where InvoiceCode=" & InvoiceKey & " Order By ID"
                End If
                Dim RPath As String = ""
                Dim newRep As New ClsReport
                ' Only the two known language codes set a report path, so any other value leaves
                ' RPath empty.
                If currentLanguage = "ar-Sa" Then
                    RPath = Application.StartupPath() & "\Quotations.rpt"
                ElseIf currentLanguage = "en-Us" Then
                    RPath = Application.StartupPath() & "\QuotationsEng.rpt"
                End If
                newRep.SetvaluesForReport(MySQL, CR, RPath, "ViewAllInvoice_InvoiceDetails")
                ' The report identifier depends only on the quotation flag. It is "2" when
                ' ChprintQuotation is "True" and "14" otherwise.
                If Clsmain.GetRegValue(Clsmain.GetApplicationName(), "ChprintQuotation") = "True" Then
                    ReportName = "2"
                Else
                    ReportName = "14"
                End If
                ' When TxtNet is masked with "*", the last argument is False. The same rule feeds
                ' the "CO" parameter in the direct-print path. The words text comes from tafketArb
                ' or tafketEng, applied to GetDis of the net total with CurrName and PartCurr.
                If TxtNet.PasswordChar = "*" Then
                    If currentLanguage = "ar-Sa" Then
                        frmMainReport.GetValueHi(ReportName, Clsmain.tafketArb(Clsmain.GetDis(TxtNet.Text), CurrName, PartCurr), False)
                    ElseIf currentLanguage = "en-Us" Then
                        frmMainReport.GetValueHi(ReportName, Clsmain.tafketEng(Clsmain.GetDis(TxtNet.Text), CurrName, PartCurr), False)
                    End If
                Else
                    If currentLanguage = "ar-Sa" Then
                        frmMainReport.GetValueHi(ReportName, Clsmain.tafketArb(Clsmain.GetDis(TxtNet.Text), CurrName, PartCurr), True)
                    ElseIf currentLanguage = "en-Us" Then
                        frmMainReport.GetValueHi(ReportName, Clsmain.tafketEng(Clsmain.GetDis(TxtNet.Text), CurrName, PartCurr), True)
                    End If
                End If
                frmMainReport.Show()
            Else
                ' The button stays disabled while the report is built and printed. It is
                ' re-enabled after the update call below or in the Catch block.
                BtnPrint.Enabled = False
                Dim da As SqlClient.SqlDataAdapter
                Dim Conn As New SqlClient.SqlConnection
                Conn.ConnectionString = SqlConstring
                If IsValisProPrint() = "1" Then
                    result = MessageBox.Show(Clsmain.GetMsg("ItemJoinPrint"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If result = MsgBoxResult.Yes Then
                        MySQL = "Select InvNo as InvoiceID ,* from ViewAllInvoice_InvoiceDetails where InvoiceCode=@InvoiceCode Order By ID"
                    Else
                        MySQL = "Select InvNo as InvoiceID ,* from ViewAllInvoice_InvoiceDetails where InvoiceCode=@InvoiceCode and ProductItem='0' Order By ID"
                    End If
                Else
                    MySQL = "Select InvNo as InvoiceID ,* from ViewAllInvoice_InvoiceDetails where InvoiceCode=@InvoiceCode Order By ID"
                End If
                da = New SqlClient.SqlDataAdapter(MySQL, Conn)
                ' In this path the raw TxtID text is bound as a parameter instead of being parsed
                ' first.
                da.SelectCommand.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
                da.Fill(CR, "ViewAllInvoice_InvoiceDetails")
                'Company
                MySQL = "SELECT CompanyCode,CountryID,CityID,Phone +' - '+ (Select BWPhone from BranchsAndWarehouse where BWCode=" & BranchID & ") as Phone,Fax +' - ' +(Select BWFax from BranchsAndWarehouse where BWCode=" & BranchID & ") as Fax,Emails,PBox," _
                    & "Case when (Select BWImage from BranchsAndWarehouse where BWCode=" & BranchID & ") IS NOT Null " _
                    & "then (Select BWImage from BranchsAndWarehouse where BWCode=" & BranchID & ") " _
                    & "else CIImage End  as CIImage,CityNameArb,CityNameEng,CINameArb,CINameEng as CINameEng,CIAddressEng,CConNameEng,CConNameArb,CIAddressArb," _
                    & "Case When (Select BWVatNo from BranchsAndWarehouse where BWCode=" & BranchID & ")='' then CIVATNo " _
                    & "else (Select BWVatNo from BranchsAndWarehouse where BWCode=" & BranchID & ") End as CIVATNo" _
                    & " FROM ViewCompanyData"
                ' The company row merges branch data into the company data. The branch phone and
                ' fax are appended after " - ". The branch image replaces CIImage when it is not
                ' null. The branch VAT number replaces CIVATNo unless it is an empty string.
                da = New SqlClient.SqlDataAdapter(MySQL, Conn)
                da.Fill(CR, "ViewCompanyData")
                Dim ReportPath As String = ""
                If currentLanguage = "ar-Sa" Then
                    ReportPath = Application.StartupPath() & "\Quotations.rpt"
                ElseIf currentLanguage = "en-Us" Then
                    ReportPath = Application.StartupPath() & "\QuotationsEng.rpt"
                End If
                ' Report and paramFields are form-level members. The load must come before
                ' SetDataSource, and both must come before the parameters are set.
                Report.Load(ReportPath)
                Report.SetDataSource(CR)
                paramFields = Report.DataDefinition.ParameterFields
                ' "Per" is always 1 here. "Per1" takes the net total in words in the form's
                ' language.
                SetParameter(paramFields, "Per", 1)
                If currentLanguage = "ar-Sa" Then
                    SetParameter(paramFields, "Per1", Clsmain.tafketArb(Clsmain.GetDis(TxtNet.Text), CurrName, PartCurr))
                ElseIf currentLanguage = "en-Us" Then
                    SetParameter(paramFields, "Per1", Clsmain.tafketEng(Clsmain.GetDis(TxtNet.Text), CurrName, PartCurr))
                End If
                ' Each optional parameter has its own empty Try, so a failure setting User, CO or
                ' DeP does not stop the others or the print job.
                Try
                    SetParameter(paramFields, "User", UserNameEnter)
                Catch ex1 As Exception
                End Try
                Try
                    If TxtNet.PasswordChar = "*" Then
                        SetParameter(paramFields, "CO", False)
                    Else
                        SetParameter(paramFields, "CO", True)
                    End If
                Catch ex2 As Exception
                End Try
                Try
                    SetParameter(paramFields, "DeP", Val(Price3D))
                Catch ex As Exception
                End Try
                ' The printer name comes from the "printinvoice" registry value. The paper size is
                ' looked up for that printer.
                Report.PrintOptions.PrinterName = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "printinvoice")
                Report.PrintOptions.PaperSize = Clsmain.GetPapersizeID(Report.PrintOptions.PrinterName.ToString(), "lanmebex")
                ' Prints one collated copy; in Crystal Reports, start and end page 0 mean all
                ' pages.
                Report.PrintToPrinter(1, True, 0, 0)
            End If
            ' Runs after both the preview and the direct-print paths, using the visible invoice
            ' number, the branch and the code "8".
            Clsmain.UpdateCopayInNo(TxtInvoiceNo.Text, BranchID, "8")
            BtnPrint.Enabled = True
        Catch ex As Exception
            BtnPrint.Enabled = True
            MessageBox.Show(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Round-trips TxtID through Long, so only an integer string comes back. For example, "+17"
    ''' returns "17" and "12a" throws FormatException.
    ''' </summary>
    Private Function InvoiceCodeLiteral() As String
        Return Long.Parse(TxtID.Text, Globalization.NumberStyles.Integer, Globalization.CultureInfo.InvariantCulture).ToString(Globalization.CultureInfo.InvariantCulture)
    End Function

#End Region

#Region "Events TextBox"
    ''' <summary>
    ''' Switches the keyboard layout to match the UI language while the customer name box has focus.
    ''' </summary>
    Private Sub CmbNameCustomers_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbNameCustomers.GotFocus
        If currentLanguage = "ar-Sa" Then
            SetKeyboardLanguage("ar-SA")
        ElseIf currentLanguage = "en-Us" Then
            SetKeyboardLanguage("en")
        End If
    End Sub
    ''' <summary>
    ''' Swallows Enter on these five controls. SuppressKeyPress also stops the KeyPress event, so
    ''' TxtInvoiceNo never sees code 13 below.
    ''' </summary>
    Private Sub TxtInvoiceNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtInvoiceNo.KeyDown, CmbNameCustomers.KeyDown, CmbTypeInvoice.KeyDown, CmbFund.KeyDown, CmbPrice.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
        End If
    End Sub
    ''' <summary>
    ''' Lets through only digits, backspace (8), code 0 and Enter (13); every other key is marked
    ''' handled and dropped.
    ''' </summary>
    Private Sub TxtAdjuNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtInvoiceNo.KeyPress
        If (Asc(e.KeyChar) = 13 OrElse Asc(e.KeyChar) = 0 OrElse Asc(e.KeyChar) = 8 OrElse IsNumeric(e.KeyChar)) Then
            Return
        Else
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Ty "0" matches CmbItemNo text against UnitBarcode, and any other value matches it against
    ''' BatchNo. Both are limited to BranchID, and only the first row is used. Returns True only
    ''' when a row is found and every later step succeeds. An exception is swallowed and leaves
    ''' False, and Finally closes the reader and connection either way.
    ''' </summary>
    Public Function GetBarcodeUnitItems(ByVal Ty As String) As Boolean
        Dim cnnNew As New SqlClient.SqlConnection
        Dim readerNew As SqlClient.SqlDataReader = Nothing
        Try
            GetBarcodeUnitItems = False
            cnnNew.ConnectionString = SqlConstring
            Dim Command As New SqlClient.SqlCommand
            Command.Connection = cnnNew
            cnnNew.Open()
            If Ty = "0" Then
                Command.CommandText = "SELECT ItemID,ItemName,ItemNameEng,UnitID,BatchNo,AmountVan FROM ViewIndexOfItems WHERE  UnitBarcode=@ItemCode and BranchID=" & BranchID & ""
            Else
                Command.CommandText = "SELECT ItemID,ItemName,ItemNameEng,UnitID,BatchNo,AmountVan FROM ViewIndexOfItems WHERE  BatchNo=@ItemCode and BranchID=" & BranchID & ""
            End If
            Command.Parameters.AddWithValue("@ItemCode", Me.CmbItemNo.Text)
            readerNew = Command.ExecuteReader()
            If readerNew.Read Then
                ' Replaces the scanned code with the real ItemID, so the fill calls below key on
                ' the item, not the barcode.
                CmbItemNo.Text = readerNew("ItemID").ToString
                If currentLanguage = "ar-Sa" Then
                    CmbItemName.Text = readerNew("ItemName").ToString
                    Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                ElseIf currentLanguage = "en-Us" Then
                    CmbItemName.Text = readerNew("ItemNameEng").ToString
                    Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                End If

                ' Per-item tax is AmountVan times ProTax, both via Val. For example, "100" and
                ' "0.15" give 15, and a non-numeric value counts as 0.
                Me.TxtTaxPerItem.Text = Val(readerNew("AmountVan").ToString()) * Val(ProTax)
                ' The unit combo must be filled before its SelectedValue is set to the row's
                ' UnitID.
                CmbUnitName.SelectedValue = CInt(Val(readerNew("UnitID").ToString))
                ' Or and And evaluate both sides, so GetSalesmanHisGoods runs even when the
                ' salesman value is "0". With no salesman, or one whose check returns 0, the
                ' warehouse list stays selectable unless WarehousePosID pins it. Otherwise the
                ' combo is locked with the SalesmanWareN message and value 0.
                If CmbNameSalesman.SelectedValue = "0" Or (CmbNameSalesman.SelectedValue <> "0" And Clsmain.GetSalesmanHisGoods(CmbNameSalesman.SelectedValue, BranchID) = 0) Then
                    If currentLanguage = "ar-Sa" Then
                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                    ElseIf currentLanguage = "en-Us" Then
                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                    End If
                    CmbWarehoseName.Enabled = True
                    CmbWarehoseName.DropDownStyle = ComboBoxStyle.DropDownList
                    If WarehousePosID <> "0" Then
                        CmbWarehoseName.Enabled = False
                        CmbWarehoseName.SelectedValue = WarehousePosID
                    End If
                Else
                    CmbWarehoseName.Enabled = False
                    CmbWarehoseName.DropDownStyle = ComboBoxStyle.Simple
                    CmbWarehoseName.Text = Clsmain.GetMsg("SalesmanWareN")
                    CmbWarehoseName.SelectedValue = 0
                End If
                ' The batch list depends on the selected warehouse, so it is loaded only after the
                ' warehouse rules above; then the row's batch is selected.
                Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbWarehoseName.SelectedValue, CmbBatchNo)
                CmbBatchNo.SelectedValue = readerNew("BatchNo").ToString
                GetBarcodeUnitItems = True
            End If
            readerNew.Close()
            cnnNew.Close()
        Catch ex As Exception
        Finally
            If readerNew IsNot Nothing Then readerNew.Close()
            cnnNew.Close()
        End Try
    End Function

    ''' <summary>
    ''' Item codes are typed with the English layout; any error from the switch is ignored.
    ''' </summary>
    Private Sub CmbItemNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemNo.GotFocus
        Try
            SetKeyboardLanguage("en")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' A customer percentage becomes a discount string: "5" gives "5%", while empty or 0 gives "0".
    ''' </summary>
    Public Sub GetPerCus()
        If Val(TxtPerCu.Text) <> 0 Then
            TxtDiscountItems.Text = Val(TxtPerCu.Text) & "%"
        Else
            TxtDiscountItems.Text = 0
        End If
    End Sub
    ''' <summary>
    ''' Runs only for non-blank text. Any exception in the lookup is swallowed, so the form keeps
    ''' whatever values were already set.
    ''' </summary>
    Private Sub CmbItemNo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemNo.Leave
        Try
            If CmbItemNo.Text.Trim <> "" Then
                GetPerCus()
                Dim Result As String = ""
                If currentLanguage = "ar-Sa" Then
                    ' An empty result is treated as no item with this ID, which moves the lookup
                    ' on to barcode, batch and search.
                    Result = Clsmain.GetEnter4("Items", "ItemName", "ItemID", Me.CmbItemNo.Text)
                ElseIf currentLanguage = "en-Us" Then
                    Result = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", Me.CmbItemNo.Text)
                End If
                If Result = "" Then
                    ' On the unit-barcode path the unit handler runs even if GetBarcodeUnitItems
                    ' finds nothing. On the batch path it runs only when the lookup succeeds.
                    If Clsmain.GetUnitBarcode(Me.CmbItemNo.Text) = 1 Then
                        GetBarcodeUnitItems("0")
                        CmbUnitName_SelectionChangeCommitted(sender, e)
                    Else
                        If GetBarcodeUnitItems("1") = True Then
                            CmbUnitName_SelectionChangeCommitted(sender, e)
                        Else
                            ' The search dialog opens pre-filtered with the typed text. A blank
                            ' ItemSearchNo on return means nothing was picked, and focus goes back
                            ' to the code box.
                            Dim NewItem As New FrmSearchItemsAll
                            NewItem.GETITEMSNO("", Me.CmbItemNo.Text)
                            NewItem.ShowDialog()
                            If NewItem.ItemSearchNo.Trim = "" Then
                                CmbItemNo.Focus()
                            Else
                                CmbItemNo.Text = NewItem.ItemSearchNo
                                CmbItemName.Text = NewItem.ItemSearchName
                                CmbItemNo.Focus()
                                ' WareID keeps the chosen warehouse for the item-ID branch of this
                                ' handler, which applies it to the warehouse combo and then clears
                                ' it.
                                WareID = NewItem.WareSearchNo
                                Me.TxtTaxPerItem.Text = Val(NewItem.ItemTax) * Val(ProTax)
                                CmbUnitName.Focus()
                                CmbBatchNo.SelectedValue = NewItem.BacthSearchNo
                            End If
                        End If
                    End If
                Else
                    ' Item ID found. Name and per-item tax come from the Items table, with
                    ' AmountVan times ProTax as in GetBarcodeUnitItems.
                    Me.CmbItemName.Text = Result
                    Me.TxtTaxPerItem.Text = Val(Clsmain.GetEnter4("Items", "AmountVan", "ItemID", Me.CmbItemNo.Text)) * Val(ProTax)
                    If currentLanguage = "ar-Sa" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", Me.CmbItemNo.Text, "BranchID", BranchID, "Qty", Me.CmbUnitName)
                    ElseIf currentLanguage = "en-Us" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", Me.CmbItemNo.Text, "BranchID", BranchID, "Qty", Me.CmbUnitName)
                    End If

                    If CmbNameSalesman.SelectedValue = "0" Or (CmbNameSalesman.SelectedValue <> "0" And Clsmain.GetSalesmanHisGoods(CmbNameSalesman.SelectedValue, BranchID) = 0) Then
                        If currentLanguage = "ar-Sa" Then
                            Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", Me.CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                        ElseIf currentLanguage = "en-Us" Then
                            Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", Me.CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                        End If
                        CmbWarehoseName.Enabled = True
                        CmbWarehoseName.DropDownStyle = ComboBoxStyle.DropDownList
                        If WarehousePosID <> "0" Then
                            CmbWarehoseName.Enabled = False
                            CmbWarehoseName.SelectedValue = WarehousePosID
                        Else
                            ' A stored WareID is used only when no POS warehouse is fixed. It is
                            ' cleared after one use so it cannot carry over to the next item.
                            If WareID <> "" Then
                                CmbWarehoseName.SelectedValue = CInt(Val(WareID))
                                WareID = ""
                            End If
                        End If
                    Else
                        CmbWarehoseName.Enabled = False
                        CmbWarehoseName.DropDownStyle = ComboBoxStyle.Simple
                        CmbWarehoseName.Text = Clsmain.GetMsg("SalesmanWareN")
                        CmbWarehoseName.SelectedValue = 0
                    End If
                    ' Fires the unit and warehouse handlers in this order, after both combos are
                    ' filled and selected, so their dependent values use the new item.
                    CmbUnitName_SelectionChangeCommitted(sender, e)
                    CmbWarehoseName_SelectionChangeCommitted(sender, e)
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Switches the keyboard layout for the item name box, as for the customer name box.
    ''' </summary>
    Private Sub CmbItemName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then
            SetKeyboardLanguage("ar-SA")
        ElseIf currentLanguage = "en-Us" Then
            SetKeyboardLanguage("en")
        End If
    End Sub
#End Region

End Class
