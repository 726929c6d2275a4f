' Handles the destination branch and warehouse on the branch transfer form and loads transfer
' lines from source documents into the grid. Enter-key handlers move focus along a fixed field
' order, and F3 opens a search dialog whose returned ID becomes the combo's value. Committing a
' destination branch refills its warehouse list and then calls BalanceBranch.
' BranchWarehouseEnbled locks that pair once lines exist or a point-of-sale branch or warehouse is
' set. The three loaders share the Ad adapter and cmd builder, fill TbD or Tb, bind it to
' DGVINVOICE, and always finish with SUMTotal then FillData.
Imports System.Linq
Imports System.Xml.Linq
Imports Inventory_Stocks.clsMain
Imports Inventory_Stocks.ClsSetting
Imports Inventory_Stocks.ClsPermission
Imports System.Data.SqlClient
Imports Inventory_Stocks.ModInventory
Imports Inventory_Stocks.rptCrystal
Imports Inventory_Stocks.Ds_Rpt
Imports BasicData.FrmSearchData
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class FrmTransferBranches
    Inherits System.Windows.Forms.Form

    Private Sub CmbBranchTo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbBranchTo.KeyUp
        ' Errors are ignored so that a failed search dialog or focus change never interrupts
        ' typing.
        On Error Resume Next
        Select Case (e.KeyCode)
            ' Key code 13 is Enter and moves on to the destination warehouse; 114 is F3 and opens
            ' the search dialog.
            Case 13
                CmbWarehouseTo.Focus()
            Case 114
                Dim OpenSearch As New BasicData.FrmSearchData
                OpenSearch.Frm = "16"
                OpenSearch.ShowDialog()
                ' A result of "0" means the dialog closed without a choice, so the current branch
                ' is kept.
                If OpenSearch.NOR <> "0" Then
                    CmbBranchTo.SelectedValue = OpenSearch.NOR
                End If
        End Select
    End Sub

    Public Sub ShowWarehouse()
        ' The display column follows the UI language and the list is filtered by BranchID, so the
        ' warehouse list must be refilled after every branch change. Any other language value
        ' leaves the combo unfilled.
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX6("ViewWarwHouseRelted", "BWBrWaName", "WarehouseID", "BranchID", CmbBranchTo.SelectedValue, CmbWarehouseTo)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("ViewWarwHouseRelted", "BWBrWaNameEng", "WarehouseID", "BranchID", CmbBranchTo.SelectedValue, CmbWarehouseTo)
        End If
    End Sub
    ''' <summary>
    ''' Warehouses are refilled first so that BalanceBranch runs against the new branch's list.
    ''' </summary>
    Private Sub CmbBranchTo_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbBranchTo.SelectionChangeCommitted
        ShowWarehouse()
        BalanceBranch()
    End Sub

    Public Sub BranchWarehouseEnbled()
        Try
            ' Both sides of And are evaluated. The pair is locked only when a type other than the
            ' first is chosen, an order number other than "0" is entered, and the grid already
            ' holds lines, so loaded lines cannot be moved to another branch.
            If CmbType.SelectedIndex <> 0 And TxtTypeOrderNo.Text <> "0" Then
                If DGVINVOICE.Rows.Count > 0 Then
                    CmbBranchTo.Enabled = False
                    CmbWarehouseTo.Enabled = False
                Else
                    CmbBranchTo.Enabled = True
                    CmbWarehouseTo.Enabled = True
                End If
            Else
                CmbBranchTo.Enabled = True
                CmbWarehouseTo.Enabled = True
            End If

            ' A fixed point-of-sale branch or warehouse overrides the rules above and always
            ' disables its combo, even when its value is not reassigned.
            If BranchFromPosID <> "0" Then
                If X = False Then
                    CmbBranchTo.SelectedValue = BranchFromPosID
                End If
                CmbBranchTo.Enabled = False
            End If
            If WarehouseFromPosID <> "0" Then

                If X = False Then
                    ' The warehouse list must be refilled for the fixed branch before the fixed
                    ' warehouse can be selected from it.
                    ShowWarehouse()
                    CmbWarehouseTo.SelectedValue = WarehouseFromPosID
                End If
                CmbWarehouseTo.Enabled = False
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BtnNew_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BtnNew.KeyUp
        On Error Resume Next
        Select Case (e.KeyCode)
            Case 13
                TxtInvoiceNo.Focus()
        End Select

    End Sub
    Private Sub TxtInvoiceNo_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtInvoiceNo.KeyUp
        ' When the date field is disabled, Enter skips it and goes to the first enabled field
        ' among type, cost center and destination branch.
        If DTInvoice.Enabled = False Then
            On Error Resume Next
            Select Case (e.KeyCode)
                Case 13
                    If CmbType.Enabled = True Then
                        CmbType.Focus()
                    Else
                        If CmbCostCenter.Enabled = True Then
                            CmbCostCenter.Focus()
                        Else
                            CmbBranchTo.Focus()
                        End If
                    End If
            End Select
        Else
            On Error Resume Next
            Select Case (e.KeyCode)
                Case 13
                    DTInvoice.Focus()
            End Select
        End If
    End Sub
    Private Sub CmbWarehouseTo_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbWarehouseTo.KeyUp
        On Error Resume Next
        Select Case (e.KeyCode)
            Case 13
                CmbType.Focus()
            ' F3 here opens the same search dialog with a different Frm code, and a returned "0"
            ' again leaves the selection unchanged.
            Case 114
                Dim OpenSearch As New BasicData.FrmSearchData
                OpenSearch.Frm = "25"
                OpenSearch.ShowDialog()
                If OpenSearch.NOR <> "0" Then
                    CmbWarehouseTo.SelectedValue = OpenSearch.NOR
                End If
        End Select
    End Sub

    Private Sub CmbPrice_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbPrice.KeyUp
        On Error Resume Next
        Select Case (e.KeyCode)
            Case 13
                CmbCostCenter.Focus()
        End Select
    End Sub
    Private Sub BtnAddItem_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BtnAddItem.KeyUp
        On Error Resume Next
        Select Case (e.KeyCode)
            Case 13
                CmbItemName.Focus()
        End Select

    End Sub

    ''' <summary>
    ''' Running the commit handler on Leave also refreshes warehouses and balance when the branch
    ''' was typed rather than picked from the list. Any error is swallowed.
    ''' </summary>
    Private Sub CmbBranchTo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbBranchTo.Leave
        Try
            CmbBranchTo_SelectionChangeCommitted(sender, e)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        ' Item details open only for a saved document, that is once BtnSave is disabled, and only
        ' with permission 22. The item form becomes a child of the same MDI parent.
        If BtnSave.Enabled = False Then
            If ClsPer.HasPermission(PermissionString, 22) Then
                If DGVINVOICE.CurrentRow Is Nothing Then Exit Sub
                Dim Open As New BasicData.FrmItems
                Open.MdiParent = Me.MdiParent
                Open.GetItemNo(DGVINVOICE.CurrentRow.Cells("ItemID").Value)
                Open.Show()
            End If
        End If
    End Sub
    Function GetReturnNo()
        Dim InvoiceIDNo = ""
        ' Apostrophes in the invoice number are doubled before it goes into the SQL text. The
        ' looked-up value is written straight to LblReturnInNo.
        LblReturnInNo.Text = Clsmain.MaxAccount("Select InvoiceID from AllInvoices where QutationID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue=6 and ReturnInvoiceID='" & TxtInvoiceNo.Text.Replace("'", "''") & "'")
        Return InvoiceIDNo
    End Function
    Private Sub CmbPrice_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbPrice.SelectedIndexChanged
        PriceType()
    End Sub
    Private Sub DGVINVOICE_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try
            ' Masking runs only while TxtPrice hides its text. Price and NetDetails are shown as
            ' asterisks of the same length, for example 12.5 becomes four stars. Only the
            ' displayed text changes, not the bound value.
            If TxtPrice.PasswordChar = "*" Then
                If DGVINVOICE.Columns(e.ColumnIndex).Name.Equals("Price") Or DGVINVOICE.Columns(e.ColumnIndex).Name.Equals("NetDetails") Then
                    If Not e.Value Is Nothing Then
                        e.Value = New String("*"c, e.Value.ToString.Length)
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Loads the lines of source invoice ID into TbD as a transfer receipt. Each quantity is
    ''' reduced by what other receipts against the same order have already taken, and lines are then
    ''' limited by stock unless permission 283 is held.
    ''' </summary>
    Private Sub FillGridAdjuInvoice(ByVal ID As String)
        Dim FQty As String
        Dim QtyA As String
        Dim CostPrice As String = ""
        Dim ItemN As String = ""
        If currentLanguage = "ar-Sa" Then
            ItemN = "ItemName"
        ElseIf currentLanguage = "en-Us" Then
            ItemN = "ItemNameEng"
        End If
        ' The CmbPrice index picks which UnitsItems price column becomes Price. An index outside 0
        ' to 4 leaves CostPrice empty.
        If CmbPrice.SelectedIndex = 0 Then
            CostPrice = "UnitSalesPrice"
        ElseIf CmbPrice.SelectedIndex = 1 Then
            CostPrice = "UnitPriceCost"
        ElseIf CmbPrice.SelectedIndex = 2 Then
            CostPrice = "UnitPriceAverage"
        ElseIf CmbPrice.SelectedIndex = 3 Then
            CostPrice = "UnitMinSalesPrice"
        ElseIf CmbPrice.SelectedIndex = 4 Then
            CostPrice = "UnitWholePrice"
        End If
        ' Sums the quantities of other documents with FrmValue 5 and TypeReturn 3 for the same
        ' order number, item, unit and batch. The current document is left out so that re-editing
        ' it does not count its own lines. No match gives 0.
        Dim QtyRe As String = "isnull((select  sum(Quantity) from       ViewAllInvoice_InvoiceDetails where ItemID=AllInvoicesDetails.ItemID and UnitID=AllInvoicesDetails.UnitID  and BatchNo=AllInvoicesDetails.BatchNo and BranchID=" & BranchID & " and OrderPurchase=@OrderPurchase and FrmValue=5 and TypeReturn=3 and InvoiceCode<>@CurrentInvoiceCode),0)"
        Dim TestUnit As String = "(Select Round(" & CostPrice & ",3) from UnitsItems where ItemID=AllInvoicesDetails.ItemID and UnitID=AllInvoicesDetails.UnitID and BranchID=" & BranchID & ")"
        Dim TestCost As String = "(Select Round(UnitPriceAverage,3) from UnitsItems where ItemID=AllInvoicesDetails.ItemID and UnitID=AllInvoicesDetails.UnitID and BranchID=" & BranchID & ")"

        ' With no point-of-sale warehouse, each line takes the lowest WarehouseID holding that
        ' item and batch in the branch, and its stock is read from that warehouse. Otherwise every
        ' line uses WarehousePosID.
        If WarehousePosID = "0" Then
            QtyA = "(Select sum(QuantityAv) from Quantity where ItemID=AllInvoicesDetails.ItemID and WarehouseID=(Select Min(WarehouseID) from Quantity where ItemID=AllInvoicesDetails.ItemID and BatchNo=AllInvoicesDetails.BatchNo and BranchID=" & BranchID & ") and  BatchNo=AllInvoicesDetails.BatchNo and BranchID=" & BranchID & ")"
            Ad = New SqlDataAdapter("Select  ID,InvoiceCode,ItemID,Case When  BatchNo ='' then (Select " & ItemN & " from Items where Items.ItemID=AllInvoicesDetails.ItemID) else (select " & ItemN & " from Items where Items.ItemID=AllInvoicesDetails.ItemID) +' # '+ BatchNo end  as CmbItemNameD,UnitID,isnull((Select Min(WarehouseID) from Quantity where ItemID=AllInvoicesDetails.ItemID and BatchNo=AllInvoicesDetails.BatchNo and BranchID=" & BranchID & "),0) as WarehouseID,BatchNo,(Quantity)-" & QtyRe & " as Quantity,0 as QuantityBouns,QuantityFull," & TestUnit & " as Price,0 as TotalDetails,0 as DiscountDetails,0 as TaxDetails,0 as NetDetails," & TestCost & " as CostPrice,0 as OtherPrice,OfferItem,ProductItem,SerialNo,NotesItem," & QtyA & " as QtyAv from AllInvoicesDetails where InvoiceCode=@ID", SqlConstring)
        Else
            FQty = "(Select sum(QuantityAv) from Quantity where ItemID=AllInvoicesDetails.ItemID and WarehouseID=" & WarehousePosID & " and  BatchNo=AllInvoicesDetails.BatchNo and BranchID=" & BranchID & ")"
            Ad = New SqlDataAdapter("Select  ID,InvoiceCode,ItemID,Case When  BatchNo ='' then (Select " & ItemN & " from Items where Items.ItemID=AllInvoicesDetails.ItemID) else (select " & ItemN & " from Items where Items.ItemID=AllInvoicesDetails.ItemID) +' # '+ BatchNo end  as CmbItemNameD,UnitID," & WarehousePosID & " as WarehouseID,BatchNo,(Quantity)-" & QtyRe & " as Quantity,0 as QuantityBouns,QuantityFull," & TestUnit & " as Price,0 as TotalDetails,0 as DiscountDetails,0 as TaxDetails,0 as NetDetails," & TestCost & " as CostPrice,0 as OtherPrice,OfferItem,ProductItem,SerialNo,NotesItem," & FQty & " as QtyAv from AllInvoicesDetails where InvoiceCode=@ID Order By ID", SqlConstring)
        End If
        Ad.SelectCommand.Parameters.AddWithValue("@ID", ID)
        Ad.SelectCommand.Parameters.AddWithValue("@OrderPurchase", TxtTypeOrderNo.Text)
        Ad.SelectCommand.Parameters.AddWithValue("@CurrentInvoiceCode", TxtID.Text)
        cmd = New SqlCommandBuilder(Ad)
        TbD.Clear()
        Ad.Fill(TbD)

        ' Example: a line of 10 with 4 already received elsewhere becomes 6, and at price 2.5 its
        ' total and net are 15. Rows after Fill are unchanged, so Delete only marks them and keeps
        ' the indexes stable until AcceptChanges removes them.
        For I As Integer = 0 To TbD.Rows.Count - 1
            ' A line is dropped when nothing is left to receive or no warehouse was found for it,
            ' since that warehouse comes back as 0.
            If TbD.Rows(I)("Quantity") > 0 And Val(TbD.Rows(I)("WareHouseID")) Then
                TbD.Rows(I)("TotalDetails") = Math.Round(Val(TbD.Rows(I)("Quantity")) * Val(TbD.Rows(I)("Price")), 3)
                TbD.Rows(I)("NetDetails") = Math.Round(Val(TbD.Rows(I)("TotalDetails")), 3)
            Else
                TbD.Rows(I).BeginEdit()
                TbD.Rows(I).Delete()
            End If
        Next
        TbD.AcceptChanges()

        ' An empty table here means every line of the order was already received. The order number
        ' is cleared and totals are still recalculated.
        If TbD.Rows.Count = 0 Then
            MessageBox.Show(Clsmain.GetMsg("ReturnAllItemsTransfered"), Clsmain.GetMsg("HeaderRepN"))
            TxtTypeOrderNo.Text = ""
            TxtTypeOrderNo.Focus()
            TbD.Clear()
            SUMTotal()
            FillData()
            Exit Sub
        End If
        ' Without permission 283 a line may not exceed stock, where stock is QtyAv divided by the
        ' unit's QuantityFull, rounded to 2 places. Example: QtyAv 50 and QuantityFull 12 give
        ' 4.17, so a line of 6 is cut to 4.17. A line whose QtyAv is 0 or less is removed.
        If Not ClsPer.HasPermission(PermissionString, 283) Then
            For I As Integer = 0 To TbD.Rows.Count - 1
                If Val(TbD.Rows(I)("Quantity")) <= Math.Round(Val(TbD.Rows(I)("QtyAv")) / Val(TbD.Rows(I)("QuantityFull")), 2) Then
                    TbD.Rows(I)("TotalDetails") = Math.Round(Val(TbD.Rows(I)("Quantity")) * Val(TbD.Rows(I)("Price")), 3)
                    TbD.Rows(I)("NetDetails") = Math.Round(Val(TbD.Rows(I)("TotalDetails")), 3)
                Else
                    If Val(TbD.Rows(I)("QtyAv")) > 0 Then
                        TbD.Rows(I)("Quantity") = Math.Round(Val(TbD.Rows(I)("QtyAv")) / Val(TbD.Rows(I)("QuantityFull")), 2)
                        TbD.Rows(I)("TotalDetails") = Math.Round(Val(TbD.Rows(I)("Quantity")) * Val(TbD.Rows(I)("Price")), 3)
                        TbD.Rows(I)("NetDetails") = Math.Round(Val(TbD.Rows(I)("TotalDetails")), 3)
                    Else
                        TbD.Rows(I).BeginEdit()
                        TbD.Rows(I).Delete()
                    End If
                End If
            Next
            TbD.AcceptChanges()
        End If
        DGVINVOICE.DataSource = TbD
        ' This second empty check catches orders whose lines all fell away because of the stock
        ' limit.
        If TbD.Rows.Count = 0 Then
            MessageBox.Show(Clsmain.GetMsg("ReciveTransferQty"), Clsmain.GetMsg("HeaderRepN"))
            TxtTypeOrderNo.Text = ""
            TxtTypeOrderNo.Focus()
            TbD.Clear()
        End If
        SUMTotal()
        FillData()
    End Sub

    ''' <summary>
    ''' Loads the lines of request ID into TbD with each line's own warehouse and no deduction for
    ''' earlier receipts. Price and cost are taken from UnitsItems for this branch.
    ''' </summary>
    Private Sub FillGridAdjuReturnRequstBranch(ByVal ID As String)
        Dim QtyA As String
        Dim CostPrice As String = ""
        Dim ItemN As String = ""
        If currentLanguage = "ar-Sa" Then
            ItemN = "ItemName"
        ElseIf currentLanguage = "en-Us" Then
            ItemN = "ItemNameEng"
        End If
        If CmbPrice.SelectedIndex = 0 Then
            CostPrice = "UnitSalesPrice"
        ElseIf CmbPrice.SelectedIndex = 1 Then
            CostPrice = "UnitPriceCost"
        ElseIf CmbPrice.SelectedIndex = 2 Then
            CostPrice = "UnitPriceAverage"
        ElseIf CmbPrice.SelectedIndex = 3 Then
            CostPrice = "UnitMinSalesPrice"
        ElseIf CmbPrice.SelectedIndex = 4 Then
            CostPrice = "UnitWholePrice"
        End If
        Dim TestUnit As String = "(Select Round(" & CostPrice & ",3) from UnitsItems where ItemID=AllInvoicesDetails.ItemID and UnitID=AllInvoicesDetails.UnitID and BranchID=" & BranchID & ")"
        Dim TestCost As String = "(Select Round(UnitPriceAverage,3) from UnitsItems where ItemID=AllInvoicesDetails.ItemID and UnitID=AllInvoicesDetails.UnitID and BranchID=" & BranchID & ")"
        ' Stock is read from the warehouse and batch stored on each line, not from a point-of-sale
        ' warehouse.
        QtyA = "(Select sum(QuantityAv) from Quantity where ItemID=AllInvoicesDetails.ItemID and WarehouseID=AllInvoicesDetails.WarehouseID and  BatchNo=AllInvoicesDetails.BatchNo and BranchID=" & BranchID & ")"
        Ad = New SqlDataAdapter("Select  ID,InvoiceCode,ItemID,Case When  BatchNo ='' then (Select " & ItemN & " from Items where Items.ItemID=AllInvoicesDetails.ItemID) else (select " & ItemN & " from Items where Items.ItemID=AllInvoicesDetails.ItemID) +' # '+ BatchNo end  as CmbItemNameD,UnitID,WarehouseID,BatchNo,Quantity,0 as QuantityBouns,QuantityFull," & TestUnit & " as Price,0 as TotalDetails,0 as DiscountDetails,0 as TaxDetails,0 as NetDetails," & TestCost & " as CostPrice,0 as OtherPrice,OfferItem,ProductItem,SerialNo,NotesItem," & QtyA & " QtyAv from AllInvoicesDetails where InvoiceCode=@ID Order By ID", SqlConstring)
        Ad.SelectCommand.Parameters.AddWithValue("@ID", ID)
        cmd = New SqlCommandBuilder(Ad)
        TbD.Clear()
        Ad.Fill(TbD)
        ' With permission 283 every line keeps its full quantity, and totals are simply quantity
        ' times price rounded to 3 places.
        If ClsPer.HasPermission(PermissionString, 283) Then
            For I As Integer = 0 To TbD.Rows.Count - 1
                TbD.Rows(I)("TotalDetails") = Math.Round(Val(TbD.Rows(I)("Quantity")) * Val(TbD.Rows(I)("Price")), 3)
                TbD.Rows(I)("NetDetails") = Math.Round(Val(TbD.Rows(I)("TotalDetails")), 3)
            Next
        Else
            For I As Integer = 0 To TbD.Rows.Count - 1
                ' Example: quantity 3, QtyAv 24 and QuantityFull 6 give a limit of 4, so the line
                ' stays as it is. With QtyAv 12 the limit is 2 and the quantity is cut to 2.
                If Val(TbD.Rows(I)("Quantity")) <= Math.Round(Val(TbD.Rows(I)("QtyAv")) / Val(TbD.Rows(I)("QuantityFull")), 2) Then
                    TbD.Rows(I)("TotalDetails") = Math.Round(Val(TbD.Rows(I)("Quantity")) * Val(TbD.Rows(I)("Price")), 3)
                    TbD.Rows(I)("NetDetails") = Math.Round(Val(TbD.Rows(I)("TotalDetails")), 3)
                Else
                    If Val(TbD.Rows(I)("QtyAv")) > 0 Then
                        TbD.Rows(I)("Quantity") = Math.Round(Val(TbD.Rows(I)("QtyAv")) / Val(TbD.Rows(I)("QuantityFull")), 2)
                        TbD.Rows(I)("TotalDetails") = Math.Round(Val(TbD.Rows(I)("Quantity")) * Val(TbD.Rows(I)("Price")), 3)
                        TbD.Rows(I)("NetDetails") = Math.Round(Val(TbD.Rows(I)("TotalDetails")), 3)
                    Else
                        TbD.Rows(I).BeginEdit()
                        TbD.Rows(I).Delete()
                    End If
                End If
            Next
            ' Rows marked for deletion stay in TbD until this call, so the grid must not be bound
            ' before it.
            TbD.AcceptChanges()
        End If

        DGVINVOICE.DataSource = TbD
        SUMTotal()
        FillData()
    End Sub
    ''' <summary>
    ''' Reads booking lines from ViewAllInvoice_InvoiceDetails with no stock checks and no
    ''' permission checks. It fills Tb rather than TbD, so the grid is bound to a different table
    ''' than the other two loaders use.
    ''' </summary>
    Private Sub FillGridAdjuReturnBooking(ByVal ID As String)
        Dim CostPrice As String = ""
        ' Cost is still the branch's average unit price from UnitsItems, while the selling figures
        ' come from the stored net.
        Dim TestCost As String = "(Select Round(UnitPriceAverage,3) from UnitsItems where ItemID=ViewAllInvoice_InvoiceDetails.ItemID and UnitID=ViewAllInvoice_InvoiceDetails.UnitID and BranchID=" & BranchID & ")"
        If currentLanguage = "ar-Sa" Then
            ' Here CostPrice holds the item display expression, where a batch is shown as name #
            ' batch, and not a price column.
            CostPrice = "Case When  BatchNo ='' then ItemName  else ItemName +' # '+ BatchNo end"
        ElseIf currentLanguage = "en-Us" Then
            CostPrice = "Case When  BatchNo ='' then ItemNameEng  else ItemNameEng +' # '+ BatchNo end"
        End If
        Dim ItemT As New DataSet
        ' Price is recovered from the stored net. For example, net 30 over quantity 4 gives 7.5. A
        ' line with Quantity 0 gets price 0. Only lines with
        ' ProductItem '0' are loaded, and they go into Tb, not TbD.
        Ad = New SqlDataAdapter("Select  ID, InvoiceCode, ItemID," & CostPrice & " as CmbItemNameD, UnitID, WarehouseID,BatchNo,  Quantity, QuantityBouns, QuantityFull, isnull(Round((NetDetails/NullIf(Quantity,0)),3),0) as Price,  Round(NetDetails,3) as TotalDetails, 0 as DiscountDetails,0 as TaxDetails, Round(NetDetails,3) as NetDetails," & TestCost & " as  CostPrice, 0.00 as OtherPrice,0 as OfferItem,0 as ProductItem,SerialNo,'' as NotesItem from ViewAllInvoice_InvoiceDetails where InvoiceCode =@ID and ProductItem='0' Order By ID", SqlConstring)
        Ad.SelectCommand.Parameters.AddWithValue("@ID", ID)
        ' The command builder is created from the booking query, which replaces the one built by
        ' the earlier loaders.
        cmd = New SqlCommandBuilder(Ad)
        Tb.Clear()
        Ad.Fill(Tb)

        ' Totals are recalculated right after binding, so they reflect Tb even when the booking
        ' has no matching lines.
        DGVINVOICE.DataSource = Tb
        SUMTotal()
        FillData()
    End Sub

End Class
