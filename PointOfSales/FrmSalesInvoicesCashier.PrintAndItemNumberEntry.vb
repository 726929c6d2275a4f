' Handles item entry and receipt printing for the cashier sales invoice form. Leaving the item box
' looks the typed text up as an item ID first, then as a unit barcode, and finally parses it as a
' weighed-item barcode through GetItemWeight. Each path fills the name, tax, unit, warehouse,
' quantity and price fields and can add the line at once when BarCodeAdd is "True". BTNPRINTED
' loads the saved invoice and company data into a report dataset and sends it to one or two
' cashier printers named in the registry. GetQuantity checks the requested quantity against the
' stock left before a line is accepted.
Imports System
Imports System.Data.SqlClient
Imports Classes.ClsMain.Location
Imports System.Drawing
Imports Classes.ClsMain

Imports Accounting.ClsMain.Location
Imports WindowsApplication1.ISpanService
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class FrmSalesInvoicesCashier
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Puts the current cell on the first column of the last grid row, which scrolls the newest
    ''' line into view; errors are ignored.
    ''' </summary>
    Private Sub MoveRow(ByVal i As Integer)
        Try

            If DGVINVOICE.Rows.Count > 0 Then
                Dim RoW As Integer = DGVINVOICE.Rows.Count - 1

                DGVINVOICE.CurrentCell = DGVINVOICE.Item(0, RoW)
            End If


        Catch EX As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Every time rows are added, all committed rows are renumbered from 1, so the S column stays
    ''' in sequence after inserts.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim ROWcout As Integer = 1

            For Each row As DataGridViewRow In DGVINVOICE.Rows

                ' The new-row placeholder is skipped, so it neither gets a label nor uses up a
                ' number.
                If row.IsNewRow = False Then


                    ' Rows whose StatsTax is zero (or not numeric) are labelled "!n", and taxed
                    ' rows "/n". For example, a taxed row after one untaxed row becomes "/2".
                    If Val(row.Cells("StatsTax").Value) = 0 Then

                        row.Cells("S").Value = "!" & ROWcout
                    Else

                        row.Cells("S").Value = "/" & ROWcout
                    End If

                    ROWcout = ROWcout + 1

                End If

            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Opens the sales invoice report form in mode 1 under the same MDI parent. The parent is
    ''' assigned before this form closes, while Me.MdiParent can still be read.
    ''' </summary>
    Public Sub BTNFINDRECORD()
        Dim FORMF As New FrmReportOfSalesInvoices()

        FORMF.GetTypeAddjR(1)
        FORMF.MdiParent = Me.MdiParent
        Me.Close()
        FORMF.Show()

    End Sub
    ''' <summary>
    ''' Reads the invoice from the database, not the grid, so the invoice must already be saved
    ''' under TxtID and the current BranchID.
    ''' </summary>
    Public Function BTNPRINTED()
        Try

            Dim DS As New Reports.DSReport
            Dim sqlSTR As String = ""
            Dim sqlSTRComPan1 As String = ""
            Dim nameCom As String = ""
            Dim HeaderPrint As String = ""
            Dim Sqlcon As New SqlConnection
            Sqlcon.ConnectionString = SqlConstring
            sqlSTR = "Select * from ViewAllInvoice_InvoiceDetails where InvoiceCode=@InvoiceCode and BranchID=@BranchID and ProductItem='0'"

            Dim SDA1 As New SqlDataAdapter(sqlSTR, Sqlcon)
            SDA1.SelectCommand.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
            SDA1.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
            ' Only detail rows with ProductItem '0' are loaded into the report's invoice table.
            SDA1.Fill(DS, "ViewAllInvoice_InvoiceDetails")

            ' Branch values from BranchsAndWarehouse take priority over company values: phone and
            ' fax get the branch number appended, a non-null branch image replaces the company
            ' image, and a non-empty branch VAT number replaces the company one.
            sqlSTR = "SELECT CompanyCode,CountryID,CityID,Phone +' - '+ (Select BWPhone from BranchsAndWarehouse where BWCode=@BranchID) as Phone,Fax +' - ' +(Select BWFax from BranchsAndWarehouse where BWCode=@BranchID) as Fax,Emails,PBox,Case when (Select BWImage from BranchsAndWarehouse where BWCode=@BranchID) IS NOT Null then (Select BWImage from BranchsAndWarehouse where BWCode=@BranchID) else CIImage End  as CIImage,CityNameArb,CityNameEng,CINameArb,CINameEng as CINameEng,CIAddressEng,CConNameEng,CConNameArb,CIAddressArb,Case When (Select BWVatNo from BranchsAndWarehouse where BWCode=@BranchID)='' then CIVATNo else (Select BWVatNo from BranchsAndWarehouse where BWCode=@BranchID) End as CIVATNo FROM ViewCompanyData"
            Dim Dscom As New SqlDataAdapter(sqlSTR, Sqlcon)
            Dscom.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
            Dscom.Fill(DS, "ViewCompanyData")
            ' Both languages load the same report file. With any other language the path stays
            ' empty, Report.Load throws, and the Catch shows the message.
            If currentLanguage = "ar-Sa" Then
                sqlSTRComPan1 = Application.StartupPath & "\SalesInvoicesCash.rpt"
            ElseIf currentLanguage = "en-Us" Then
                sqlSTRComPan1 = Application.StartupPath & "\SalesInvoicesCash.rpt"
            End If
            nameCom = NameComPrint
            ' A points line goes at the top of the receipt text only when objDis(2) is 1 and a
            ' card number has been entered. The registry footer is then appended in every case.
            If Val(objDis(2)) = 1 Then
                If TxtCardNo.Text.Trim <> "" Then

                    HeaderPrint = "I've got a number لقد حصلت على عـدد  " & GetPointCustomer("Po") & " At least a point نقطـة على الاقل" _
                    & vbCrLf & "------------------------------" & vbCrLf

                End If
            End If
            HeaderPrint = HeaderPrint & Clsmain.GetRegValue(Clsmain.GetApplicationName, "CashierFooter")

            Report.Load(sqlSTRComPan1)
            Report.SetDataSource(DS)

            paramFields = Report.DataDefinition.ParameterFields
            SetParameter(paramFields, "Per", 0)
            SetParameter(paramFields, "Per1", nameCom)
            SetParameter(paramFields, "Per2", HeaderPrint)
            ' The first copy always goes to the printer in the registry value printcashier.
            Report.PrintOptions.PrinterName = Clsmain.GetRegValue(Clsmain.GetApplicationName, "printcashier")
            Report.PrintToPrinter(1, True, 0, 0)
            ' A second copy goes to printcashier1 only when that value is set, is not the "no
            ' printer" choice, and the UI language is Arabic.
            If Clsmain.GetRegValue(Clsmain.GetApplicationName, "printcashier1") <> "" Then
                If Clsmain.GetRegValue(Clsmain.GetApplicationName, "printcashier1") <> "No Printer- بدون طابعه" Then
                    If currentLanguage = "ar-Sa" Then
                        Report.PrintOptions.PrinterName = Clsmain.GetRegValue(Clsmain.GetApplicationName, "printcashier1")
                        Report.PrintToPrinter(1, True, 0, 0)
                    End If
                End If


            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try

    End Function
    ''' <summary>
    ''' Returns True when the line must be blocked, either because stock is short or because the
    ''' check threw. Users with the negative-balance permission skip the check and get False.
    ''' </summary>
    Public Function GetQuantity() As Boolean
        Try
            GetQuantity = False
            Dim qty As String = ""
            Dim totaldis As String = "0"

            If ClsPer.HasPermission(PermissionString, Programs.NegativeBalanceItems) = False Then
                ' Available stock is the stored quantity minus what SumQty returns for the same
                ' item, warehouse and batch. Both figures are in base units.
                qty = Clsmain.GetQuantity(CmbItemNo.Text, CmbWarehoseName.SelectedValue, BranchID, CmbBatchNo.SelectedValue) - Val(SumQty(CmbItemNo.Text, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue))
                If Val(TxtQtyFill.Text) = "0" Then
                Else
                    ' Dividing by the unit's fill quantity turns base units into the selected
                    ' unit. For example, 25 units left with 12 per unit gives 2.08.
                    totaldis = Math.Round(Val(Val(qty) / Val(TxtQtyFill.Text)), 2)
                End If
                ' When the request exceeds what is available, the quantity box is cut back to that
                ' amount. A negative remainder becomes 0. If the fill quantity is zero, totaldis
                ' stays "0", so any positive quantity is refused.
                If Val(TxtQty.Text) > Val(totaldis) Then
                    GetQuantity = True
                    MessageBox.Show(Clsmain.GetMsg("NotQtyINWarN") & vbCrLf & Clsmain.GetMsg("AtualQtyN") & totaldis, Clsmain.GetMsg("HeaderRepN"))
                    If totaldis >= 0 Then
                        TxtQty.Text = totaldis
                    Else
                        TxtQty.Text = 0
                    End If
                End If
            End If
        Catch ex As Exception
            GetQuantity = True
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
    End Function


    ''' <summary>
    ''' Enter is swallowed in the invoice number and fund boxes so it adds no character and makes no
    ''' beep.
    ''' </summary>
    Private Sub TxtInvoiceNo_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtInvoiceNo.KeyDown, CmbFund.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            e.SuppressKeyPress = True
        End If
    End Sub
    ''' <summary>
    ''' Only digits, Enter (13), Backspace (8) and the null character are let through. Anything
    ''' else, including a decimal point or minus sign, is dropped.
    ''' </summary>
    Private Sub TxtInvoiceNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtInvoiceNo.KeyPress, TxtSeachInNo.KeyPress
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Switches the keyboard layout to English while item numbers or barcodes are typed. Any
    ''' failure is ignored.
    ''' </summary>
    Private Sub CmbItemNo_GotFocus(sender As Object, e As EventArgs) Handles CmbItemNo.GotFocus
        Try
            SetKeyboardLanguage("en")

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Plays the alert sound without waiting for it to finish, so the message box that follows
    ''' comes up at once.
    ''' </summary>
    Public Sub PlayBackgroundSoundFile()
        My.Computer.Audio.Play(Application.StartupPath & "\POS1.wav", AudioPlayMode.Background)
    End Sub
    ''' <summary>
    ''' Splits a scale barcode into item code, price, weight and check digit, then fills the entry
    ''' fields from the item it finds. Any exception, including a segment that is too short, is
    ''' handled the same way as an unknown item.
    ''' </summary>
    Public Sub GetItemWeight(BarCode As String)
        Try
            Dim l As String = ""

            WeightValue = 0
            ' Each setting is a 1-based end position in the barcode. The flag digits are dropped,
            ' and for the other settings a dot goes in after that character; zero or empty turns
            ' that split off. Because this is an ElseIf chain, only one dot is added when two
            ' settings share a position.
            For i As Integer = 1 To BarCode.Length
                l = l + BarCode(i - 1)
                If i = Val(POSFlag) And Val(POSFlag) > 0 Then
                    l = ""
                ElseIf i = Val(PosCode) And Val(PosCode) > 0 Then
                    l = l + "."
                ElseIf i = Val(TotalPriceCategory) And Val(TotalPriceCategory) > 0 Then
                    l = l + "."
                ElseIf i = Val(Weight) And Val(Weight) > 0 Then
                    l = l + "."
                ElseIf i = Val(CheckDigit) And Val(CheckDigit) > 0 Then
                    l = l + "."
                Else

                End If
            Next
            ' Worked example with POSFlag 2, PosCode 7, TotalPriceCategory 12 and the others 0,
            ' using barcode "2112345012507". The buffer becomes "12345.01250.7", which splits into
            ' code "12345", price segment "01250" and weight "7".
            TotalPriceCategoryValue = 0
            Dim substrings() As Char = {"."}
            Dim str() As String = l.Split(substrings)
            If str.Length > 0 Then
                PosCodeValue = str(0)

            End If
            If str.Length > 1 Then
                TotalPriceCategoryValue = str(1)


            End If
            If str.Length > 2 Then
                WeightValue = str(2)
            End If
            If str.Length > 3 Then
                CheckDigitValue = str(3)
            End If
            ' The code taken from the barcode becomes the item number. The item-not-found path
            ' then clears it again if no item has that ID.
            CmbItemNo.Text = PosCodeValue
            Dim itemname As String = ""
            If currentLanguage = "ar-Sa" Then
                itemname = Clsmain.GetEnter4("Items", "ItemName", "ItemID", CmbItemNo.Text)

            ElseIf currentLanguage = "en-Us" Then
                itemname = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", CmbItemNo.Text)
            End If
            If itemname = "" Then
                PlayBackgroundSoundFile()
                MessageBox.Show(Clsmain.GetMsg("CmbItemNameNotN"), Clsmain.GetMsg("HeaderRepN"))
                CmbItemNo.Text = ""
                CmbItemName.Text = ""
                CmbItemNo.Focus()
            Else
                CmbItemName.Text = itemname
                ' The per-item tax percentage is the item's AmountVan times ProTax.
                TxtTaxPerItem.Text = Val(Clsmain.GetEnter4("Items", "AmountVan", "ItemID", CmbItemNo.Text)) * Val(ProTax)
                If currentLanguage = "ar-Sa" Then
                    Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                ElseIf currentLanguage = "en-Us" Then
                    Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                End If

                ' A configured POS warehouse is forced and locked, so stock is always taken from
                ' it.
                If WarehousePosID <> "0" Then
                    CmbWarehoseName.Enabled = False
                    CmbWarehoseName.SelectedValue = WarehousePosID
                End If
                TxtQtyFill.Text = Val(Clsmain.GetEnter8("UnitsItems", "Qty", "ItemID", CmbItemNo.Text, "UnitID", CmbUnitName.SelectedValue, "BranchID", BranchID))
                Dim QtyItems As String = ""
                ' A price-embedded barcode takes priority over a weight-embedded one. The quantity
                ' is derived from the price.
                If Val(TotalPriceCategory) > 0 Then

                    ' Continuing the example, "01250" becomes "012" & "." & "50", which is
                    ' "012.50", a total of 12.5. A segment shorter than five characters throws,
                    ' and the Catch runs.
                    QtyItems = TotalPriceCategoryValue.Substring(0, 3)
                    QtyItems = QtyItems & "." & TotalPriceCategoryValue.Substring(3, QtyItems.Length - 1)
                    TotalPriceCategoryValue = QtyItems
                    WeightValue = "0"

                    Dim ItemPAmountValue
                    ' When WeightTax is "True", the barcode price includes tax, so the unit price
                    ' is grossed up by the tax percent before dividing.
                    If WeightTax = "True" Then
                        ItemPAmountValue = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 0)), 3)

                        ItemPAmountValue = Math.Round(Val(ItemPAmountValue) + Val(ItemPAmountValue) * Val(TxtTaxPerItem.Text) * 0.01, 3)
                    Else

                        ItemPAmountValue = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 0)), 3)
                    End If
                    If ItemPAmountValue > 0 Then

                        ' Quantity is the total divided by the unit price. For example, 12.5 / 5
                        ' gives 2.5. With a zero price, WeightValue stays 0 and the quantity falls
                        ' back to 1.
                        WeightValue = TotalPriceCategoryValue / ItemPAmountValue

                    End If
                    If Val(WeightValue) > 0 Then
                        TxtQty.Text = Math.Round(Val(WeightValue), 3)
                    Else
                        TxtQty.Text = "1"
                    End If
                    If WeightTax = "True" Then


                        TxtNetItems.Text = TotalPriceCategoryValue

                        If Val(TxtQty.Text) > 0 Then
                            ' Tax is backed out of the gross total, and the net price is spread
                            ' over the quantity. With 11.5 at 15% tax and quantity 1, the tax is
                            ' 1.5 and the price is 10 when there is no discount.
                            Dim AmountTotal As String = Math.Round(Val(TxtNetItems.Text) - Val(TxtNetItems.Text) / (Val(TxtTaxPerItem.Text) * 0.01 + 1), 3)
                            TxtPrice.Text = Math.Round((Val(TxtNetItems.Text) + Val(TxtDiscountItems.Text) - Val(AmountTotal)) / Val(TxtQty.Text), 3)
                        Else
                            TxtPrice.Text = 0
                        End If

                    Else

                        TxtPrice.Text = ItemPAmountValue

                    End If
                ElseIf Val(Weight) > 0 Then
                    ' For weight barcodes, two digits go before the point and three after. For
                    ' example, "01250" becomes "01.250", a quantity of 1.25 at the item's list
                    ' price.
                    QtyItems = TotalPriceCategoryValue.Substring(0, 2)
                    QtyItems = QtyItems & "." & TotalPriceCategoryValue.Substring(2, QtyItems.Length + 1)
                    TotalPriceCategoryValue = QtyItems
                    WeightValue = "0"

                    Dim ItemPAmountValue
                    ItemPAmountValue = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 0)), 3)

                    If Val(TotalPriceCategoryValue) > 0 Then
                        TxtQty.Text = Math.Round(Val(TotalPriceCategoryValue), 3)
                    Else
                        TxtQty.Text = "1"
                    End If
                    TxtPrice.Text = ItemPAmountValue
                End If
                ' When BarCodeAdd is "True", the line is added straight away, so a scan needs no
                ' extra key press.
                If BarCodeAdd = "True" Then
                    BtnAddItems()
                End If

            End If
        Catch ex As Exception
            PlayBackgroundSoundFile()
            MessageBox.Show(Clsmain.GetMsg("CmbItemNameNotN"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemNo.Text = ""
            CmbItemName.Text = ""
            CmbItemNo.Focus()
        End Try
    End Sub


    ''' <summary>
    ''' Resolves whatever was typed or scanned when focus leaves the item box. An empty box does
    ''' nothing.
    ''' </summary>
    Private Sub CmbItemNo_Leave(sender As Object, e As EventArgs) Handles CmbItemNo.Leave
        Try
            If CmbItemNo.Text.Trim <> "" Then
                Dim itemname As String = ""

                If currentLanguage = "ar-Sa" Then
                    itemname = Clsmain.GetEnter4("Items", "ItemName", "ItemID", CmbItemNo.Text)

                ElseIf currentLanguage = "en-Us" Then
                    itemname = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", CmbItemNo.Text)
                End If

                ' No item has this ID, so the text is tried as a unit barcode. A unit-barcode hit
                ' refreshes the unit-dependent fields.
                If itemname = "" Then
                    If Clsmain.GetUnitBarcode(CmbItemNo.Text) = 1 Then
                        GetBarcodeUnitItems("0")
                        CmbUnitName_SelectionChangeCommitted(sender, e)
                    Else
                        If GetBarcodeUnitItems("1") = True Then
                            CmbUnitName_SelectionChangeCommitted(sender, e)
                        Else
                            ' When neither barcode lookup matches, the text is parsed as a scale
                            ' barcode. The method then exits early, because GetItemWeight already
                            ' adds the line itself when BarCodeAdd is set.
                            GetItemWeight(CmbItemNo.Text)
                            SHOWPHOTOITEMS()
                            Exit Sub
                        End If
                    End If
                Else
                    CmbItemName.Text = itemname
                    TxtTaxPerItem.Text = Val(Clsmain.GetEnter4("Items", "AmountVan", "ItemID", CmbItemNo.Text) * Val(ProTax))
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
                    Else
                        ' A pending WareID picks the warehouse for this item only. It is then
                        ' cleared so later items fall back to the default.
                        If WareID <> "" Then
                            CmbWarehoseName.SelectedValue = CInt(Val(WareID))
                            WareID = ""
                        End If
                    End If
                    ' Quantity is reset to 1. The unit and warehouse change handlers are then
                    ' called by hand so that price, fill quantity and stock reflect the new item.
                    TxtQty.Text = 1
                    CmbUnitName_SelectionChangeCommitted(sender, e)
                    CmbWarehoseName_SelectionChangeCommitted(sender, e)
                    SHOWPHOTOITEMS()
                End If

                If BarCodeAdd = "True" Then
                    BtnAddItem_Click(sender, e)
                End If

            End If
        Catch ex As Exception

        End Try
    End Sub

End Class
