' Supports a cashier sales-invoice form: quantity totals and checks over the invoice grid
' DGVINVOICE, printing the current invoice through a Crystal Reports file, a stock check for the
' quantity being entered, and turning a scanned scale barcode into item, quantity and price
' fields. The grid helpers read cells by column name (ItemID, UnitID, WareHouseID, BatchNo,
' Quantity, OfferItem, ProductItem, S), so those columns must exist. GetItemWeight reads
' character-position settings held in shared fields and writes the parsed segments back into
' shared fields before filling the entry controls. When BarCodeAdd is "True" it goes on to call
' BtnAddItems. Several methods catch exceptions silently, so a failure can leave controls partly
' filled.
Imports BasicData
Imports Accounting
Imports Classes
Imports Reports
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class FrmSalesInvoicesCashierDisplay
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds up Quantity over grid rows that match the item, unit, warehouse and batch. Two matching
    ''' rows with quantities 2 and 3 give "5". With no match the result stays "", which Val reads as
    ''' 0. An exception returns whatever partial sum was reached.
    ''' </summary>
    Function SumQtyOffer(ByVal It As String, ByVal Un As String, ByVal Wr As String, ByVal Ba As String) As String
        Try
            SumQtyOffer = ""

            Dim RowMatch As Boolean
            ' When DeleteROW is empty every matching row counts. Otherwise only rows whose
            ' OfferItem is "0" count.
            If DeleteROW = "" Then
                For Each row As DataGridViewRow In DGVINVOICE.Rows
                    RowMatch = row.Cells("ItemID").Value = It And row.Cells("UnitID").Value = Un And row.Cells("WareHouseID").Value = Wr And row.Cells("BatchNo").Value = Ba
                    If RowMatch = True Then
                        SumQtyOffer = Val(row.Cells("Quantity").Value) + Val(SumQtyOffer)
                    End If
                Next
            Else
                For Each row As DataGridViewRow In DGVINVOICE.Rows
                    If row.Cells("OfferItem").Value = "0" Then
                        RowMatch = row.Cells("ItemID").Value = It And row.Cells("UnitID").Value = Un And row.Cells("WareHouseID").Value = Wr And row.Cells("BatchNo").Value = Ba
                        If RowMatch = True Then
                            SumQtyOffer = Val(row.Cells("Quantity").Value) + Val(SumQtyOffer)
                        End If
                    End If
                Next
            End If
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Returns False as soon as any row's ProductItem equals i. Rows whose ProductItem is "0" are
    ''' skipped, so passing "0" yields True.
    ''' </summary>
    Function IsValisJoinItem(ByVal i As String) As Boolean
        Try
            IsValisJoinItem = True
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If row.Cells("ProductItem").Value <> "0" Then
                    If row.Cells("ProductItem").Value = i Then
                        IsValisJoinItem = False
                        Exit Function
                    End If
                End If
            Next
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Selects the first cell of the last grid row, which also scrolls it into view. An empty grid
    ''' is left untouched.
    ''' </summary>
    Private Sub MoveRow(ByVal i As Integer)
        Try
            Dim numRowCount As Integer
            If Me.DGVINVOICE.Rows.Count > 0 Then
                numRowCount = Me.DGVINVOICE.Rows.Count - 1 ' this stores the total number of rows
                Me.DGVINVOICE.CurrentCell = Me.DGVINVOICE(0, numRowCount)
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Renumbers the S column 1, 2, 3… over all real rows on every add. The new-row placeholder is
    ''' skipped so it gets no number.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim i As Integer = 1
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If Not row.IsNewRow Then
                    row.Cells("S").Value = i
                    i = i + 1
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' The MDI parent is copied before Close so the report form opens inside the same container
    ''' after this form is gone.
    ''' </summary>
    Public Sub BTNFINDRECORD()
        Dim theForm As New FrmReportOfSalesInvoices
        theForm.GetTypeAddjR(1)
        theForm.MdiParent = Me.MdiParent
        Me.Close()
        theForm.Show()
    End Sub

    ''' <summary>
    ''' Prints the invoice in TxtID for the current branch. Only detail rows with ProductItem='0'
    ''' are loaded. Any error is shown in a message box and nothing is printed.
    ''' </summary>
    Public Function BTNPRINTED()
        Try
            Dim objDS As New DSReport
            Dim da, da1 As SqlClient.SqlDataAdapter
            Dim sql As String = ""
            Dim Conn As New SqlClient.SqlConnection
            Conn.ConnectionString = SqlConstring
            sql = "Select * from ViewAllInvoice_InvoiceDetails where InvoiceCode=@InvoiceCode and BranchID=@BranchID and ProductItem='0' "
            da = New SqlClient.SqlDataAdapter(sql, Conn)
            da.SelectCommand.Parameters.AddWithValue("@InvoiceCode", Me.TxtID.Text)
            da.SelectCommand.Parameters.AddWithValue("@BranchID", ModPointOfSales.BranchID)
            da.Fill(objDS, "ViewAllInvoice_InvoiceDetails")
            ' Company data is merged with the branch record. Phone and fax are joined as "company
            ' - branch". The branch image is used when it is not null. The branch VAT number is
            ' used unless it is an empty string.
            sql = "SELECT CompanyCode,CountryID,CityID,Phone +' - '+ (Select BWPhone from BranchsAndWarehouse where BWCode=@BranchID) as Phone,Fax +' - ' +(Select BWFax from BranchsAndWarehouse where BWCode=@BranchID) as Fax,Emails,PBox,Case when (Select BWImage from BranchsAndWarehouse where BWCode=@BranchID) IS NOT Null then (Select BWImage from BranchsAndWarehouse where BWCode=@BranchID) else CIImage End  as CIImage,CityNameArb,CityNameEng,CINameArb,CINameEng as CINameEng,CIAddressEng,CConNameEng,CConNameArb,CIAddressArb,Case When (Select BWVatNo from BranchsAndWarehouse where BWCode=@BranchID)='' then CIVATNo else (Select BWVatNo from BranchsAndWarehouse where BWCode=@BranchID) End as CIVATNo FROM ViewCompanyData"
            da1 = New SqlClient.SqlDataAdapter(sql, Conn)
            da1.SelectCommand.Parameters.AddWithValue("@BranchID", ModPointOfSales.BranchID)
            da1.Fill(objDS, "ViewCompanyData")

            Dim st2 As String = ""
            Dim st3 As String = ""
            Dim st1 As String = ""
            ' Both languages load the same report file. For any other language st2 stays empty,
            ' Load throws, and the catch shows the message.
            If currentLanguage = "ar-Sa" Then
                st2 = System.Windows.Forms.Application.StartupPath & "\SalesInvoicesCash.rpt"

            ElseIf currentLanguage = "en-Us" Then
                st2 = System.Windows.Forms.Application.StartupPath & "\SalesInvoicesCash.rpt"
            End If
            st1 = NameComPrint
            ' The points line is added only when objDis(2) is 1 and a card number was typed. The
            ' footer from the registry is then appended after it.
            If Val(objDis(2)) = 1 Then
                If TxtCardNo.Text.Trim <> "" Then
                    st3 = "I've got a number " & "لقد حصلت على عـدد " & " " & GetPointCustomer("Po") & " At least a point " & "نقطـة على الاقل" & vbCrLf & "------------------------------" & vbCrLf
                End If

            End If
            st3 = st3 & Clsmain.GetRegValue(Clsmain.GetApplicationName, "CashierFooter")
            Report.Load(st2)
            Report.SetDataSource(objDS)

            paramFields = Report.DataDefinition.ParameterFields
            SetParameter(paramFields, "Per", 0)
            SetParameter(paramFields, "Per1", st1)
            SetParameter(paramFields, "Per2", st3)
            Report.PrintOptions.PrinterName = Clsmain.GetRegValue(Clsmain.GetApplicationName, "printcashier")
            ' One collated copy; start and end page 0 print the whole report.
            Report.PrintToPrinter(1, True, 0, 0)

        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
    End Function

    ''' <summary>
    ''' Returns True when the entered quantity must be rejected. Returns False at once if the user
    ''' may sell into negative stock.
    ''' </summary>
    Public Function GetQuantity() As Boolean
        Try
            GetQuantity = False
            Dim Qty As String = ""
            Dim SubCat As String = ""
            Dim PerQty As String = "0"

            If ClsPer.HasPermission(PermissionString, Programs.NegativeBalanceItems) = True Then
                Exit Function
            End If
            ' Available quantity is the stock figure minus what the grid already holds for this
            ' item, warehouse and batch.
            Qty = Clsmain.GetQuantity(CmbItemNo.Text, Me.CmbWarehoseName.SelectedValue, ModPointOfSales.BranchID, Me.CmbBatchNo.SelectedValue) - Val(SumQty(Me.CmbItemNo.Text, Me.CmbWarehoseName.SelectedValue, Me.CmbBatchNo.SelectedValue))
            ' PerQty converts base units into the selected unit. Example: 40 available with
            ' TxtQtyFill 12 gives 3.33. A fill of 0 leaves PerQty at "0".
            If Val(Me.TxtQtyFill.Text) = Val("0") Then

            Else
                PerQty = Math.Round(Val(Val(Qty) / Val(Me.TxtQtyFill.Text)), 2)
            End If

            ' Example: with TxtQty at 5 and PerQty at 3.33, the user is warned and TxtQty is
            ' lowered to 3.33. A negative PerQty sets TxtQty to 0.
            If Val(Me.TxtQty.Text) > Val(PerQty) Then
                GetQuantity = True
                System.Windows.Forms.MessageBox.Show(Clsmain.GetMsg("NotQtyINWarN") & vbCrLf & Clsmain.GetMsg("AtualQtyN") & PerQty, Clsmain.GetMsg("HeaderRepN"))
                If PerQty >= 0 Then
                    Me.TxtQty.Text = PerQty
                Else
                    Me.TxtQty.Text = 0

                End If
            End If
        Catch ex As Exception
            ' Any error also blocks the quantity.
            GetQuantity = True
            System.Windows.Forms.MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
    End Function

    ''' <summary>
    ''' Swallows Enter on CmbFund so no KeyPress is raised for it.
    ''' </summary>
    Private Sub TxtInvoiceNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbFund.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
        End If
    End Sub
    Private Sub CmbItemNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemNo.GotFocus
        Try
            ' Switches the keyboard layout to English while an item code is typed or scanned.
            SetKeyboardLanguage("en")
        Catch ex As Exception

        End Try
    End Sub
    Public Sub PlayBackgroundSoundFile()
        ' Plays asynchronously so the form keeps responding. It is used as the error beep for
        ' barcode lookups.
        My.Computer.Audio.Play(System.Windows.Forms.Application.StartupPath & "\POS1.wav", AudioPlayMode.Background)
    End Sub
    ''' <summary>
    ''' Splits a scale barcode by configured character positions. Any error, such as a segment
    ''' shorter than five characters, beeps and clears the item fields without a message.
    ''' </summary>
    Public Sub GetItemWeight(ByVal BarCode As String)
        Try
            Dim strResult As String = ""
            WeightValue = 0

            Dim chrLoop As Integer = 0
            ' Characters are copied in order. At position POSFlag the text so far is dropped, and
            ' after each other configured position a "." is appended. Only the first matching
            ' setting applies when two positions coincide.
            For chrLoop = 1 To BarCode.Length
                strResult = strResult & BarCode(chrLoop - 1)
                If chrLoop = Val(POSFlag) And Val(POSFlag) > 0 Then
                    strResult = ""
                ElseIf chrLoop = Val(PosCode) And Val(PosCode) > 0 Then
                    strResult = strResult & "."
                ElseIf chrLoop = Val(TotalPriceCategory) And Val(TotalPriceCategory) > 0 Then
                    strResult = strResult & "."
                ElseIf chrLoop = Val(Weight) And Val(Weight) > 0 Then
                    strResult = strResult & "."
                ElseIf chrLoop = Val(CheckDigit) And Val(CheckDigit) > 0 Then
                    strResult = strResult & "."
                Else

                End If

            Next
            TotalPriceCategoryValue = 0
            Dim delimeters As Char()
            ReDim delimeters(0)
            delimeters(0) = "."c
            ' Segments are assigned by order, not by setting name. Example: "2112345012503" with
            ' POSFlag 2, PosCode 7, TotalPriceCategory 12 and the others 0 builds "12345.01250.3".
            ' That gives item "12345", price segment "01250", and "3" in WeightValue.
            Dim str As String() = strResult.Split(delimeters)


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

            Me.CmbItemNo.Text = PosCodeValue
            Dim ItemName As String = ""

            ' Any language other than the two handled leaves ItemName empty, which is treated as
            ' an unknown item.
            If currentLanguage = "ar-Sa" Then
                ItemName = Clsmain.GetEnter4("Items", "ItemName", "ItemID", Me.CmbItemNo.Text)
            ElseIf currentLanguage = "en-Us" Then
                ItemName = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", Me.CmbItemNo.Text)
            Else

            End If

            If ItemName = "" Then
                PlayBackgroundSoundFile()
                System.Windows.Forms.MessageBox.Show(Clsmain.GetMsg("CmbItemNameNotN"), Clsmain.GetMsg("HeaderRepN"))
                Me.CmbItemNo.Text = ""
                Me.CmbItemName.Text = ""
                Me.CmbItemNo.Focus()
                Exit Sub
            End If
            Me.CmbItemName.Text = ItemName
            ' Tax percent is the item's AmountVan times ProTax.
            TxtTaxPerItem.Text = Val(Clsmain.GetEnter4("Items", "AmountVan", "ItemID", Me.CmbItemNo.Text)) * Val(ProTax)

            If currentLanguage = "ar-Sa" Then
                Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", Me.CmbItemNo.Text, "BranchID", ModPointOfSales.BranchID, "Qty", Me.CmbUnitName)
                Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", Me.CmbItemNo.Text, "BranchID", ModPointOfSales.BranchID, Me.CmbWarehoseName)
            ElseIf currentLanguage = "en-Us" Then
                Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", Me.CmbItemNo.Text, "BranchID", ModPointOfSales.BranchID, "Qty", Me.CmbUnitName)
                Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", Me.CmbItemNo.Text, "BranchID", ModPointOfSales.BranchID, Me.CmbWarehoseName)
            End If
            ' TxtQtyFill holds how many base units make up the selected unit, as used by
            ' GetQuantity.
            Me.TxtQtyFill.Text = Val(Clsmain.GetEnter8("UnitsItems", "Qty", "ItemID", Me.CmbItemNo.Text, "UnitID", Me.CmbUnitName.SelectedValue, "BranchID", ModPointOfSales.BranchID))
            ' A nonzero WarehousePosID locks the warehouse choice for this till.
            If WarehousePosID <> "0" Then
                Me.CmbWarehoseName.Enabled = False
                Me.CmbWarehoseName.SelectedValue = WarehousePosID
            End If


            Dim PriceTotal As String = ""
            ' The price segment is read as three digits, a point, then two digits: "01250" becomes
            ' "012.50", or 12.5. The quantity is the total divided by the unit price, which
            ' includes tax when WeightTax is "True".
            If Val(TotalPriceCategory) > 0 Then
                PriceTotal = TotalPriceCategoryValue.Substring(0, 3)
                PriceTotal = PriceTotal & "." & TotalPriceCategoryValue.Substring(3, PriceTotal.Length - 1)
                TotalPriceCategoryValue = PriceTotal
                WeightValue = "0"
                Dim ItemPriceTotal
                If WeightTax = "True" Then
                    ItemPriceTotal = Math.Round(Val(Clsmain.PricsItems(Me.CmbItemNo.Text, Me.CmbUnitName.SelectedValue, ModPointOfSales.BranchID, 0)), 3)
                    ItemPriceTotal = Math.Round(Val(ItemPriceTotal) + Val(ItemPriceTotal) * Val(TxtTaxPerItem.Text) * 0.01, 3)
                Else
                    ItemPriceTotal = Math.Round(Val(Clsmain.PricsItems(Me.CmbItemNo.Text, Me.CmbUnitName.SelectedValue, ModPointOfSales.BranchID, 0)), 3)
                End If
                ' A zero unit price leaves WeightValue at "0", so the quantity falls back to 1.
                If ItemPriceTotal > 0 Then
                    WeightValue = TotalPriceCategoryValue / ItemPriceTotal
                End If
                If Val(WeightValue) > 0 Then
                    Me.TxtQty.Text = Math.Round(Val(WeightValue), 3)
                Else
                    Me.TxtQty.Text = "1"
                End If


                ' Example with 15% tax and unit price 5: 12.5 / 5.75 gives quantity 2.174. The tax
                ' part NetItem is 12.5 - 12.5/1.15 = 1.63. Price = (12.5 + discount - 1.63) /
                ' 2.174, which is 5 with no discount.
                If WeightTax = "True" Then

                    Me.TxtNetItems.Text = TotalPriceCategoryValue
                    If Val(Me.TxtQty.Text) > 0 Then
                        Dim NetItem As String
                        NetItem = Math.Round(Val(Me.TxtNetItems.Text) - ((Val(Me.TxtNetItems.Text) / ((Val(TxtTaxPerItem.Text) * 0.01) + 1))), 3)
                        Me.TxtPrice.Text = Math.Round((Val(Me.TxtNetItems.Text) + Val(TxtDiscountItems.Text) - Val(NetItem)) / Val(Me.TxtQty.Text), 3)
                    Else
                        Me.TxtPrice.Text = 0
                    End If

                Else
                    Me.TxtPrice.Text = ItemPriceTotal
                End If

            ElseIf Val(Weight) > 0 Then
                PriceTotal = TotalPriceCategoryValue.Substring(0, 2)
                PriceTotal = PriceTotal & "." & TotalPriceCategoryValue.Substring(2, PriceTotal.Length + 1)
                TotalPriceCategoryValue = PriceTotal
                WeightValue = "0"
                Dim ItemPriceTotal
                ItemPriceTotal = Math.Round(Val(Clsmain.PricsItems(Me.CmbItemNo.Text, Me.CmbUnitName.SelectedValue, ModPointOfSales.BranchID, 0)), 3)
                If Val(TotalPriceCategoryValue) > 0 Then
                    Me.TxtQty.Text = Math.Round(Val(TotalPriceCategoryValue), 3)
                Else
                    Me.TxtQty.Text = "1"
                End If
                Me.TxtPrice.Text = ItemPriceTotal

            Else

            End If
            ' Scan-to-add: the line is added immediately and the code box is cleared for the next
            ' scan.
            If BarCodeAdd = "True" Then
                BtnAddItems()
                Me.CmbItemNo.Focus()
                Me.CmbItemNo.Text = ""
            End If

        Catch ex As Exception
            PlayBackgroundSoundFile()
            Me.CmbItemNo.Text = ""
            Me.CmbItemName.Text = ""
            Me.CmbItemNo.Focus()

        End Try
    End Sub
End Class
