' Drives data entry on an invoice form: Enter in each field moves focus along a fixed path from
' the header fields through the item line to the save button, and F4 opens item search dialogs or
' toggles the bonus quantity field. Whenever quantity, price or discount text changes, the line's
' tax and net amounts are recomputed, and the discount may be typed as a plain amount or with a
' "%" sign. Item searches write the picked item number, name, warehouse, tax rate and batch back
' into the line fields. The browse button and GetItemR share the ItemsNo field to hand a picked
' item number back to the form.
Imports BasicData.BasicMod.BasicModule
Imports Classes
Imports Accounting.ModTrans.Transactions
Imports Reports.ModReports.Reports
Imports SpanapiWrapper.spanapi_wrapper
Imports SpanapiWrapper.SpanapiWrapper
Imports SpanapiWrapper.spanapi_wrapper.SpanapiWrapper
Imports Purchases.ModPuyrchases
Imports PointOfSales.ModPointOfSales
Imports BasicData
Partial Public Class FrmReceiptSalesInvoices
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Sets TxtDiscountItems to a percentage of quantity times price, but only when the text holds
    ''' a "%". The number before the sign is used if it compares greater than "0" as a string,
    ''' otherwise the number after it. For example, "10%" with quantity 2 and price 50 gives
    ''' 2*50*10*0.01 = 10. Text without "%" leaves the discount unchanged.
    ''' </summary>
    Function ShowAmountPercent(ByVal s As String)
        Dim substrings() As String
        Dim Values As String
        Dim i As Integer
        Values = s.ToString
        substrings = Values.Split("%")
        ' Split on "%" gives one part when there is no sign, so i > 0 means at least one "%" was
        ' typed.
        i = substrings.Length - 1
        If i > 0 Then
            If substrings(0) > "0" Then
                TxtDiscountItems.Text = Math.Round(Val(TxtQty.Text) * Val(TxtPrice.Text) * substrings(0) * (0.01), 3)
            Else
                If substrings(1) > "0" Then
                    TxtDiscountItems.Text = Math.Round(Val(TxtQty.Text) * Val(TxtPrice.Text) * substrings(1) * (0.01), 3)
                Else
                    ' Neither side of the "%" held a usable number, so the discount is cleared.
                    TxtDiscountItems.Text = 0
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Runs on every change to quantity, price or discount, so tax and net always follow the latest
    ''' typed values. Any conversion error is swallowed, and the two result boxes keep their
    ''' previous text.
    ''' </summary>
    Private Sub TxtQty_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtQty.TextChanged, TxtPrice.TextChanged, TxtDiscountItems.TextChanged
        Dim Values As String
        Dim substrings() As String
        Try
            ' Tax is a percentage of price*qty minus the discount. Val reads only the leading
            ' number, so a discount of "10%" is taken as 10 here.
            TxtTaxItem.Text = Math.Round(((Val(TxtPrice.Text) * Val(TxtQty.Text)) - Val(TxtDiscountItems.Text)) * Val(TxtTaxPerItem.Text) * 0.01, 3)
            Values = TxtDiscountItems.Text
            substrings = Values.Split("%")

            ' With a "%" the discount is a percent of price*qty, otherwise it is an amount. Price
            ' 50, qty 2, tax 0: both "10%" and "10" give a net of 90.
            If substrings.Length - 1 > 0 Then
                If Not substrings(0) < "0" Then
                    TxtNetItems.Text = Math.Round(Val(TxtPrice.Text) * Val(TxtQty.Text) - Val(Val(TxtQty.Text) * Val(TxtPrice.Text) * Val(substrings(0)) * (0.01)) + Val(TxtTaxItem.Text), 3)
                Else
                    TxtNetItems.Text = Math.Round(Val(TxtPrice.Text) * Val(TxtQty.Text) - Val(Val(TxtQty.Text) * Val(TxtPrice.Text) * Val(substrings(1)) * (0.01)) + Val(TxtTaxItem.Text), 3)
                End If
            Else
                ' A plain amount discount is subtracted as typed, then the line tax is added.
                TxtNetItems.Text = Math.Round(Val(TxtPrice.Text) * Val(TxtQty.Text) - Val(TxtDiscountItems.Text) + Val(TxtTaxItem.Text), 3)
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub TxtDiscountAmount_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtDiscountAmount.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                TxtTaxItem.Focus()
        End Select

    End Sub

    Private Sub TxtTax_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtTaxItem.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                BtnAddItem.Focus()
        End Select
    End Sub


    ''' <summary>
    ''' Enter goes to the date picker only when it is enabled. Otherwise it skips straight to the
    ''' invoice type.
    ''' </summary>
    Private Sub TxtInvoiceNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtInvoiceNo.KeyUp
        If DTInvoice.Enabled = False Then
            Select Case e.KeyCode
                Case Keys.Enter
                    CmbTypeInvoice.Focus()
            End Select
        Else
            Select Case e.KeyCode
                Case Keys.Enter
                    DTInvoice.Focus()
            End Select
        End If


    End Sub

    Private Sub CmbNameSalesman_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbNameSalesman.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                CmbCarName.Focus()
        End Select
    End Sub

    Private Sub BtnAddItem_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BtnAddItem.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                CmbNameSalesman.Focus()
        End Select
    End Sub

    Private Sub BtnNew_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BtnNew.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                TxtInvoiceNo.Focus()
        End Select
    End Sub



    Private Sub CmbNameCustomers_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbNameCustomers.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                CmbNameSalesman.Focus()
        End Select
    End Sub

    Private Sub CmbTypeInvoice_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbTypeInvoice.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                CmbPrice.Focus()
        End Select
    End Sub

    Private Sub CmbPrice_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbPrice.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                CmbItemNo.Focus()
        End Select
    End Sub


    Private Sub TxtDiscountItems_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtDiscountItems.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                TxtTaxItem.Focus()
        End Select
    End Sub

    Private Sub TxtPrice_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPrice.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                TxtDiscountItems.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' Enter stays on the item name until something is typed. F4 opens the full item search
    ''' filtered by the typed name.
    ''' </summary>
    Private Sub CmbItemName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemName.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                If CmbItemName.Text.Trim = "" Then
                    CmbItemName.Focus()
                Else
                    CmbUnitName.Focus()
                End If
            Case Keys.F4
                If CmbItemName.Text.Trim <> "" Then
                    Dim ItemSearch As New FrmSearchItemsAll
                    ItemSearch.GETITEMSNO(CmbItemName.Text, "")
                    ' The dialog is modal, so its result properties are read only after the user
                    ' closes it. An empty ItemSearchNo means nothing was picked.
                    ItemSearch.ShowDialog()
                    If ItemSearch.ItemSearchNo.Trim = "" Then
                        CmbItemName.Focus()
                    Else
                        CmbItemNo.Text = ItemSearch.ItemSearchNo
                        CmbItemName.Text = ItemSearch.ItemSearchName
                        WareID = ItemSearch.WareSearchNo
                        ' The line tax percent is the item's own tax rate multiplied by ProTax.
                        TxtTaxPerItem.Text = Val(ItemSearch.ItemTax) * Val(ProTax)
                        CmbUnitName.Focus()
                        CmbBatchNo.SelectedValue = ItemSearch.BacthSearchNo
                    End If
                    ' A form shown with ShowDialog is not disposed when it closes, so it is
                    ' disposed here once its values have been copied out.
                    ItemSearch.Dispose()
                End If
        End Select
    End Sub

    Private Sub TxtQty_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtQty.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                ' A quantity of zero or less, or non-numeric text, keeps focus on the quantity
                ' field. Only a positive quantity lets Enter move on to the add button.
                If Val(TxtQty.Text) <= 0 Then
                    TxtQty.Focus()
                Else
                    BtnAddItem.Focus()
                End If
            ' F4 toggles the bonus quantity label and box together, and moves focus into the box
            ' only when showing it.
            Case Keys.F4
                If TxtBounsQty.Visible Then
                    LblQtyBouns.Visible = False
                    TxtBounsQty.Visible = False
                Else
                    LblQtyBouns.Visible = True
                    TxtBounsQty.Visible = True
                    TxtBounsQty.Focus()
                End If
        End Select
    End Sub

    Private Sub CmbItemNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemNo.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                ' When GetUnitBarcode returns 1, Enter moves on even with empty text. Otherwise an
                ' empty item number keeps focus on the field.
                If Clsmain.GetUnitBarcode(CmbItemNo.Text) = 1 Then
                    CmbUnitName.Focus()
                Else
                    If CmbItemNo.Text.Trim = "" Then
                        CmbItemNo.Focus()
                    Else
                        CmbUnitName.Focus()
                    End If
                End If
            Case Keys.F4
                If CmbItemNo.Text.Trim <> "" Then
                    Dim ItemSearch As New FrmSearchItemsAll
                    ' The same search dialog as the item name field, but filtered by item number
                    ' instead of name.
                    ItemSearch.GETITEMSNO("", CmbItemNo.Text)
                    ItemSearch.ShowDialog()
                    If ItemSearch.ItemSearchNo.Trim = "" Then
                        CmbItemNo.Focus()
                    Else
                        CmbItemNo.Text = ItemSearch.ItemSearchNo
                        CmbItemName.Text = ItemSearch.ItemSearchName
                        WareID = ItemSearch.WareSearchNo
                        TxtTaxPerItem.Text = Val(ItemSearch.ItemTax) * Val(ProTax)
                        CmbUnitName.Focus()
                        CmbBatchNo.SelectedValue = ItemSearch.BacthSearchNo
                    End If
                    ItemSearch.Dispose()
                End If
        End Select
    End Sub

    Private Sub CmbUnitName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbUnitName.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                CmbWarehoseName.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Suppressing the Enter key press stops it from being passed on to these header controls.
    ''' Their focus moves are done in the KeyUp handlers.
    ''' </summary>
    Private Sub TxtInvoiceNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtInvoiceNo.KeyDown, CmbNameCustomers.KeyDown, CmbPrice.KeyDown, CmbTypeInvoice.KeyDown
        If e.KeyCode = Keys.Enter Then e.SuppressKeyPress = True
    End Sub

    ''' <summary>
    ''' Stores an item number in the form-level ItemsNo field, which BtnBrowse_Click reads after its
    ''' search dialog closes.
    ''' </summary>
    Function GetItemR(ByVal ItemNoR As String)
        ItemsNo = ItemNoR
    End Function

    Private Sub BtnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrowse.Click
        Dim ItemSearch As New FrmSearchItems

        ' The search dialog is passed "RSIn" and the current item number. Any pick is expected to
        ' arrive in ItemsNo before ShowDialog returns.
        ItemSearch.GETITEMSNO("RSIn", CmbItemNo.Text)
        ItemSearch.ShowDialog()
        ItemSearch.Dispose()
        If ItemsNo <> "" Then
            CmbItemNo.Text = ItemsNo
            ' Calls the item number Leave handler directly so a picked item is processed as if the
            ' user had typed it and tabbed out.
            CmbItemNo_Leave(sender, e)
            ' Clears ItemsNo so a later browse that ends without a pick does not reuse this item.
            ItemsNo = ""
            CmbUnitName.Focus()
        End If
    End Sub

    Private Sub DTInvoice_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DTInvoice.Load

    End Sub

    Private Sub CmbEmpName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCarName.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                BtnSave.Focus()
        End Select
    End Sub


    ''' <summary>
    ''' Opens the report as a child of this form's MDI parent and passes it the sales invoice number
    ''' shown on the form.
    ''' </summary>
    Private Sub TSDeliveryReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSDeliveryReport.Click
        Dim Frm As New FrmReportOfDeliveryQuntirys
        Frm.MdiParent = Me.MdiParent
        Frm.GetInvo(TxtInvoiceSalesNo.Text)
        Frm.Show()
    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires only for user picks, so setting CmbPrice from code does not
    ''' rerun PerPrice.
    ''' </summary>
    Private Sub CmbPrice_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbPrice.SelectionChangeCommitted
        PerPrice()
    End Sub

    ''' <summary>
    ''' Fills a default customer only while the invoice can still be saved and no customer is
    ''' entered. Type index 0 gets a fixed cash customer name, other types stay blank, and
    ''' SelectedValue is reset to 0 in both cases.
    ''' </summary>
    Public Sub TypeInvoice()
        If BtnSave.Enabled = True Then
            If CmbNameCustomers.Text.Trim = "" Then

                If CmbTypeInvoice.SelectedIndex = 0 Then
                    CmbNameCustomers.Text = "عميل نقدي"
                Else
                    CmbNameCustomers.Text = ""
                End If
                CmbNameCustomers.SelectedValue = 0
            End If
        End If
    End Sub
    Private Sub CmbTypeInvoice_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbTypeInvoice.SelectedIndexChanged
        TypeInvoice()
    End Sub


    Private Sub TxtNote_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtNote.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                TxtNameSale.Focus()
        End Select
    End Sub

    Private Sub TxtNote_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtNote.TextChanged

    End Sub

    Private Sub TxtNameSale_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtNameSale.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                BtnSave.Focus()
        End Select
    End Sub


    ''' <summary>
    ''' With no sales invoice number the discount is 0. Otherwise the value from GetPriceReturn is
    ''' used as a percent of qty*price. For example, 5 with qty 2 and price 50 gives 5. Setting the
    ''' discount text also triggers the net recalculation in TxtQty_TextChanged.
    ''' </summary>
    Private Sub TxtQty_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtQty.Leave
        If TxtInvoiceSalesNo.Text = "" Then
            TxtDiscountItems.Text = 0
        Else
            TxtDiscountItems.Text = Math.Round(Val(Clsmain.GetPriceReturn(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, BranchID, TxtInvoiceSalesNo.Text, FinancialID, "9", "DR")) * (Val(TxtQty.Text) * Val(TxtPrice.Text) * (0.01)), 3)
        End If
    End Sub

    Private Sub Label7_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label7.MouseHover
        ' The tooltip shows two message texts from GetMsg, each followed by the matching amount
        ' from TxtVat1 or TxtVat0, on separate lines.
        ToolTip1.Show(Clsmain.GetMsg("WithTax") & TxtVat1.Text & vbNewLine & Clsmain.GetMsg("NotWithTax") & TxtVat0.Text, Label7)
    End Sub

    Private Sub DGVINVOICE_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    Private Sub TxtInvoiceSalesNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtInvoiceSalesNo.TextChanged

    End Sub
End Class
