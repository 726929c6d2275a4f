' Loads a sales invoice that is being returned and drives keyboard entry of the return lines.
' LoadDispayInvoicesReturn finds the invoice by number, financial year and branch, fills the
' header controls and the customer tax factor ProTax, then calls FillGridAdjuReturn.
' FillGridAdjuReturn refills the shared table TbD, which is bound to DGVINVOICE and loaded through
' adapter Ad and its command builder. A TextChanged handler recomputes item tax and net whenever
' price, quantity or tax fields change. The KeyUp handlers move focus along the entry order on
' Enter and open search dialogs on F1; the item searches multiply the item tax by ProTax, so the
' invoice should be loaded before items are picked.
Partial Public Class FrmReturnInvoiceJobOrder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the invoice being returned into the header fields and the grid. Any exception is
    ''' caught and its message is shown, and the connection is closed.
    ''' </summary>
    Private Sub LoadDispayInvoicesReturn()
        Dim ConnR As New SqlClient.SqlConnection
        Try
            ConnR.ConnectionString = SqlConstring
            Dim CmdR As New SqlClient.SqlCommand
            CmdR.Connection = ConnR
            ConnR.Open()

            ' The invoice number is passed as a parameter, while financial year and branch are
            ' joined into the text; only rows with FrmValue 30 are matched.
            CmdR.CommandText = "Select * from AllInvoices where InvoiceID=@InvoiceID And FinancialID=" & FinancialID & " And BranchID=" & BranchID & " and FrmValue=30"
            CmdR.Parameters.AddWithValue("@InvoiceID", TxtInvoiceSalesNo.Text)
            Dim DrR As SqlClient.SqlDataReader = CmdR.ExecuteReader
            ' Only the first matching row is read.
            If DrR.Read Then
                CmbTypeInvoice.SelectedIndex = DrR("PayType").ToString()
                CmbNameCustomers.SelectedValue = CInt(Val(DrR("PrCuID").ToString()))
                CmbFund.SelectedValue = CInt(Val(DrR("CashierID").ToString()))
                ' A non-zero PrCuID is a registered customer, so the name comes from
                ' ProviderCustomers in the current UI language. Zero is a walk-in sale, so the
                ' stored CustomerName is shown instead.
                If DrR("PrCuID").ToString() <> 0 Then
                    If currentLanguage = "ar-Sa" Then
                        CmbNameCustomers.Text = Clsmain.GetEnter4("ProviderCustomers", "PCName", "ProviderCustomerID", DrR("PrCuID").ToString)
                    ElseIf currentLanguage = "en-Us" Then
                        CmbNameCustomers.Text = Clsmain.GetEnter4("ProviderCustomers", "PCNameEng", "ProviderCustomerID", DrR("PrCuID").ToString)
                    End If
                    ' ProTax comes from the customer's Taxable flag. The item searches multiply
                    ' the item tax percent by it, so 0 turns item tax off.
                    ProTax = Val(Clsmain.GetCount7("ProviderCustomers", "Taxable", "True", "BranchID", BranchID, "ProviderCustomerID", CmbNameCustomers.SelectedValue))
                Else
                    ' Walk-in customers always get a tax factor of 1. For example, an item tax of
                    ' 15 then stays 15.
                    ProTax = "1"
                    CmbNameCustomers.SelectedValue = 0
                    CmbNameCustomers.Text = DrR("CustomerName").ToString()
                End If
                CmbNameSalesman.SelectedValue = CInt(Val(DrR("SalesManCode").ToString()))
                TxtTaxTotal.Text = Math.Round(Val(DrR("TaxAmount").ToString()), 2)
                TxtLoan.Text = Clsmain.GetDis(Math.Round(Val(DrR("BonusPercent").ToString()), 2))
                TxtPayment.Text = Math.Round(Val(DrR("DiscountInv").ToString()), 2)

                ' The detail grid is keyed by InvoiceCode from this row, not by the typed invoice
                ' number.
                FillGridAdjuReturn(DrR("InvoiceCode").ToString())

            Else
                ' When no invoice is found, the number box is cleared, focus returns to it, and
                ' the grid table is emptied, so no old lines stay on screen.
                MessageBox.Show(Clsmain.GetMsg("ReturnBookingNotFNo") + TxtInvoiceSalesNo.Text, Clsmain.GetMsg("HeaderRepN"))
                TxtInvoiceSalesNo.Text = ""
                TxtInvoiceSalesNo.Focus()
                TbD.Clear()
            End If
            ' SUMTotal and FillData run after either branch, so totals are refreshed even when the
            ' grid was just cleared.
            SUMTotal()
            FillData()

            DrR.Close()

            ConnR.Close()

        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        Finally
            ' The connection is closed again here so that it also closes when an exception skips
            ' the earlier Close. Calling Close on an already closed SqlConnection is allowed.
            ConnR.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Fills TbD with the invoice lines to return. The user first chooses, in a Yes/No prompt that
    ''' defaults to No, whether every item is returned.
    ''' </summary>
    Private Sub FillGridAdjuReturn(ByVal ID As String)

        Dim ColNames As String = ""
        ' Picks the Arabic or English item name column for the display column CmbItemNameD.
        If currentLanguage = "ar-Sa" Then
            ColNames = "ItemName"
        ElseIf currentLanguage = "en-Us" Then
            ColNames = "ItemNameEng"
        End If
        Dim msg As String
        msg = MessageBox.Show(Clsmain.GetMsg("ReturnAllItems"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
        If msg = vbYes Then
            ' On Yes, each line's Quantity is shown as Quantity minus OtherPrice, and OtherPrice
            ' is zeroed. For example, Quantity 10 with OtherPrice 3 becomes 7 with OtherPrice 0.
            ' When BatchNo is non-empty, the name becomes "name # batch", such as "X # B1".
            Ad = New SqlClient.SqlDataAdapter("Select [ID], [InvoiceCode], [ItemID],Case When  BatchNo ='' then " + ColNames + " else " + ColNames + " +' # '+ BatchNo end  as CmbItemNameD, [UnitID], [WarehouseID],[BatchNo], (Quantity-OtherPrice) as Quantity , 0 as [QuantityBouns], [QuantityFull], [Price], [TotalDetails], [DiscountDetails],[TaxDetails], [NetDetails], [CostPrice],0 as [OtherPrice],[OfferItem],[ProductItem],[SerialNo],[NotesItem],[TaxPerItem],[ItemSpID],[EmployeeID],[SpeciaQty] from ViewAllInvoice_InvoiceDetails where InvoiceCode =@InvoiceCode Order By ID", SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@InvoiceCode", ID)
        Else
            ' On No, the same columns are selected but filtered on InvoiceCode '0' instead of the
            ' loaded invoice. The grid keeps its shape and is then edited by hand.
            Ad = New SqlClient.SqlDataAdapter("Select [ID], [InvoiceCode], [ItemID],Case When  BatchNo ='' then " + ColNames + " else " + ColNames + " +' # '+ BatchNo end  as CmbItemNameD, [UnitID], [WarehouseID],[BatchNo], Quantity , 0 as [QuantityBouns], [QuantityFull], [Price], [TotalDetails], [DiscountDetails],[TaxDetails], [NetDetails], [CostPrice],[OtherPrice],[OfferItem],[ProductItem],[SerialNo],[NotesItem],[TaxPerItem],[ItemSpID],[EmployeeID],[SpeciaQty] from ViewAllInvoice_InvoiceDetails where InvoiceCode ='" & 0 & "' Order By ID", SqlConstring)

        End If
        ' The command builder derives insert, update and delete commands from Ad's select, so
        ' later saves through Ad depend on this column list.
        cmd = New SqlClient.SqlCommandBuilder(Ad)
        ' Fill appends to an existing table, so TbD is cleared first to avoid mixing in lines from
        ' a previous invoice.
        TbD.Clear()
        Ad.Fill(TbD)
        DGVINVOICE.DataSource = TbD

    End Sub

    ''' <summary>
    ''' Handles four controls, so editing price, quantity, tax amount or tax percent all recompute
    ''' the line. Any error is swallowed by the empty Catch.
    ''' </summary>
    Private Sub TxtQty_TextChanged(sender As Object, e As EventArgs) Handles TxtQty.TextChanged, TxtTaxItem.TextChanged, TxtTaxPerItem.TextChanged, TxtPrice.TextChanged
        Try
            ' A tax percent above 100 is reset to 0. This changes the text, so the handler runs
            ' again with the new value.
            If Val(TxtTaxPerItem.Text) > 100 Then
                TxtTaxPerItem.Text = "0"
                TxtTaxPerItem.Focus()
            End If

            ' Tax is price × quantity × percent / 100, rounded to 3 places. For example, 20 × 3 ×
            ' 15% = 9. Writing TxtTaxItem re-enters this handler; the second pass computes the
            ' same text, so the chain stops.
            TxtTaxItem.Text = Math.Round(Val(TxtPrice.Text) * Val(TxtQty.Text) * Val(TxtTaxPerItem.Text) * 0.01, 3)
            Dim str As String = 0
            Dim strArr() As String
            ' The discount text is split on "%". Because str is "0", the split returns one part
            ' and Length − 1 is 0.
            strArr = str.ToString().Split("%")

            ' The discount branches run only when the split gives more than one part. They
            ' subtract quantity × price × the discount percent / 100.
            If strArr.Length - 1 > 0 Then
                If strArr(0) >= "0" Then
                    TxtNetItems.Text = Math.Round(Val(TxtPrice.Text) * Val(TxtQty.Text) - Val(Val(TxtQty.Text) * Val(TxtPrice.Text) * Val(strArr(0)) * 0.01) + Val(TxtTaxItem.Text), 3)
                Else
                    TxtNetItems.Text = Math.Round(Val(TxtPrice.Text) * Val(TxtQty.Text) - Val(Val(TxtQty.Text) * Val(TxtPrice.Text) * Val(strArr(1)) * 0.01) + Val(TxtTaxItem.Text), 3)
                End If
            Else
                ' With no discount part, net is price × quantity + tax. For example, 20 × 3 + 9 =
                ' 69.
                TxtNetItems.Text = Math.Round(Val(TxtPrice.Text) * Val(TxtQty.Text) + Val(TxtTaxItem.Text), 3)
            End If


        Catch ex As Exception
        End Try
    End Sub
    Private Sub TxtTaxPerItem_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtTaxPerItem.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter : BtnAddItem.Focus()
        End Select
    End Sub
    Private Sub TxtInvoiceNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtInvoiceNo.KeyUp
        ' When the date picker is disabled, Enter skips it and goes straight to the invoice type.
        If DTInvoice.Enabled = False Then
            On Error Resume Next
            Select Case e.KeyCode
                Case Keys.Enter : CmbTypeInvoice.Focus()
            End Select
            Exit Sub
        End If

        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter : DTInvoice.Focus()
        End Select
    End Sub

    Private Sub CmbNameSalesman_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbNameSalesman.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            ' Enter moves to the item number only when no salesman is selected (value 0);
            ' otherwise focus stays. F1 opens the general search with code "26", and a result of
            ' "0" leaves the selection unchanged.
            Case Keys.Enter : If Me.CmbNameSalesman.SelectedValue = 0 Then Me.CmbItemNo.Focus()
            Case Keys.F1
                Dim FrmSP As New BasicData.FrmSearchData
                FrmSP.Frm = "26"
                FrmSP.ShowDialog()
                If FrmSP.NOR <> "0" Then Me.CmbNameSalesman.SelectedValue = FrmSP.NOR
        End Select
    End Sub
    Private Sub CmbWarehoseName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbWarehoseName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' A batch list with exactly one entry is hidden, and focus jumps to quantity. Any
                ' other count shows the batch combo for a choice.
                If CmbBatchNo.Items.Count = 1 Then
                    LblBatchNo.Visible = False
                    CmbBatchNo.Visible = False
                    TxtQty.Focus()
                Else : LblBatchNo.Visible = True
                    CmbBatchNo.Visible = True
                    CmbBatchNo.Focus()
                End If
            Case Keys.F1
                ' F1 toggles the batch label and combo. Focus moves to the combo only when it
                ' becomes visible.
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

    Private Sub CmbBatchNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbBatchNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter : Me.TxtQty.Focus()
        End Select
    End Sub
    Private Sub BtnAddItem_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BtnAddItem.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter : Me.CmbItemNo.Focus()
        End Select
    End Sub
    Private Sub BtnNew_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BtnNew.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter : Me.TxtInvoiceNo.Focus()
        End Select
    End Sub

    Private Sub CmbNameCustomers_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbNameCustomers.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            ' Enter continues only for invoice type index 0, going to the fund if it is enabled
            ' and to the salesman otherwise. Other types keep focus on the customer.
            Case Keys.Enter : If Me.CmbTypeInvoice.SelectedIndex = 0 Then
                    If Me.CmbFund.Enabled = True Then
                        Me.CmbFund.Focus()
                    Else
                        Me.CmbNameSalesman.Focus()
                    End If
                Else : Me.CmbNameCustomers.Focus()
                End If

            Case Keys.F1
                Dim FrmSP As New FrmSearchCustomerAll
                ' The customer search is told the invoice type. A blank CustSearchNo means nothing
                ' was picked, and the current customer is kept.
                FrmSP.GETTypeNO(CmbTypeInvoice.SelectedIndex)
                FrmSP.ShowDialog()
                If FrmSP.CustSearchNo.Trim = "" Then
                    Me.CmbNameCustomers.Focus()
                Else
                    Me.CmbNameCustomers.SelectedValue = FrmSP.CustSearchNo
                    Me.CmbNameCustomers.Text = FrmSP.CustSearchName
                End If
        End Select
    End Sub

    Private Sub CmbTypeInvoice_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbTypeInvoice.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter : Me.CmbNameCustomers.Focus()
        End Select
    End Sub
    Private Sub TxtTaxItem_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtTaxItem.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If Me.TxtTaxPerItem.Visible = True And Me.TxtTaxPerItem.Enabled = True Then
                    Me.TxtTaxPerItem.Focus()
                Else
                    Me.BtnAddItem.Focus()
                End If
            Case Keys.F1
                ' F1 toggles the tax percent field only while BtnSave is enabled.
                If Me.BtnSave.Enabled = True Then
                    If Me.TxtTaxPerItem.Visible = True Then
                        LblPerTax.Visible = False
                        TxtTaxPerItem.Visible = False
                    Else
                        LblPerTax.Visible = True
                        TxtTaxPerItem.Visible = True
                    End If
                End If
        End Select
    End Sub
    Private Sub TxtPrice_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPrice.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter : Me.BtnAddItem.Focus()
        End Select
    End Sub

    Private Sub CmbItemName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' Enter with a blank item name keeps focus here.
                If Me.CmbItemName.Text.Trim = "" Then
                    Me.CmbItemName.Focus()
                Else : Me.CmbUnitName.Focus()
                End If

            Case Keys.F1
                If Me.CmbItemName.Text.Trim <> "" Then
                    Dim FrmSP As New BasicData.FrmSearchItemsAll
                    FrmSP.GETITEMSNO(Me.CmbItemName.Text, "")
                    FrmSP.ShowDialog()
                    If FrmSP.ItemSearchNo.Trim = "" Then
                        Me.CmbItemName.Focus()
                    Else
                        Me.CmbItemNo.Text = FrmSP.ItemSearchNo
                        Me.CmbItemName.Text = FrmSP.ItemSearchName
                        WareID = FrmSP.WareSearchNo
                        ' The item's tax percent is scaled by the customer's ProTax. For example,
                        ' ItemTax 15 with ProTax 0 gives 0.
                        TxtTaxPerItem.Text = Val(FrmSP.ItemTax) * Val(ProTax)
                        Me.CmbUnitName.Focus()
                        ' The batch is set after focus moves to the unit combo, using the batch
                        ' returned by the search.
                        Me.CmbBatchNo.SelectedValue = FrmSP.BacthSearchNo
                    End If
                End If
        End Select
    End Sub

    Private Sub TxtQty_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtQty.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' A quantity of zero, a negative quantity or non-numeric text (which Val reads as
                ' 0) keeps focus on the quantity field.
                If Val(TxtQty.Text) <= 0 Then
                    TxtQty.Focus()
                    Exit Sub
                End If
                Me.BtnAddItem.Focus()
        End Select
    End Sub
    Private Sub CmbItemNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' When GetUnitBarcode returns 1 for the typed code, focus goes straight to the
                ' unit and the blank check is skipped.
                If Clsmain.GetUnitBarcode(CmbItemNo.Text) = 1 Then
                    Me.CmbUnitName.Focus()
                    Exit Sub
                Else
                    If Me.CmbItemNo.Text.Trim = "" Then
                        Me.CmbItemNo.Focus()
                    Else : Me.CmbUnitName.Focus()
                    End If
                End If
            Case Keys.F1
                If Me.CmbItemNo.Text.Trim <> "" Then
                    Dim FrmSP As New BasicData.FrmSearchItemsAll
                    ' Searches by item number, where CmbItemName_KeyUp searches by name. A picked
                    ' result fills the same fields with the same ProTax scaling.
                    FrmSP.GETITEMSNO("", Me.CmbItemNo.Text)
                    FrmSP.ShowDialog()
                    If FrmSP.ItemSearchNo.Trim = "" Then
                        Me.CmbItemNo.Focus()
                    Else
                        Me.CmbItemNo.Text = FrmSP.ItemSearchNo
                        Me.CmbItemName.Text = FrmSP.ItemSearchName
                        WareID = FrmSP.WareSearchNo
                        TxtTaxPerItem.Text = Val(FrmSP.ItemTax) * Val(ProTax)
                        Me.CmbUnitName.Focus()
                        Me.CmbBatchNo.SelectedValue = FrmSP.BacthSearchNo
                    End If
                End If
        End Select
    End Sub
    Private Sub CmbUnitName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbUnitName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            ' A disabled warehouse combo is skipped on the way to quantity.
            Case Keys.Enter : If Me.CmbWarehoseName.Enabled = False Then
                    Me.TxtQty.Focus()
                Else : Me.CmbWarehoseName.Focus()
                End If
        End Select
    End Sub
    Private Sub CmbFund_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbFund.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter : If Me.CmbNameSalesman.Enabled = False Then
                    Me.TxtInvoiceSalesNo.Focus()
                Else : Me.CmbNameSalesman.Focus()
                End If

            Case Keys.F1
                ' The current fund is saved before the combo is refilled and restored afterwards,
                ' so reloading the list does not lose the selection.
                Dim vm As Integer = CmbFund.SelectedValue
                If currentLanguage = "ar-Sa" Then
                    Clsmain.FILLCOMBOBOX8("MainData", "MName", "MDCode", "MFrmValue", "0", "MBranchID", BranchID, Me.CmbFund)
                ElseIf currentLanguage = "en-Us" Then
                    Clsmain.FILLCOMBOBOX8("MainData", "MNameEng", "MDCode", "MFrmValue", "0", "MBranchID", BranchID, Me.CmbFund)
                End If
                CmbFund.SelectedValue = vm
        End Select
    End Sub

    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        ' Opens the item card only when BtnSave is disabled and permission 22 is granted.
        If BtnSave.Enabled = True Then Exit Sub
        If ClsPer.HasPermission(PermissionString, 22) = False Then Exit Sub
        Dim FrmItems As New BasicData.FrmItems
        FrmItems.MdiParent = Me.MdiParent
        ' The new item form shares this form's MDI parent and is opened on the double-clicked
        ' row's ItemID.
        FrmItems.GetItemNo(Me.DGVINVOICE.CurrentRow.Cells("ItemID").Value)
        FrmItems.Show()
    End Sub

    Private Sub TxtInvoiceNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtInvoiceNo.KeyDown, CmbNameCustomers.KeyDown, CmbTypeInvoice.KeyDown, CmbFund.KeyDown
        ' Enter's key press is suppressed on these four controls. Their KeyUp handlers still
        ' receive Enter and move focus.
        If e.KeyCode = Keys.Enter Then e.SuppressKeyPress = True
    End Sub

    Public Function GetItemR(ByVal ItemNoR As String)
        ' Stores the item number in the shared field ItemsNo, which BtnBrowse_Click reads after
        ' its search dialog closes.
        ItemsNo = ItemNoR
    End Function

    Private Sub BtnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrowse.Click
        Dim FrmSP As New BasicData.FrmSearchItems
        FrmSP.GETITEMSNO("RSIn", CmbItemNo.Text)
        FrmSP.ShowDialog()
        ' An empty ItemsNo means nothing was chosen. After use it is cleared, so a later browse
        ' that picks nothing does not reuse the old number.
        If ItemsNo <> "" Then
            CmbItemNo.Text = ItemsNo
            ' Runs the item number's Leave handler directly, so the chosen number is processed as
            ' if the user had tabbed out.
            CmbItemNo_Leave(sender, e)
            ItemsNo = ""
            CmbUnitName.Focus()
        End If
    End Sub

    Private Sub BtnCashier_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnCashier.Click
        BTNPRINTEDC()
    End Sub
End Class
