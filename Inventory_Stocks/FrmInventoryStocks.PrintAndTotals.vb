Imports System.Data.SqlClient
Imports Inventory_Stocks.ModInventory
Imports Classes
Imports BasicData
Imports PointOfSales
Imports Reports
Partial Public Class FrmInventoryStocks
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Asks for confirmation with No as the default button. On Yes, the edit is dropped without
    ''' saving: X goes back to False so the next SaveRecord takes the new-document path, the grid
    ''' fills the form again (the reverse of the Bottom dock set in BTNEDITRECORD), the buttons are
    ''' re-enabled and BTNLASTRECORD is called.
    ''' </summary>
    Private Sub BTNUNDORECORD()
        Dim j As String
        j = MessageBox.Show(Clsmain.GetMsg("UndoDocNo"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
        If j = vbYes Then
            X = False
            DGVINVOICE.Dock = DockStyle.Fill
            BTNENABLEDTRUE()
            BTNLASTRECORD()
        Else
            Exit Sub
        End If
    End Sub
    Private Sub BtnUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUndo.Click
        Call BTNUNDORECORD()
    End Sub
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Copies each row's UnitID and WarehouseID into the combo columns CmbUnitD and CmbWare so the
    ''' combos show the row's unit and warehouse. It is called after each refill of the grid in this
    ''' file, always after SUMTotal.
    ''' </summary>
    Private Sub FillData()
        For Each r As DataGridViewRow In DGVINVOICE.Rows
            If Not r.IsNewRow Then

                r.Cells("CmbUnitD").Value = r.Cells("UnitID").Value

                r.Cells("CmbWare").Value = r.Cells("WarehouseID").Value
            End If

        Next r
    End Sub
    ''' <summary>
    ''' Passes 1 to GetTypeAddjR and opens the report form beside this one under the same MDI
    ''' parent. This form is hidden, not closed, so its current state stays in memory.
    ''' </summary>
    Public Sub BTNFINDRECORD()
        Dim frm As New FrmReportOfInventroyStocks
        frm.GetTypeAddjR(1)
        frm.MdiParent = Me.MdiParent
        frm.Show()
        Me.Hide()
    End Sub
    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        Call BTNFINDRECORD()
    End Sub
    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        Call BTNPRINTED()
    End Sub
    ''' <summary>
    ''' The copy counter goes up and the button is disabled before any work, so a second click
    ''' cannot start another print meanwhile. If anything throws, the Catch takes the counter back
    ''' down by one and re-enables the button, so a failed print is not counted. Example: "2"
    ''' becomes 3 when printing starts and returns to 2 if the report fails.
    ''' </summary>
    Public Function BTNPRINTED()
        Try
            Dim Sql As String = ""
            Dim DS As New DSReport

            LblCopyNo.Text = Val(LblCopyNo.Text) + 1
            BtnPrint.Enabled = False

            ' The report reads every detail line of the current document by InvoiceCode (TxtID),
            ' ordered by ID, with InvNo exposed as InvoiceID.
            Sql = "Select InvNo as InvoiceID ,* from ViewAllInvoice_InvoiceDetails where InvoiceCode=" & TxtID.Text & " Order By ID"

            Dim ReportName As String = ""
            ' Only "ar-Sa" and "en-Us" choose a report file. Any other language leaves ReportName
            ' empty.
            If currentLanguage = "ar-Sa" Then
                ReportName = Application.StartupPath & "\InventroyStocks.rpt"
            ElseIf currentLanguage = "en-Us" Then
                ReportName = Application.StartupPath & "\InventroyStocksEng.rpt"
            End If

            Dim Rpt As New ClsReport
            Rpt.SetvaluesForReport(Sql, DS, ReportName, "ViewAllInvoice_InvoiceDetails")
            Dim frm As New FrmMainReport

            frm.CopyNo = Val(LblCopyNo.Text)

            ' The last argument to GetValueHi follows the masking of TxtTotalDiff. It is False
            ' when that box shows "*" characters and True otherwise.
            If TxtTotalDiff.PasswordChar = "*" Then
                frm.GetValueHi(2, "", False)
            Else
                frm.GetValueHi(2, "", True)
            End If

            frm.Show()
            ' The copy count is recorded only after the report form is shown. The 7 is the same
            ' document-type value SaveRecord writes to FrmValue.
            Clsmain.UpdateCopayInNo(TxtInvoiceNo.Text, BranchID, 7)
            BtnPrint.Enabled = True


        Catch ex As Exception
            LblCopyNo.Text = Val(LblCopyNo.Text) - 1
            BtnPrint.Enabled = True
            MessageBox.Show(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Lets through only Enter (13), the null character (0), Backspace (8) and digits. Every other
    ''' key is marked handled and never reaches the box.
    ''' </summary>
    Private Sub TxtAdjuNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtInvoiceNo.KeyPress
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then e.Handled = True
    End Sub
    ''' <summary>
    ''' Nothing changes when the dialog's CmdR1 is empty. Otherwise the grid is filled from the
    ''' dialog's four values, then the totals are summed and the combo columns synced, in that
    ''' order.
    ''' </summary>
    Private Sub BtnInventorySearchItems_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnInventorySearchItems.Click
        Dim frm As New FrmInventorySearchItems
        frm.ShowDialog()
        If frm.CmdR1 <> "" Then
            FillGridInventory(frm.CmdR, frm.CmdR1, frm.TypOr, frm.TypQty)
            SUMTotal()
            FillData()
        End If
    End Sub
    ''' <summary>
    ''' T is "1" while ReadFileSql loads rows, so DGVINVOICE_CellValueChanged skips its per-cell
    ''' recalculation. SUMTotal then computes the totals once, and T returns to "0" so manual edits
    ''' recalculate again.
    ''' </summary>
    Private Sub BtnInventoryDevice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnInventoryDevice.Click
        Dim frm As New FrmDeviceInventory
        frm.ShowDialog()
        If frm.objRe(0) <> "" Then
            T = "1"
            ReadFileSql(frm.objRe(0), frm.objRe(1), frm.objRe(2))
            SUMTotal()
            FillData()
            T = "0"
        End If
    End Sub

    ''' <summary>
    ''' Reprices every row after FillPrice. A row's price is the sum of Price over the TbD rows with
    ''' the same ItemID, rounded to 3 places. TotalDetails and NetDetails both become Difference
    ''' times that price. Example: a difference of -4 at price 2.5 gives -10.000 for both.
    ''' </summary>
    Private Sub SUMTotalPriceFiLL()
        FillPrice()
        For Each r As DataGridViewRow In DGVINVOICE.Rows
            If Not r.IsNewRow Then
                r.Cells("Price").Value = Math.Round(Val(TbD.Compute("Sum(Price)", "ItemID='" & r.Cells("ItemID").Value & "'").ToString), 3)
                r.Cells("TotalDetails").Value = Math.Round(Val(Val(r.Cells("Difference").Value) * Val(r.Cells("Price").Value)), 3)
                r.Cells("NetDetails").Value = Math.Round(Val(Val(r.Cells("Difference").Value) * Val(r.Cells("Price").Value)), 3)
            End If

        Next r
        SUMTotal()
    End Sub
    ''' <summary>
    ''' The footer fields are reset to 0 and used as running sums through Val, so they must hold
    ''' plain numbers during the loop. GetDis formatting is applied only after the loop. Example:
    ''' rows with NetDetails -10 and 6 give TxtTotalDiff -4, which turns LblPost red.
    ''' </summary>
    Private Sub SUMTotal()
        lblQtyDeff.Text = 0
        LbLItemQty.Text = 0
        LblQtyInNo.Text = 0
        TxtTotalDiff.Text = 0
        TxtTotalInventory.Text = 0
        TxtTotalLast.Text = 0
        For Each r As DataGridViewRow In DGVINVOICE.Rows
            If Not r.IsNewRow Then
                lblQtyDeff.Text = Val(r.Cells("Difference").Value) + Val(lblQtyDeff.Text)
                LbLItemQty.Text = Val(r.Cells("Quantity").Value) + Val(LbLItemQty.Text)
                LblQtyInNo.Text = Val(r.Cells("QuantityBouns").Value) + Val(LblQtyInNo.Text)
                TxtTotalDiff.Text = Val(r.Cells("NetDetails").Value) + Val(TxtTotalDiff.Text)
                ' The inventory total uses the counted quantity (QuantityBouns), and TxtTotalLast
                ' uses the book quantity (Quantity), both at the row's price.
                TxtTotalInventory.Text = (Val(r.Cells("Price").Value) * Val(r.Cells("QuantityBouns").Value)) + Val(TxtTotalInventory.Text)
                TxtTotalLast.Text = (Val(r.Cells("Price").Value) * Val(r.Cells("Quantity").Value)) + Val(TxtTotalLast.Text)

            End If
        Next r

        ' A zero difference is shown as a stock addition.
        If Val(TxtTotalDiff.Text) >= 0 Then
            LblPost.BackColor = Color.Green
            LblPost.Text = Clsmain.GetMsg("StockAdd")
        Else
            LblPost.BackColor = Color.Red
            LblPost.Text = Clsmain.GetMsg("StockSub")
        End If

        lblQtyDeff.Text = Clsmain.GetDis(Math.Round(Val(lblQtyDeff.Text), 2))
        LbLItemQty.Text = Clsmain.GetDis(Math.Round(Val(LbLItemQty.Text), 2))
        ' LblQtyInNo is only rounded, not passed through GetDis like the other totals.
        LblQtyInNo.Text = Math.Round(Val(LblQtyInNo.Text), 2)
        TxtTotalDiff.Text = Clsmain.GetDis(Math.Round(Val(TxtTotalDiff.Text), 2))
        TxtTotalInventory.Text = Clsmain.GetDis(Math.Round(Val(TxtTotalInventory.Text), 2))
        TxtTotalLast.Text = Clsmain.GetDis(Math.Round(Val(TxtTotalLast.Text), 2))
        LblProfit.Text = TxtTotalDiff.Text

        ' The count is taken straight from Rows.Count, without the IsNewRow filter used in the
        ' loop above.
        LblCountNo.Text = DGVINVOICE.Rows.Count

    End Sub
    ''' <summary>
    ''' Adds NetDetails over the rows and rounds the sum to 3 places. Unlike SUMTotal it does not
    ''' skip the new-entry row. SaveRecord uses the result for both TotalInv and NetInv.
    ''' </summary>
    Public Function SUMTotalSave()
        Dim Sum As Object = 0
        For Each r As DataGridViewRow In DGVINVOICE.Rows
            Sum = Val(Val(r.Cells("NetDetails").Value)) + Val(Sum)
        Next r

        Sum = Math.Round(Val(Sum), 3)
        Return Sum
    End Function

    ''' <summary>
    ''' Rows are repriced only while BtnSave is enabled. PriceType runs in every case.
    ''' </summary>
    Private Sub CmbPrice_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbPrice.SelectedIndexChanged
        If BtnSave.Enabled = True Then
            SUMTotalPriceFiLL()
        End If
        PriceType()
    End Sub

    ''' <summary>
    ''' When the counted quantity or price of the current row changes, Difference becomes
    ''' QuantityBouns minus Quantity rounded to 2 places. TotalDetails and NetDetails become
    ''' Difference times Price rounded to 3 places. Example: counted 7, book 10 and price 1.25 give
    ''' -3 and -3.750. A DBNull in either cell is set to 0 first. Nothing is recalculated while the
    ''' price combo has focus, while BtnSave is disabled or while T is not "0", and any exception is
    ''' ignored.
    ''' </summary>
    Private Sub DGVINVOICE_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellValueChanged
        Try
            If CmbPrice.Focused = True Then Exit Sub


            If BtnSave.Enabled = True Then
                If T = "0" Then
                    If e.ColumnIndex = DGVINVOICE.Columns("QuantityBouns").Index.ToString Or e.ColumnIndex = DGVINVOICE.Columns("Price").Index.ToString Then
                        If IsDBNull(DGVINVOICE.CurrentRow.Cells("QuantityBouns").Value) Then DGVINVOICE.CurrentRow.Cells("QuantityBouns").Value = 0
                        If IsDBNull(DGVINVOICE.CurrentRow.Cells("Price").Value) Then DGVINVOICE.CurrentRow.Cells("Price").Value = 0
                        DGVINVOICE.CurrentRow.Cells("Difference").Value = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("QuantityBouns").Value) - Val(DGVINVOICE.CurrentRow.Cells("Quantity").Value), 2)
                        DGVINVOICE.CurrentRow.Cells("TotalDetails").Value = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("Difference").Value) * Val(DGVINVOICE.CurrentRow.Cells("Price").Value), 3)
                        DGVINVOICE.CurrentRow.Cells("NetDetails").Value = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("Difference").Value) * Val(DGVINVOICE.CurrentRow.Cells("Price").Value), 3)
                        SUMTotal()
                    End If
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Enter moves focus to the item search button when the date picker is disabled, and to the
    ''' date picker otherwise. Other keys do nothing.
    ''' </summary>
    Private Sub TxtInvoiceNo_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtInvoiceNo.KeyUp
        If DTInvoice.Enabled = False Then
            On Error Resume Next
            Select Case e.KeyCode
                Case Keys.Return

                    BtnInventorySearchItems.Focus()
            End Select
        Else
            On Error Resume Next
            Select Case e.KeyCode
                Case Keys.Return
                    DTInvoice.Focus()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' The wait form is shown and DoEvents is called so it can paint before the query blocks the UI
    ''' thread. Sql is placed inside an IN list of InventoryID values.
    ''' </summary>
    Private Sub FillGridInventoryBarcode(ByVal Sql As String)
        Dim FrmP As New FrmPleaseWait
        FrmP.Show()
        Application.DoEvents()
        Try
            Dim Name As String = "", CostSum As String = ""

            If currentLanguage = "ar-Sa" Then
                Name = "ItemName"
            ElseIf currentLanguage = "en-Us" Then
                Name = "ItemNameEng"
            End If
            ' The price index chooses which price column is averaged per group: the sum of that
            ' price over the sum of QuantityFull, rounded to 3 places. Example: prices summing 30
            ' over QuantityFull totals of 12 give 2.500.
            If CmbPrice.SelectedIndex = 0 Then
                CostSum = "Sum(UnitSalesPrice)/sum(QuantityFull)"
            ElseIf CmbPrice.SelectedIndex = 1 Then
                CostSum = "Sum(UnitPriceCost)/sum(QuantityFull)"
            ElseIf CmbPrice.SelectedIndex = 2 Then
                CostSum = "Sum(CostPrice)/sum(QuantityFull)"
            ElseIf CmbPrice.SelectedIndex = 3 Then
                CostSum = "Sum(UnitMinSalesPrice)/sum(QuantityFull)"
            ElseIf CmbPrice.SelectedIndex = 4 Then
                CostSum = "Sum(UnitWholePrice)/sum(QuantityFull)"
            ElseIf CmbPrice.SelectedIndex = 5 Then
                CostSum = "Sum(UnitPriceCostOpen)/sum(QuantityFull)"
            End If

            Tb.Clear()
            If CmbPrice.SelectedIndex = 2 Then
                Ad = New SqlDataAdapter("SELECT  0 as InvoiceCode,ItemID, Case When  BatchNo ='' then " & Name & " else " & Name & " +' # '+ BatchNo end  as CmbItemNameD, MDCodeUnit as UnitID , WareHouseID,BatchNo, " & _
                           "Round((" & GetSum("S", "P") & ")+(" & GetSum("I", "P") & ")-(" & GetSum("O", "P") & "),2) AS Quantity" & _
                           ",Round(SUM(InventoryQuantity*QuantityFull),0) as QuantityBouns" & _
                           ",0.00 As Difference " & _
                           ",1 as QuantityFull," & _
                           "Round(" & CostSum & ",3)  as Price,0.00 as TotalDetails ,0 as DiscountDetails, 0.00 as NetDetails,  0 as CostPrice " & _
                           "FROM View_PageNo where BranchID=" & BranchID & " and QuantityFull<>0 and InventoryID in (" & Sql & ") " & _
                           "GROUP BY BranchID, ItemID," & Name & ", WareHouseID,MDCodeUnit,BatchNo", SqlConstring)

            Else
                Ad = New SqlDataAdapter("SELECT  0 as InvoiceCode,ItemID, Case When  BatchNo ='' then " & Name & " else " & Name & " +' # '+ BatchNo end  as CmbItemNameD, MDCodeUnit as UnitID , WareHouseID,BatchNo, " & _
                                                       "Round((" & GetSum("S", "P") & ")+(" & GetSum("I", "P") & ")-(" & GetSum("O", "P") & "),2) AS Quantity" & _
                                                       ",Round(SUM(InventoryQuantity*QuantityFull),0) as QuantityBouns" & _
                                                       ",0.00 As Difference " & _
                                                       ",1 as QuantityFull," & _
                                                       "Round(" & CostSum & ",3)  as Price,0.00 as TotalDetails ,0 as DiscountDetails, 0.00 as NetDetails,  0 as CostPrice " & _
                                                       "FROM View_PageNo where BranchID=" & BranchID & " and QuantityFull<>0 and InventoryID in (" & Sql & ") " & _
                                                       "GROUP BY BranchID, ItemID," & Name & ", WareHouseID,MDCodeUnit,BatchNo", SqlConstring)
            End If

            cmd = New SqlCommandBuilder(Ad)
            Tb.Clear()
            Ad.Fill(Tb)

            ' SumPriceQty runs on the filled table before it becomes the grid's DataSource.
            ' SUMTotal and FillData follow, so the footer and the combos match the new rows.
            SumPriceQty()
            DGVINVOICE.DataSource = Tb
            SUMTotal()
            Call FillData()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        ' DBOperation and closing the wait form run even when the query fails, because the Catch
        ' only shows the message.
        Call Clsmain.DBOperation()
        FrmP.Close()
    End Sub

    ''' <summary>
    ''' For price indexes 1, 2 and 5, and only when CostHide is False, Price and NetDetails are
    ''' displayed as asterisks as long as the value's text. Only the displayed text changes, not the
    ''' cell value. Example: 12.5 shows as "****".
    ''' </summary>
    Private Sub DGVINVOICE_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        If CmbPrice.SelectedIndex = 1 Or CmbPrice.SelectedIndex = 2 Or CmbPrice.SelectedIndex = 5 Then
            If CostHide = False Then
                If DGVINVOICE.Columns(e.ColumnIndex).Name.Equals("Price") Or DGVINVOICE.Columns(e.ColumnIndex).Name.Equals("NetDetails") Then
                    If Not e.Value Is Nothing Then
                        e.Value = New String("*"c, e.Value.ToString().Length)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The item card opens only while BtnSave is disabled, only with permission 22 and only when a
    ''' current row exists.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        If BtnSave.Enabled = False Then
            If ClsPer.HasPermission(PermissionString, 22) Then
                If DGVINVOICE.CurrentRow Is Nothing Then Exit Sub
                Dim ChrFrm As New FrmItems
                ChrFrm.MdiParent = Me.MdiParent
                ChrFrm.GetItemNo(DGVINVOICE.CurrentRow.Cells("ItemID").Value)
                ChrFrm.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' A non-empty Sql from the page search becomes the IN list that FillGridInventoryBarcode
    ''' filters on.
    ''' </summary>
    Private Sub BtnInventoryBarcodeNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnInventoryBarcodeNo.Click
        Dim frm As New FrmInventorySearchPages
        frm.ShowDialog()
        If frm.Sql <> "" Then
            FillGridInventoryBarcode(frm.Sql)
        End If
    End Sub

    ''' <summary>
    ''' Calls the journal-entry label's click handler, so the same "0" check and permission 44 check
    ''' apply.
    ''' </summary>
    Private Sub BtnBrowseGaid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrowseGaid.Click
        LblGaidNo_Click(sender, e)
    End Sub
End Class
