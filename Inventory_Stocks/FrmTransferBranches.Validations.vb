' Checks and prepares a stock transfer document whose lines sit in the DGVINVOICE grid.
' Validations checks the header before saving: document number, destination branch and warehouse,
' a single source warehouse, account setup, the date, and the required order link. ValidationsData
' checks one line before it enters the grid, and for linked orders it calls CheckQty, which uses
' SumQty on what the grid already holds. DeleteROW is shared state: empty means a new line, and
' otherwise it holds the text index of the grid row being replaced, which SumQty leaves out and
' which skips the warehouse check. BTNEDITRECORD and BTNUNDORECORD switch the form into and out of
' editing.
Imports Classes.ClsMain.clsMain
Imports BasicData
Imports Classes
Partial Public Class FrmTransferBranches
    Inherits System.Windows.Forms.Form

#Region "Buttons"

    Private Sub LblUserNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblUserNo.Click
        ' The report opens only when a user number other than "0" is shown and permission 477 is
        ' granted; it receives form type 27 and the current document number.
        If LblUserNo.Text <> "0" AndAlso ClsPer.HasPermission(PermissionString, 477) Then

            Dim frm As New FrmReportOfAllTransUser
            frm.FrmTypeID = 27
            frm.FrmInINo = TxtInvoiceNo.Text
            frm.MdiParent = MdiParent
            frm.Show()
        End If

    End Sub

    ''' <summary>
    ''' Editing needs a loaded document number; without permission 581, a PIN dialog must leave a
    ''' nonzero P or nothing changes.
    ''' </summary>
    Private Sub BTNEDITRECORD()
        If TxtInvoiceNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditDocN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If
        If ClsPer.HasPermission(PermissionString, 581) = False Then
            Dim frm As New FrmConfimPasswordPIN
            frm.ShowDialog()
            If frm.P = 0 Then Exit Sub
        End If
        X = True
        BtnEnableFalse()
        CmbItemNo.Focus()
        ' TypePr is text assigned to SelectedIndex; "-1" leaves the price list selection alone.
        If TypePr <> "-1" Then CmbPrice.SelectedIndex = TypePr
        ' Keeps the date, total and grid row count as they stood when editing began.
        DateBefer = DTInvoice.Text : AmountBefer = TxtTotal.Text : RecordBefer = DGVINVOICE.Rows.Count
    End Sub

    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        BTNEDITRECORD()
    End Sub

    ''' <summary>
    ''' Compares every row's WarehouseID with every other row's and returns False at the first
    ''' mismatch; an empty grid or any exception leaves True. Example: rows in warehouses 1, 1, 2
    ''' give False once row one meets row three.
    ''' </summary>
    Function GetMultWareHouse() As Boolean
        Dim retuen1 As Boolean = True
        Try
            For Each Row As DataGridViewRow In DGVINVOICE.Rows
                For Each R As DataGridViewRow In DGVINVOICE.Rows
                    If Row.Cells("WarehouseID").Value <> R.Cells("WarehouseID").Value Then
                        retuen1 = False
                        Return retuen1
                    End If
                Next
            Next
        Catch ex As Exception
        End Try
        Return retuen1
    End Function

    ''' <summary>
    ''' Returns False as soon as any grid row uses WareID as its warehouse, True otherwise,
    ''' including for an empty grid or on an exception.
    ''' </summary>
    Function GetWareHouseT(ByVal WareID As String) As Boolean
        Dim retuen1 As Boolean = True
        Try
            For Each Row As DataGridViewRow In DGVINVOICE.Rows
                If WareID = Row.Cells("WarehouseID").Value Then
                    retuen1 = False
                    Return retuen1
                End If
            Next
        Catch ex As Exception
        End Try
        Return retuen1
    End Function

    ''' <summary>
    ''' Runs the header checks in order; the first failure shows its message, focuses the control at
    ''' fault and returns False, and True is returned only if all pass.
    ''' </summary>
    Function Validations() As Boolean
        Validations = True
        If Not IsNumeric(TxtInvoiceNo.Text) Then
            MessageBox.Show(Clsmain.GetMsg("SelectDocNoN"), Clsmain.GetMsg("HeaderRepN")) : TxtInvoiceNo.Focus() : Return False
        ElseIf CmbWarehouseTo.Text = "" Then : MessageBox.Show(Clsmain.GetMsg("WarehousteTo"), Clsmain.GetMsg("HeaderRepN")) : CmbWarehouseTo.Focus() : Return False
        ElseIf CmbBranchTo.Text = "" Then : MessageBox.Show(Clsmain.GetMsg("BranchTo"), Clsmain.GetMsg("HeaderRepN")) : CmbBranchTo.Focus() : Return False
        ElseIf BranchID = CmbBranchTo.SelectedValue Then
            If Not GetWareHouseT(CmbWarehouseTo.SelectedValue) Then
                MessageBox.Show(Clsmain.GetMsg("NotWarehouseTransfer"), Clsmain.GetMsg("HeaderRepN")) : TxtInvoiceNo.Focus() : Return False : Exit Function
            End If
        End If
        If Not GetMultWareHouse() Then
            MessageBox.Show(Clsmain.GetMsg("WarehouseMult"), Clsmain.GetMsg("HeaderRepN")) : CmbWarehoseName.Focus() : Return False
        ElseIf Clsmain.GetAccountPost(9) = "0" Or Clsmain.GetEnter6("BranchsAndWarehouse", "BWAccID", "BWCode", CmbBranchTo.SelectedValue, "BWType", 0) = "0" Then
            Validations = False : MessageBox.Show(Clsmain.GetMsg("InventoryAccInOutN"), Clsmain.GetMsg("HeaderRepN")) : Exit Function
        End If
        ' An unreadable date only moves focus to the date box; no message is shown.
        If IsDate(DTInvoice.Text) Then
        Else : DTInvoice.Focus() : Return False : Exit Function
        End If
        ' The date text must lie between the ending and beginning values stored for the current
        ' FinancialID.
        If DTInvoice.Text > Clsmain.GetEnter4("FinancialYear", "EndingFYGr", "FinancialID", FinancialID) Or DTInvoice.Text < Clsmain.GetEnter4("FinancialYear", "BeginingFYGr", "FinancialID", FinancialID) Then
            MessageBox.Show(Clsmain.GetMsg("DateNotInYearN"), Clsmain.GetMsg("HeaderRepN")) : DTInvoice.Focus() : Return False : Exit Function
        End If
        ' Only an editable number is checked; any count other than "0" for this number, branch and
        ' financial year rejects it.
        If TxtInvoiceNo.ReadOnly = False Then
            If Clsmain.GetCount9("AllInvoices", "FrmValue", 5, "BranchID", BranchID, "FinancialID", FinancialID, "InvoiceID", TxtInvoiceNo.Text) = "0" Then
            Else
                MessageBox.Show(Clsmain.GetMsg("NoFoundDocN"), Clsmain.GetMsg("HeaderRepN")) : TxtInvoiceNo.Focus() : Return False : Exit Function
            End If
        End If

        ' Without permission 271 the document must carry a nonzero linked order number.
        If Not ClsPer.HasPermission(PermissionString, 271) Then
            If Val(TxtTypeOrderNo.Text) = 0 Then
                MessageBox.Show(Clsmain.GetMsg("OrdrNotTransfer"), Clsmain.GetMsg("HeaderRepN")) : CmbType.Focus() : Return False : Exit Function
            Else
            End If
        Else
        End If
    End Function

    Private Sub BtnUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUndo.Click
        BTNUNDORECORD()
    End Sub

    Private Sub BTNUNDORECORD()
        ' No is the default button; answering No changes nothing.
        Dim Result As String = MessageBox.Show(Clsmain.GetMsg("UndoDocNo"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
        If Result = vbYes Then
            ' On Yes the buttons are re-enabled, the fields cleared, the document list reloaded
            ' and the last record shown.
            X = False : BTNENABLEDTRUE() : CLEARDATA() : LoadDispayInvoices() : BTNLASTRECORD()
        Else
        End If
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

#End Region

#Region "Functions"
    'Clear The Text Of Combobox
    Sub ClearText()
        ' The unit, warehouse and batch selections are kept; only item, quantity, price, net value
        ' and the line's serial and notes are reset.
        CmbItemNo.Text = ""
        CmbItemName.Text = ""
        TxtQty.Text = ""
        TxtPrice.Text = ""
        TxtNetItems.Text = ""
        SerialNoR = ""
        NotesItemR = ""
    End Sub
    'Filling The Data Of Combobox
    Private Sub FillData()
        ' The blank row used for adding is skipped so only stored rows get their unit and
        ' warehouse combo cells set from the IDs.
        For Each NewRecord As DataGridViewRow In DGVINVOICE.Rows
            If NewRecord.IsNewRow = False Then
                NewRecord.Cells("CmbUnitD").Value = NewRecord.Cells("UnitID").Value
                NewRecord.Cells("CmbWare").Value = NewRecord.Cells("WarehouseID").Value
            End If
        Next
    End Sub
    'Cheak validity for data exist in grid before

    Function IsValis(ByVal i As String, ByVal i1 As String, ByVal i2 As String, ByVal i3 As String, ByVal Price As String) As String
        ' Returns, as text, the index of the first row matching item, unit, warehouse, batch and
        ' numeric price, or "" when none does. Prices compare through Val, so "10" and "10.00"
        ' match.
        IsValis = ""
        Try
            For Each Row As DataGridViewRow In DGVINVOICE.Rows
                If Row.Cells("ItemID").Value = i And Row.Cells("UnitID").Value = i1 And Row.Cells("WareHouseID").Value = i2 And Row.Cells("BatchNo").Value = i3 And Val(Row.Cells("Price").Value) = Val(Price) Then
                    Dim intvalue As Int32
                    intvalue = Row.Cells("ItemID").RowIndex
                    IsValis = intvalue.ToString
                    Exit For
                End If
            Next
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Returns the index of the first row whose warehouse differs from i, or "" when all rows share
    ''' it or the grid is empty.
    ''' </summary>
    Function IsValisWare(ByVal i As String) As String
        IsValisWare = ""
        Try
            For Each Row As DataGridViewRow In DGVINVOICE.Rows
                If Row.Cells("WareHouseID").Value <> i Then
                    Dim intvalue As Int32
                    intvalue = Row.Cells("ItemID").RowIndex
                    IsValisWare = intvalue.ToString
                    Exit For
                End If
            Next
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Totals Quantity times QuantityFull over rows with the same item, warehouse and batch,
    ''' leaving out the row at DeleteROW. Example: rows of 2 × 12 and 3 × 1 sum to 27. An exception
    ''' returns the partial sum.
    ''' </summary>
    Function SumQty(ByVal i As String, ByVal i1 As String, ByVal i2 As String)
        SumQty = 0
        Try
            For Each Row As DataGridViewRow In DGVINVOICE.Rows
                If DeleteROW <> Row.Cells("ItemID").RowIndex.ToString Then
                    If Row.Cells("ItemID").Value = i And Row.Cells("WareHouseID").Value = i1 And Row.Cells("BatchNo").Value = i2 Then
                        SumQty = (Val(Row.Cells("Quantity").Value) * Val(Row.Cells("QuantityFull").Value)) + Val(SumQty)
                    End If
                End If
            Next
        Catch ex As Exception
        End Try
    End Function
    '``````````````````````````````````validate data 
    Function ValidationsData() As Boolean
        ValidationsData = True
        ' Loads the item into ClsItems; ItemCodeID, ItemStats and ItemType read below come from
        ' this call.
        ClsItems.GetItemsData(CmbItemNo.Text)
        If ClsItems.ItemCodeID = "" Then
            MessageBox.Show(Clsmain.GetMsg("CmbItemNameNotN"), Clsmain.GetMsg("HeaderRepN")) : Return False : Exit Function
        End If
        If ClsItems.ItemStats = "1" Then
            MessageBox.Show(Clsmain.GetMsg("NotActive"), Clsmain.GetMsg("HeaderRepN")) : CmbItemNo.Focus() : Return False : Exit Function
        End If
        If Len(CmbItemName.Text) = 0 Then : MessageBox.Show(Clsmain.GetMsg("CmbItemNameN"), Clsmain.GetMsg("HeaderRepN")) : CmbItemName.Focus() : Return False : Exit Function
        ElseIf Len(CmbUnitName.Text) = 0 Then : MessageBox.Show(Clsmain.GetMsg("CmbUnitN"), Clsmain.GetMsg("HeaderRepN")) : CmbUnitName.Focus() : Return False : Exit Function
        ElseIf Len(CmbWarehoseName.Text) = 0 Then : MessageBox.Show(Clsmain.GetMsg("CmbWareN"), Clsmain.GetMsg("HeaderRepN")) : CmbWarehoseName.Focus() : Return False : Exit Function
        ElseIf Val(TxtQty.Text) <= 0 Then : MessageBox.Show(Clsmain.GetMsg("EnterQunatityN"), Clsmain.GetMsg("HeaderRepN")) : TxtQty.Focus() : Return False : Exit Function
        ElseIf Val(TxtPrice.Text) < 0 Then : MessageBox.Show(Clsmain.GetMsg("EnterPriceItemN"), Clsmain.GetMsg("HeaderRepN")) : TxtPrice.Focus() : Return False : Exit Function
        End If
        ' The single-warehouse check applies only to new lines, not to a row being replaced.
        If DeleteROW = "" Then
            If IsValisWare(CmbWarehoseName.SelectedValue) <> "" Then
                MessageBox.Show(Clsmain.GetMsg("WarehouseMult"), Clsmain.GetMsg("HeaderRepN")) : CmbWarehoseName.Focus() : Return False : Exit Function
            End If
        End If
        ' A zero in TxtQtyFill is refused here, which also keeps CheckQty's division from meeting
        ' zero.
        If Val(TxtQtyFill.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("NotAddQuelZeroN"), Clsmain.GetMsg("HeaderRepN")) : TxtQtyFill.Focus() : Return False : Exit Function
        End If
        Dim cls As New Classes.ClsPermissions
        ' Net value per unit is compared with the item's type-2 price. Example: net 90 over
        ' quantity 10 gives 9.00; against 9.50 it falls short, so permission 287 allows a Yes/No
        ' override and without it the line is refused.
        If Math.Round(Val(TxtNetItems.Text) / (Val(TxtQty.Text)), 2) < Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 2)), 2) Then
            If cls.HasPermission(PermissionString, 287) Then
                Dim IntB As String = MessageBox.Show(Clsmain.GetMsg("EnterCostN") & vbCrLf & Clsmain.GetMsg("ConN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If IntB = vbYes Then
                Else : Return False : Exit Function
                End If
            Else : MessageBox.Show(Clsmain.GetMsg("EnterCostN"), Clsmain.GetMsg("HeaderRepN")) : TxtPrice.Focus() : Return False : Exit Function
            End If
        End If
        ' The minimum price check is skipped only when price list 2 is selected and the combo is
        ' disabled.
        If Not (CmbPrice.SelectedIndex = 2 And CmbPrice.Enabled = False) Then

            If Math.Round(Val(TxtPrice.Text), 2) < Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 3)), 2) Then
                If cls.HasPermission(PermissionString, 631) Then
                    Dim IntC As String = MessageBox.Show(Clsmain.GetMsg("MinPrice") & vbCrLf & Clsmain.GetMsg("ConN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If IntC = vbYes Then
                    Else : TxtPrice.Text = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 3)), 3) : Return False : Exit Function
                    End If
                Else : MessageBox.Show(Clsmain.GetMsg("MinPrice"), Clsmain.GetMsg("HeaderRepN")) : TxtPrice.Focus() : Return False : Exit Function
                End If
            End If
        End If

        If Not cls.HasPermission(PermissionString, 271) Then
            If Val(TxtTypeOrderNo.Text) = 0 Then
                MessageBox.Show(Clsmain.GetMsg("OrdrNotTransfer"), Clsmain.GetMsg("HeaderRepN")) : CmbType.Focus() : Return False : Exit Function
            End If
        End If
        ' Remaining-quantity check runs when the line is linked to a sales invoice (type 3).
        If CmbType.SelectedIndex = 3 And Val(TxtTypeOrderNo.Text) <> 0 Then
            ' True from CheckQty means the quantity was too large and has already been cut back.
            If CheckQty() = True Then
                TxtQty.Focus() : Return False : Exit Function
            End If
        End If

        ' Items whose type is "1" skip the GetQuantity stock check; for others a True result
        ' refuses the line.
        If ClsItems.ItemType <> "1" Then
            If GetQuantity() = True Then
                ValidationsData = False : TxtQty.Focus() : Exit Function
            Else
            End If
        Else
        End If
    End Function


    'Cheak Qauntity Of Sales With Edit
    Function CheckQty() As Boolean
        Dim Qty As String, ReturnReceive As String = ""
        Dim SQLWhare As String = "0"
        Try
            CheckQty = False
            ReturnReceive = ""
            ' Remaining base quantity is what GetQuantityReturn reports, minus GetDeliveryQty,
            ' minus what the grid already holds for this item, source warehouse and batch.
            Qty = (Clsmain.GetQuantityReturn(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehouseTo.SelectedValue, CmbBranchTo.SelectedValue, TxtTypeOrderNo.Text, FinancialID, 9, CmbBatchNo.SelectedValue) - GetDeliveryQty()) - Val(SumQty(CmbItemNo.Text, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue))
            If Val(TxtQtyFill.Text) = 0 Then
            Else : SQLWhare = Math.Round(Val((Val(Qty) / Val(TxtQtyFill.Text))), 2)
            End If
            If Val(TxtQty.Text) > Val(SQLWhare) Then
                ' In that example, entering 4 shows the limit, sets the quantity to 3.33 and
                ' returns True; an exception leaves the result False.
                MessageBox.Show(Clsmain.GetMsg("QrtChekSalesDel") & vbCrLf & Clsmain.GetMsg("AtualQtyNDel") & SQLWhare, Clsmain.GetMsg("HeaderRepN")) : TxtQty.Text = SQLWhare : CheckQty = True
            End If

        Catch ex As Exception
        End Try
    End Function
#End Region

End Class
