' Prints a stock-transfer document between branches and drives item entry on the transfer form.
' BTNPRINTED raises the copy counter in LblCopyNo. It then either opens a preview through
' FrmMainReport or fills a DSReport itself and sends the Crystal report to the printer named in
' the registry, and afterwards records the copy through Clsmain.UpdateCopayInNo. The key handlers
' move focus along item number or name, unit, warehouse, batch, quantity, price and the add
' button. The Leave handlers resolve the item, refill the unit and warehouse combos for the
' current branch and language, and fall back to the FrmSearchItemsAll dialog; WareID carries a
' warehouse picked in that dialog to the next Leave handler.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports BasicData
Imports Reports
Partial Public Class FrmTransferBranches
    Inherits Form

    ''' <summary>
    ''' Declared as a Function but never assigns a result, so callers get Nothing and it is used
    ''' only for its side effects on the form, the report and the stored copy count.
    ''' </summary>
    Public Function BTNPRINTED()
        ' Kept so the Catch block can put back the copy number that was shown before this attempt.
        Dim prevCopyNo As String = LblCopyNo.Text
        Try
            Dim sql As String = ""
            Dim DsRep As New DSReport
            Dim flagReportType As String = ""
            ' Val turns the label into a number before adding one, so "2" becomes 3 and an empty
            ' or non-numeric label becomes 1.
            LblCopyNo.Text = Val(LblCopyNo.Text) + 1
            ' The button is re-enabled after both print paths and the copy update finish. An
            ' exception anywhere below restores the copy label, re-enables it and shows the error.
            BtnPrint.Enabled = False
            ' Settings are compared as text. The preview path runs when ChprintTransfer is "True"
            ' or Chprintinvoice is "False"; any other combination, including unset values, goes to
            ' direct printing.
            If (Clsmain.GetRegValue(Clsmain.GetApplicationName(), "ChprintTransfer") = "True") Or (Clsmain.GetRegValue(Clsmain.GetApplicationName(), "Chprintinvoice") = "False") Then
                ' Apostrophes in the invoice code are doubled so the value stays inside the N'...'
                ' literal; InvNo is aliased as InvoiceID to give the report that column name.
                sql = "Select InvNo as InvoiceID ,* from ViewAllInvoice_InvoiceDetails where InvoiceCode=N'" & TxtID.Text.Replace("'", "''") & "' Order By ID"
                Dim dadisco As String = ""
                Dim cry As New ClsReport
                ' Only "ar-Sa" and "en-Us" are matched; with any other language the report path
                ' stays empty.
                If currentLanguage = "ar-Sa" Then
                    dadisco = Application.StartupPath & "\TransferStocks.rpt"

                ElseIf currentLanguage = "en-Us" Then
                    dadisco = Application.StartupPath & "\TransferStocksEng.rpt"
                End If
                ' ClsReport receives the query, the dataset, the report file and the table name to
                ' fill.
                cry.SetvaluesForReport(sql, DsRep, dadisco, "ViewAllInvoice_InvoiceDetails")

                Dim f As New Reports.FrmMainReport
                ' The preview gets the already incremented copy number.
                f.CopyNo = Val(LblCopyNo.Text)

                ' The report type passed to GetValueHi is "2" when the transfer setting is on,
                ' otherwise "14".
                If Clsmain.GetRegValue(Clsmain.GetApplicationName(), "ChprintTransfer") = "True" Then
                    flagReportType = "2"
                Else
                    flagReportType = "14"
                End If

                ' A total masked with "*" passes False as the last argument, an unmasked one
                ' passes True; in both cases the amount is turned into words in the current
                ' language from GetDis of the total.
                If CBool(TxtTotal.PasswordChar = "*") Then
                    If currentLanguage = "ar-Sa" Then
                        f.GetValueHi(flagReportType, Clsmain.tafketArb(Clsmain.GetDis(TxtTotal.Text), CurrName, PartCurr), False)
                    ElseIf currentLanguage = "en-Us" Then
                        f.GetValueHi(flagReportType, Clsmain.tafketEng(Clsmain.GetDis(TxtTotal.Text), CurrName, PartCurr), False)
                    End If
                Else
                    If currentLanguage = "ar-Sa" Then
                        f.GetValueHi(flagReportType, Clsmain.tafketArb(Clsmain.GetDis(TxtTotal.Text), CurrName, PartCurr), True)
                    ElseIf currentLanguage = "en-Us" Then
                        f.GetValueHi(flagReportType, Clsmain.tafketEng(Clsmain.GetDis(TxtTotal.Text), CurrName, PartCurr), True)
                    End If
                End If
                ' Show does not wait, so the copy count below is recorded as soon as the preview
                ' opens.
                f.Show()
            Else
                Dim selcom As New SqlConnection
                selcom.ConnectionString = SqlConstring
                ' Direct path: the invoice lines are loaded with a parameter instead of text built
                ' into the query.
                sql = "Select InvNo as InvoiceID ,* from ViewAllInvoice_InvoiceDetails where InvoiceCode=@InvoiceCode Order By ID"
                Dim da As New SqlDataAdapter(sql, selcom)
                da.SelectCommand.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
                ' The table name must match the one the report file reads, because the whole
                ' dataset is bound to the report below.
                da.Fill(DsRep, "ViewAllInvoice_InvoiceDetails")
                ' Company header where the branch overrides company data: phone and fax are the
                ' company value joined by " - " to the branch value, the image is the branch image
                ' unless it is NULL, and the VAT number is the branch one unless it is an empty
                ' string.
                sql = "SELECT CompanyCode,CountryID,CityID,Phone +' - '+ (Select BWPhone from BranchsAndWarehouse where BWCode=@BranchID) as Phone,Fax +' - ' +(Select BWFax from BranchsAndWarehouse where BWCode=@BranchID) as Fax,Emails,PBox,Case when (Select BWImage from BranchsAndWarehouse where BWCode=@BranchID) IS NOT Null then (Select BWImage from BranchsAndWarehouse where BWCode=@BranchID) else CIImage End  as CIImage,CityNameArb,CityNameEng,CINameArb,CINameEng as CINameEng,CIAddressEng,CConNameEng,CConNameArb,CIAddressArb,Case When (Select BWVatNo from BranchsAndWarehouse where BWCode=@BranchID)='' then CIVATNo else (Select BWVatNo from BranchsAndWarehouse where BWCode=@BranchID) End as CIVATNo FROM ViewCompanyData"
                ' A new adapter on the same connection object; Fill opens a closed connection and
                ' closes it again, so no explicit Open is needed.
                da = New SqlDataAdapter(sql, selcom)
                da.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
                da.Fill(DsRep, "ViewCompanyData")
                Dim pathDataSource As String = ""
                If currentLanguage = "ar-Sa" Then
                    pathDataSource = Application.StartupPath & "\TransferStocks.rpt"

                ElseIf currentLanguage = "en-Us" Then
                    pathDataSource = Application.StartupPath & "\TransferStocksEng.rpt"
                End If
                ' The file must define the two tables filled above, since SetDataSource binds the
                ' whole DSReport.
                Report.Load(pathDataSource)
                Report.SetDataSource(DsRep)

                paramFields = Report.DataDefinition.ParameterFields
                ' Per is always set to 1 on this path.
                SetParameter(paramFields, "Per", 1)


                ' Per1 holds the total in words, in Arabic or English to match the interface.
                If currentLanguage = "ar-Sa" Then
                    SetParameter(paramFields, "Per1", Clsmain.tafketArb(Clsmain.GetDis(TxtTotal.Text), CurrName, PartCurr))
                ElseIf currentLanguage = "en-Us" Then
                    SetParameter(paramFields, "Per1", Clsmain.tafketEng(Clsmain.GetDis(TxtTotal.Text), CurrName, PartCurr))
                End If

                ' Each optional parameter sits in its own empty Try, so a failure setting User,
                ' CO, CopyNo or DeP is ignored and printing still goes on.
                Try
                    SetParameter(paramFields, "User", UserNameEnter)
                Catch ex As Exception
                End Try
                Try
                    ' CO follows the masking of the total: False when masked with "*", True
                    ' otherwise.
                    If CBool(TxtTotal.PasswordChar = "*") Then
                        SetParameter(paramFields, "CO", False)
                    Else
                        SetParameter(paramFields, "CO", True)
                    End If
                Catch ex As Exception
                End Try
                Try
                    ' CopyNo is the incremented label text.
                    SetParameter(paramFields, "CopyNo", LblCopyNo.Text)
                Catch ex As Exception
                End Try

                Try
                    ' DeP is Price3D converted with Val, so non-numeric text gives 0.
                    SetParameter(paramFields, "DeP", Val(Price3D))
                Catch ex As Exception
                End Try

                ' Printer name comes from the registry value "printinvoice"; the paper size is
                ' then looked up for that printer under a fixed form name.
                Report.PrintOptions.PrinterName = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "printinvoice")
                Report.PrintOptions.PaperSize = Clsmain.GetPapersizeID(Report.PrintOptions.PrinterName.ToString, "lanmebex")
                ' One copy, collated; start and end page 0 print every page.
                Report.PrintToPrinter(1, True, 0, 0)

            End If
            ' Both paths record the copy with type "5" only after the report has been shown or
            ' sent.
            Clsmain.UpdateCopayInNo(TxtInvoiceNo.Text, BranchID, "5")
            BtnPrint.Enabled = True
            ' Users without permission 781 lose the button once the copy number is above zero,
            ' which after a successful print holds unless the label held a negative number.
            If Not ClsPer.HasPermission(PermissionString, 781) Then
                If Val(LblCopyNo.Text) > 0 Then
                    BtnPrint.Enabled = False
                End If
            End If
        Catch ex As Exception
            ' Any failure above rolls the label back and re-enables the button, so a later retry
            ' does not skip a copy number.
            LblCopyNo.Text = prevCopyNo
            BtnPrint.Enabled = True
            MessageBox.Show(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Used for both TxtInvoiceNo and TxtTypeOrderNo. Enter (13), the null character (0), Backspace
    ''' (8) and digits pass; every other key is dropped.
    ''' </summary>
    Private Sub TxtAdjuNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtInvoiceNo.KeyPress, TxtTypeOrderNo.KeyPress
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso IsNumeric(e.KeyChar) = False Then
            e.Handled = True
        End If
    End Sub

    Private Sub TxtPrice_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPrice.KeyUp

        ' Errors are skipped; Enter only moves focus to the add button.
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnAddItem.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Switches the keyboard layout to match the interface language before the user types an item
    ''' name.
    ''' </summary>
    Private Sub CmbItemName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then
            SetKeyboardLanguage("ar-SA")
        ElseIf currentLanguage = "en-Us" Then
            SetKeyboardLanguage("en")
        End If
    End Sub

    ''' <summary>
    ''' Enter with a blank name keeps focus here; otherwise focus goes to the unit. F2 opens the
    ''' search seeded with the typed name.
    ''' </summary>
    Private Sub CmbItemName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If CmbItemName.Text.Trim = "" Then
                    CmbItemName.Focus()
                    Exit Sub
                End If
                CmbUnitName.Focus()

            Case Keys.F2
                If CmbItemName.Text.Trim <> "" Then
                    Dim FormSearchItems As New FrmSearchItemsAll
                    FormSearchItems.GETITEMSNO(CmbItemName.Text, "")
                    FormSearchItems.ShowDialog()
                    ' An empty number from the dialog means nothing was chosen, so focus stays on
                    ' the name.
                    If FormSearchItems.ItemSearchNo.Trim = "" Then
                        CmbItemName.Focus()
                        Exit Sub
                    Else
                        CmbItemNo.Text = FormSearchItems.ItemSearchNo
                        CmbItemName.Text = FormSearchItems.ItemSearchName
                        ' WareID is kept for the Leave handlers, which use it once to select the
                        ' warehouse and then clear it.
                        WareID = FormSearchItems.WareSearchNo
                        CmbUnitName.Focus()
                        CmbBatchNo.SelectedValue = FormSearchItems.BacthSearchNo
                        Exit Sub
                    End If
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Enter hides the batch field when the batch combo holds exactly one item and jumps to
    ''' quantity; otherwise it shows the batch field and focuses it. F6 toggles the batch field by
    ''' hand.
    ''' </summary>
    Private Sub CmbWarehoseName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbWarehoseName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If Val(CmbBatchNo.Items.Count) = 1 Then
                    LblBatchNo.Visible = False
                    CmbBatchNo.Visible = False
                    TxtQty.Focus()
                Else
                    LblBatchNo.Visible = True
                    CmbBatchNo.Visible = True
                    CmbBatchNo.Focus()
                End If

            Case Keys.F6
                If LblBatchNo.Visible = True Then
                    LblBatchNo.Visible = False
                    CmbBatchNo.Visible = False
                Else
                    LblBatchNo.Visible = True
                    CmbBatchNo.Visible = True
                    CmbBatchNo.Focus()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Quantity must be above zero to move on; 0, negative or non-numeric text keeps focus here.
    ''' </summary>
    Private Sub TxtQty_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtQty.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If Val(TxtQty.Text) <= 0 Then
                    TxtQty.Focus()
                Else
                    TxtPrice.Focus()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' A disabled warehouse combo means the warehouse is fixed by WarehousePosID, so Enter skips it
    ''' and applies the single-batch rule directly; otherwise focus goes to the warehouse.
    ''' </summary>
    Private Sub CmbUnitName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbUnitName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If CmbWarehoseName.Enabled = False Then
                    If Val(CmbBatchNo.Items.Count) = 1 Then
                        LblBatchNo.Visible = False
                        CmbBatchNo.Visible = False
                        TxtQty.Focus()
                    Else
                        LblBatchNo.Visible = True
                        CmbBatchNo.Visible = True
                        CmbBatchNo.Focus()
                    End If

                Else
                    CmbWarehoseName.Focus()

                End If
        End Select
    End Sub

    ''' <summary>
    ''' Item numbers and barcodes are typed with the English layout; a failure to switch is ignored.
    ''' </summary>
    Private Sub CmbItemNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemNo.GotFocus
        Try
            SetKeyboardLanguage("en")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CmbItemNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' A code that GetUnitBarcode reports as a unit barcode (1) goes straight to the
                ' unit; the blank check after it only matters for other codes.
                If Clsmain.GetUnitBarcode(CmbItemNo.Text) = 1 Then
                    CmbUnitName.Focus()
                    Exit Sub
                End If
                If CmbItemNo.Text.Trim = "" Then
                    CmbItemNo.Focus()
                    Exit Sub
                End If
                CmbUnitName.Focus()

            ' F2 searches by item number instead of by name; the result is handled the same way as
            ' in the name handler.
            Case Keys.F2
                If CmbItemNo.Text.Trim <> "" Then
                    Dim FormSearchItems As New FrmSearchItemsAll
                    FormSearchItems.GETITEMSNO("", CmbItemNo.Text)
                    FormSearchItems.ShowDialog()
                    If FormSearchItems.ItemSearchNo.Trim = "" Then
                        CmbItemNo.Focus()
                        Exit Sub
                    Else
                        CmbItemNo.Text = FormSearchItems.ItemSearchNo
                        CmbItemName.Text = FormSearchItems.ItemSearchName
                        WareID = FormSearchItems.WareSearchNo
                        CmbUnitName.Focus()
                        CmbBatchNo.SelectedValue = FormSearchItems.BacthSearchNo
                        Exit Sub
                    End If
                End If

        End Select

    End Sub


    ''' <summary>
    ''' Ty "0" matches the typed code against UnitBarcode, any other value against BatchNo, both
    ''' only within the current branch. The result starts False and becomes True only after a row is
    ''' read and applied; an exception returns whatever was set so far.
    ''' </summary>
    Function GetBarcodeUnitItems(ByVal Ty As String) As Boolean
        Try
            Dim Compass As SqlCommand
            Dim Conn As SqlConnection
            Dim MyReader As SqlDataReader
            GetBarcodeUnitItems = False

            Conn = New SqlConnection
            Conn.ConnectionString = SqlConstring
            Compass = New SqlCommand

            Compass.Connection = Conn
            Conn.Open()

            If Ty = "0" Then
                Compass.CommandText = "SELECT ItemID,ItemName,ItemNameEng,UnitID,BatchNo FROM ViewIndexOfItems WHERE  UnitBarcode=@Code and BranchID=@BranchID"
            Else
                Compass.CommandText = "SELECT ItemID,ItemName,ItemNameEng,UnitID,BatchNo FROM ViewIndexOfItems WHERE  BatchNo=@Code and BranchID=@BranchID"

            End If
            ' The parameter takes the typed code before the matched ItemID replaces it in the
            ' combo.
            Compass.Parameters.AddWithValue("@Code", CmbItemNo.Text)
            Compass.Parameters.AddWithValue("@BranchID", BranchID)
            MyReader = Compass.ExecuteReader
            If MyReader.Read Then
                ' The first matching row replaces the barcode or batch number with the item's
                ' ItemID, and the unit and warehouse lists are reloaded for that item.
                CmbItemNo.Text = MyReader.Item("ItemID").ToString
                If currentLanguage = "ar-Sa" Then
                    CmbItemName.Text = MyReader.Item("ItemName").ToString
                    Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                ElseIf currentLanguage = "en-Us" Then
                    CmbItemName.Text = MyReader.Item("ItemNameEng").ToString
                    Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                End If

                ' UnitID goes through Val, so an empty value selects unit 0.
                CmbUnitName.SelectedValue = CInt(Val(MyReader.Item("UnitID").ToString))
                ' A WarehousePosID other than "0" fixes the warehouse and locks the combo, which
                ' CmbUnitName_KeyUp relies on to skip it.
                If WarehousePosID <> "0" Then
                    CmbWarehoseName.Enabled = False
                    CmbWarehoseName.SelectedValue = WarehousePosID
                End If

                ' The batch list depends on the selected warehouse, so it is loaded only after the
                ' warehouse is set, and then the matched row's batch is selected.
                Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbWarehoseName.SelectedValue, CmbBatchNo)
                CmbBatchNo.SelectedValue = MyReader.Item("BatchNo").ToString
                GetBarcodeUnitItems = True
            End If
            MyReader.Close()
            Conn.Close()
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Resolves the typed code in order: as an ItemID, then as a unit barcode, then as a batch
    ''' number, and finally through the search dialog.
    ''' </summary>
    Private Sub CmbItemNo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemNo.Leave
        Try

            If CmbItemNo.Text.Trim <> "" Then
                Dim itemNaMEE As String = ""
                If currentLanguage = "ar-Sa" Then
                    itemNaMEE = Clsmain.GetEnter4("Items", "ItemName", "ItemID", CmbItemNo.Text)
                ElseIf currentLanguage = "en-Us" Then
                    itemNaMEE = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", CmbItemNo.Text)
                End If

                ' An empty name means the text is not an ItemID.
                If itemNaMEE = "" Then
                    If Clsmain.GetUnitBarcode(CmbItemNo.Text) = 1 Then
                        ' The lookup result is not checked here; the unit handler runs whether or
                        ' not a barcode row was found.
                        GetBarcodeUnitItems("0")
                        CmbUnitName_SelectionChangeCommitted(sender, e)
                        Exit Sub

                    ElseIf GetBarcodeUnitItems("1") = True Then
                        CmbUnitName_SelectionChangeCommitted(sender, e)
                        Exit Sub
                    Else

                        Dim FormSearchItems As New FrmSearchItemsAll
                        FormSearchItems.GETITEMSNO("", CmbItemNo.Text)
                        FormSearchItems.ShowDialog()
                        If FormSearchItems.ItemSearchNo.Trim = "" Then
                            CmbItemNo.Focus()
                            Exit Sub
                        Else
                            CmbItemNo.Text = FormSearchItems.ItemSearchNo
                            CmbItemName.Text = FormSearchItems.ItemSearchName
                            CmbItemNo.Focus()
                            WareID = FormSearchItems.WareSearchNo
                            CmbUnitName.Focus()
                            CmbBatchNo.SelectedValue = FormSearchItems.BacthSearchNo
                        End If

                    End If
                Else
                    CmbItemName.Text = itemNaMEE
                    If currentLanguage = "ar-Sa" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                    ElseIf currentLanguage = "en-Us" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)

                    End If

                    ' A fixed warehouse wins over one picked in the dialog. WareID is cleared only
                    ' when used, so "12" selects warehouse 12 and then becomes "".
                    If WarehousePosID <> "0" Then
                        CmbWarehoseName.Enabled = False
                        CmbWarehoseName.SelectedValue = WarehousePosID
                    ElseIf WareID <> "" Then
                        CmbWarehoseName.SelectedValue = CInt(Val(WareID))
                        WareID = ""
                    End If

                    ' Runs the same handlers a user selection would, warehouse first, so values
                    ' that depend on both are refreshed after the combos are filled.
                    CmbWarehoseName_SelectionChangeCommitted(sender, e)
                    CmbUnitName_SelectionChangeCommitted(sender, e)
                    Exit Sub
                End If
            End If


        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Reverse of the number handler: the typed name is looked up to get its ItemID, with no
    ''' barcode or batch fallback before the search dialog.
    ''' </summary>
    Private Sub CmbItemName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemName.Leave
        Try
            If CmbItemName.Text.Trim <> "" Then
                Dim itemNaMEE As String = ""
                If currentLanguage = "ar-Sa" Then
                    ' Arguments are swapped relative to CmbItemNo_Leave, so the result is the
                    ' ItemID of the typed name, not a name.
                    itemNaMEE = Clsmain.GetEnter4("Items", "ItemID", "ItemName", CmbItemName.Text)
                ElseIf currentLanguage = "en-Us" Then
                    itemNaMEE = Clsmain.GetEnter4("Items", "ItemID", "ItemNameEng", CmbItemName.Text)
                End If

                If itemNaMEE = "" Then
                    Dim FormSearchItems As New FrmSearchItemsAll
                    FormSearchItems.GETITEMSNO(CmbItemName.Text, "")
                    FormSearchItems.ShowDialog()
                    If FormSearchItems.ItemSearchNo.Trim = "" Then
                        CmbItemName.Focus()
                        Exit Sub
                    Else
                        CmbItemNo.Text = FormSearchItems.ItemSearchNo
                        CmbItemName.Text = FormSearchItems.ItemSearchName
                        CmbItemNo.Focus()
                        WareID = FormSearchItems.WareSearchNo
                        CmbUnitName.Focus()
                        CmbBatchNo.SelectedValue = FormSearchItems.BacthSearchNo
                        Exit Sub
                    End If
                Else
                    CmbItemNo.Text = itemNaMEE
                    If currentLanguage = "ar-Sa" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                    ElseIf currentLanguage = "en-Us" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)

                    End If

                    If WarehousePosID <> "0" Then
                        CmbWarehoseName.Enabled = False
                        CmbWarehoseName.SelectedValue = WarehousePosID
                    ElseIf WareID <> "" Then
                        CmbWarehoseName.SelectedValue = CInt(Val(WareID))
                        WareID = ""
                    End If

                    CmbWarehoseName_SelectionChangeCommitted(sender, e)
                    CmbUnitName_SelectionChangeCommitted(sender, e)
                    Exit Sub
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Runs on changes to either quantity or price. Val treats non-numeric text as 0, and the
    ''' product is rounded to 3 decimals; price 12.5 with quantity 4 gives 50, and an empty quantity
    ''' gives 0.
    ''' </summary>
    Private Sub TxtQty_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtQty.TextChanged, TxtPrice.TextChanged
        Try
            TxtNetItems.Text = Math.Round(Val(TxtPrice.Text) * Val(TxtQty.Text), 3)
        Catch ex As Exception

        End Try
    End Sub


End Class
