' Code-behind for the units and warehouse tabs of the item form. Unit prices are typed into text
' boxes and checked by ValidationsDataUnit. BtnAddUnit_Click then adds them to the Tb1 table
' behind DataGridViewU, or writes them back into the grid row whose index is held in RU. When a
' fill quantity is typed, each price of a non-base unit is derived from the base unit's grid row,
' and GetPercentUnit turns the prices into markups over the average cost. DataGridView1 holds
' warehouse and batch rows; a click loads a row into the editor fields or deletes it. RQ and RU
' share the index of the row being edited.
Imports System.Data.SqlClient
Imports BasicData.ClsBasicData
Imports BasicData.ModBaiscData
Imports System.Drawing.Printing
Imports PointOfSales.ClsPointOfSales
Imports PointOfSales.ModPointOfSales
Imports EVNOLIX
Imports Accounting.ClsBasicDataAccount
Imports BarcodeLib

Partial Public Class FrmItems
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works out each price's markup over the average cost, rounded to 2 places. For example,
    ''' average 80 and sales price 100 give (100 - 80) * 100 / 80 = 25. A zero or non-numeric
    ''' average writes 0 instead of dividing.
    ''' </summary>
    Public Function GetPercentUnit()

        If Val(TxtUAvaragePrice.Text) <> 0 Then
            TxtUPriceP.Text = Math.Round(((Val(TxtUPrice.Text) - Val(TxtUAvaragePrice.Text)) * 100) / Val(TxtUAvaragePrice.Text), 2)

        Else
            TxtUPriceP.Text = 0
        End If

        If Val(TxtUAvaragePrice.Text) <> 0 Then
            TxtUminPriceP.Text = Math.Round(((Val(TxtUminPrice.Text) - Val(TxtUAvaragePrice.Text)) * 100) / Val(TxtUAvaragePrice.Text), 2)

        Else
            TxtUminPriceP.Text = 0
        End If
        If Val(TxtUAvaragePrice.Text) <> 0 Then
            TxtUWohPriceP.Text = Math.Round(((Val(TxtUWohPrice.Text) - Val(TxtUAvaragePrice.Text)) * 100) / Val(TxtUAvaragePrice.Text), 2)

        Else
            TxtUWohPriceP.Text = 0
        End If
    End Function
#Region "Unit datagridview"

    ''' <summary>
    ''' While the average-price box is masked with '*', the three cost columns of the unit grid are
    ''' masked too. Each character of the value becomes a '*', so only the value's length shows.
    ''' </summary>
    Private Sub DataGridViewU_CellFormatting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DataGridViewU.CellFormatting
        Try
            If TxtUAvaragePrice.PasswordChar = "*" Then
                If DataGridViewU.Columns(e.ColumnIndex).Name.Equals("UnitPriceAverage") Or _
                DataGridViewU.Columns(e.ColumnIndex).Name.Equals("UnitPriceCostOpen") Or _
                DataGridViewU.Columns(e.ColumnIndex).Name.Equals("UnitPriceCost") Then
                    ' Null cells are left alone, so ToString is never called on Nothing.
                    If Not e.Value Is Nothing Then
                        e.Value = New String("*"c, e.Value.ToString().Length)
                    End If

                End If
            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Handling DataError stops the grid from showing its default error dialog, so bad cell values
    ''' are ignored.
    ''' </summary>
    Private Sub DataGridView2_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridViewU.DataError
        Try

        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub
    Private Sub TxtUCostSales_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtUCostSales.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtUAvaragePrice.Focus()


        End Select
    End Sub

    Private Sub TxtProfit_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtProfit.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                Txtpoint.Focus()

        End Select
    End Sub

    ''' <summary>
    ''' Any profit above 100 is reset to 0 rather than being clamped to 100.
    ''' </summary>
    Private Sub TxtProfit_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtProfit.TextChanged
        If Val(TxtProfit.Text) > 100 Then
            TxtProfit.Text = 0
        End If
    End Sub

#End Region

#Region " Check Uint repet or not"
    ''' <summary>
    ''' Returns how many grid rows carry unit i, so a result above 1 means the unit appears more
    ''' than once. Any exception leaves the count reached so far.
    ''' </summary>
    Function IsValis(ByVal i As String) As Integer
        Try
            IsValis = 0
            For Each R As DataGridViewRow In DataGridViewU.Rows
                If R.Cells("UnitID").Value = i Then
                    IsValis += 1

                End If
            Next

        Catch ex As Exception

        End Try


    End Function

#End Region

#Region "Find Item "
    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        FindRecord()
    End Sub
    ''' <summary>
    ''' ItemNo and NameFrmr are set before the search dialog opens, and ItemNo is read back once it
    ''' closes. The chosen number goes into LisNo, and GetAccShow loads that item. ItemNo is then
    ''' cleared so the next search starts empty.
    ''' </summary>
    Public Sub FindRecord()
        ItemNo = "" : NameFrmr = "ItNo"
        Dim Frm As New FrmSearchItems
        Frm.ShowDialog()

        ' Without permission 133, LisNo is refilled through FILLCOMBOBOXORDERUSER4 before the
        ' chosen number is put into it.
        If Not ClsPer.HasPermission(PermissionString, 133) Then
            Clsmain.FILLCOMBOBOXORDERUSER4("Items", "ItemID", "ID", LisNo, ItemNo, PermissionString)

        End If
        LisNo.Text = ItemNo
        GetAccShow()
        ItemNo = ""
    End Sub

#End Region

#Region "Open Arabic keypored When Get focus in name arab"
    ''' <summary>
    ''' Switches the input language to Arabic as soon as the Arabic name box gets focus.
    ''' </summary>
    Private Sub TxtItemNameArb_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtItemNameArb.GotFocus
        ModBaiscData.SetKeyboardLanguage("ar-SA")
    End Sub
#End Region

#Region "ShowBarcode"


#End Region

    ''' <summary>
    ''' The barcode is redrawn each time the user leaves the Arabic name box.
    ''' </summary>
    Private Sub TxtItemNameArb_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtItemNameArb.Leave
        ShowBarCode()
    End Sub

    ''' <summary>
    ''' Checks run in order and stop at the first failure, which shows a message and focuses the bad
    ''' field. The checks are: a unit must be chosen, the fill quantity must be positive, and a
    ''' non-empty barcode must not belong to another item.
    ''' </summary>
    Function ValidationsDataUnit() As Boolean
        ValidationsDataUnit = True
        If Len(CmbUnitItems.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("SelectNameUnitN"), Clsmain.GetMsg("HeaderRepN"))
            CmbUnitItems.Focus()

            ValidationsDataUnit = False
            Exit Function
        End If

        If Val(TxtFillQty.Text) <= 0 Then
            MessageBox.Show(Clsmain.GetMsg("FillQtyN"), Clsmain.GetMsg("HeaderRepN"))
            TxtFillQty.Focus()
            ValidationsDataUnit = False
            Exit Function
        End If

        If TxtUBarcode.Text.Trim <> "" Then
            ' The lookup is limited to the current branch and leaves out the current item, so a
            ' unit can keep its own barcode. Single quotes are doubled before being put into the
            ' SQL text.
            Dim x As String = Clsmain.MaxAccount("Select ItemID from UnitsItems where UnitBarcode =N'" & Replace(TxtUBarcode.Text, "'", "''") & "' and ItemID<>N'" & Replace(TxtItemNo.Text, "'", "''") & "' and BranchID=" & BranchID & "")
            ' Any result other than "0" is taken as the number of the item that already owns the
            ' barcode, and it is shown in the message.
            If x <> "0" Then
                MessageBox.Show(Clsmain.GetMsg("UnitBarcodeFound") & vbCrLf & Clsmain.GetMsg("ItemNo") & x, Clsmain.GetMsg("HeaderRepN"))
                TxtUBarcode.Focus()
                ValidationsDataUnit = False
                Exit Function
            Else

            End If
        End If


    End Function
    ''' <summary>
    ''' True when any row of the unit grid already holds unit i. BtnAddUnit_Click uses this to
    ''' refuse adding the same unit twice.
    ''' </summary>
    Function IsValisUnit(ByVal i As String) As Boolean
        Try
            IsValisUnit = False
            Dim R1 As Integer
            For Each R As DataGridViewRow In DataGridViewU.Rows

                If R.Cells("UnitID").Value = i Then
                    R1 = R.Cells("UnitID").RowIndex
                    IsValisUnit = CType(R1.ToString(), Boolean)
                    IsValisUnit = True
                End If
            Next

        Catch ex As Exception

        End Try


    End Function
    ''' <summary>
    ''' True when a warehouse grid row matches both warehouse i and batch i1. The loop stops at the
    ''' first match.
    ''' </summary>
    Function IsValisWa(ByVal i As String, ByVal i1 As String) As Boolean
        Try
            IsValisWa = False
            For Each R As DataGridViewRow In DataGridView1.Rows
                If R.Cells("WareHouseID").Value = i And R.Cells("BatchNo").Value = i1 Then
                    IsValisWa = True
                    Exit For
                End If
            Next

        Catch ex As Exception

        End Try


    End Function

#Region "Print Barcode "


    ''' <summary>
    ''' Returns the current barcode control's image as the bitmap to print.
    ''' </summary>
    Private Function GetFormImage() As Bitmap
        Dim g As Graphics = Me.CreateGraphics()
        Dim image_height As Integer = Me.ClientSize.Width
        Dim image_width As Integer = Me.ClientSize.Height
        Dim bm As New Bitmap(Me.ClientSize.Width, Me.ClientSize.Height, g)
        bm.Dispose()
        g.Dispose()
        bm = barcode.Image
        Return bm
    End Function

    ''' <summary>
    ''' Prints one page with m_PrintBitmap centred inside the margins, so m_PrintBitmap has to be
    ''' set before printing starts.
    ''' </summary>
    Private Sub m_PrintDocument_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles m_PrintDocument.PrintPage
        Dim x As Integer = e.MarginBounds.X + ((e.MarginBounds.Width - m_PrintBitmap.Width) \ 2)
        ' Center the picture in X direction.
        Dim y As Integer = e.MarginBounds.Y + ((e.MarginBounds.Height - m_PrintBitmap.Height) \ 2)
        ' Center the picture in Y direction.

        e.Graphics.DrawImage(m_PrintBitmap, x, y)

        e.HasMorePages = False
    End Sub
#End Region

#Region "TxtFillQty_KeyUp and Validation"
    Private Sub TxtFillQty_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtFillQty.KeyPress
    End Sub
    ''' <summary>
    ''' Enter moves focus from the fill quantity to the opening cost.
    ''' </summary>
    Private Sub TxtFillQty_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtFillQty.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtCostOpen.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' A zero or non-numeric fill quantity takes focus back, so the user can't tab past it.
    ''' </summary>
    Private Sub TxtFillQty_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtFillQty.Leave
        Try
            If Val(TxtFillQty.Text) = 0 Then
                TxtFillQty.Focus()
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Only runs while saving is enabled. Choosing the base unit (CmbUnitName) forces the quantity
    ''' to 1. Any other unit takes the base unit's row in the unit grid and multiplies each of its
    ''' prices by the fill quantity, rounded to 3 places. For example, a base sales price of 2.5
    ''' with a fill quantity of 12 gives 30. The markups are then recomputed.
    ''' </summary>
    Private Sub TxtFillQty_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtFillQty.TextChanged
        Try
            If BtnSave.Enabled = True Then
                If CmbUnitItems.SelectedValue = CmbUnitName.SelectedValue Then
                    TxtFillQty.Text = 1
                Else
                    ' If the base unit has no grid row yet, no price is filled in.
                    For I As Integer = 0 To DataGridViewU.Rows.Count - 1
                        If DataGridViewU.Rows(I).Cells("UnitID").Value = CmbUnitName.SelectedValue Then
                            TxtCostOpen.Text = Math.Round(Val(DataGridViewU.Rows(I).Cells("UnitPriceCostOpen").Value) * Val(TxtFillQty.Text), 3)
                            TxtUAvaragePrice.Text = Math.Round(Val(DataGridViewU.Rows(I).Cells("UnitPriceAverage").Value) * Val(TxtFillQty.Text), 3)
                            TxtUCostSales.Text = Math.Round(Val(DataGridViewU.Rows(I).Cells("UnitPriceCost").Value) * Val(TxtFillQty.Text), 3)
                            TxtUminPrice.Text = Math.Round(Val(DataGridViewU.Rows(I).Cells("UnitMinSalesPrice").Value) * Val(TxtFillQty.Text), 3)
                            TxtUPrice.Text = Math.Round(Val(DataGridViewU.Rows(I).Cells("UnitSalesPrice").Value) * Val(TxtFillQty.Text), 3)
                            TxtUWohPrice.Text = Math.Round(Val(DataGridViewU.Rows(I).Cells("UnitWholePrice").Value) * Val(TxtFillQty.Text), 3)
                            GetPercentUnit()
                            Exit For
                        End If
                    Next
                End If
            End If

        Catch ex As Exception

        End Try


    End Sub
#End Region

    ''' <summary>
    ''' Resets the unit and warehouse editor fields. Text boxes are blanked, while quantity boxes,
    ''' colour, size and every movement-quantity label are set to 0.
    ''' </summary>
    Sub ClearText()
        TxtFillQty.Text = ""
        TxtCostOpen.Text = ""
        TxtUPrice.Text = ""
        TxtUminPrice.Text = ""
        TxtUWohPrice.Text = ""
        TxtUPriceP.Text = ""
        TxtUminPriceP.Text = ""
        TxtUWohPriceP.Text = ""
        TxtUBarcode.Text = ""
        TxtUAvaragePrice.Text = ""
        TxtUCostSales.Text = ""
        DtExpireData.Text = ""

        TxtQtyOpen.Text = 0
        TxtQtyAv.Text = 0
        Txtpoint.Text = 0
        Txtrequset.Text = 0
        CmbColor.SelectedValue = 0
        CmbSize.SelectedValue = 0
        TxtNotesNo.Text = ""

        LblEditAddQty.Text = 0
        LblEditSubQty.Text = 0
        LblIncSalesmanQty.Text = 0
        LblOutSalesmanQty.Text = 0

        LblComplexQty.Text = 0
        LblReComplexQty.Text = 0

        LblProdctionQty.Text = 0
        LblRecProdctionQty.Text = 0


        LblPurchesQty.Text = 0
        LblRPurchaseQty.Text = 0
        LblRSalesQty.Text = 0
        LblSalesQty.Text = 0
        LblTransferQty.Text = 0
        LblReceiveQty.Text = 0

        LblIncomQty.Text = 0
        LblOutQty.Text = 0

    End Sub
#Region "Adds Unit"
    ''' <summary>
    ''' An empty RU means a new unit, which is added to Tb1 unless it is already in the grid.
    ''' Otherwise RU holds the index of the grid row being edited, and that row is overwritten in
    ''' place. Prices are rounded to 3 places in both cases. Any exception is swallowed, so a failed
    ''' add or edit leaves the fields as they were.
    ''' </summary>
    Private Sub BtnAddUnit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddUnit.Click
        Dim NUN As Integer = 0
        Try
            If ValidationsDataUnit() Then
                If RU = "" Then
                    If Not IsValisUnit(CmbUnitItems.SelectedValue) Then
                        Dim r As DataRow
                        r = Tb1.NewRow
                        r("UnitID") = CmbUnitItems.SelectedValue
                        r("CmbUnit") = CmbUnitItems.Text
                        r("Qty") = Val(TxtFillQty.Text)
                        r("UnitPriceCostOpen") = Math.Round(Val(TxtCostOpen.Text), 3)
                        r("UnitSalesPrice") = Math.Round(Val(TxtUPrice.Text), 3)
                        r("UnitMinSalesPrice") = Math.Round(Val(TxtUminPrice.Text), 3)
                        r("UnitWholePrice") = Math.Round(Val(TxtUWohPrice.Text), 3)
                        r("UnitPriceCost") = Math.Round(Val(TxtUCostSales.Text), 3)
                        r("UnitPriceAverage") = Math.Round(Val(TxtUAvaragePrice.Text), 3)
                        r("UnitBarcode") = TxtUBarcode.Text
                        r("UnitDefaut") = ChKDefu.Checked
                        Tb1.Rows.Add(r)
                        ' Rebinding the grid to Tb1 makes the new row show up.
                        DataGridViewU.DataSource = Tb1
                        ClearText()
                        LblPerTax.Visible = False
                        TxtUPriceAfter.Visible = False

                        ChKDefu.Checked = False
                    Else
                        MessageBox.Show(Clsmain.GetMsg("UnitReapet"), Clsmain.GetMsg("HeaderRepN"))
                    End If
                Else
                    ' RU is a string that is turned into the row index here. The unit ID and name
                    ' are not rewritten, so editing cannot change which unit a row is for.
                    DataGridViewU.Rows(RU).Cells("Qty").Value = Val(TxtFillQty.Text)

                    DataGridViewU.Rows(RU).Cells("UnitPriceCostOpen").Value = Math.Round(Val(TxtCostOpen.Text), 3)
                    DataGridViewU.Rows(RU).Cells("UnitSalesPrice").Value = Math.Round(Val(TxtUPrice.Text), 3)
                    DataGridViewU.Rows(RU).Cells("UnitMinSalesPrice").Value = Math.Round(Val(TxtUminPrice.Text), 3)
                    DataGridViewU.Rows(RU).Cells("UnitWholePrice").Value = Math.Round(Val(TxtUWohPrice.Text), 3)
                    DataGridViewU.Rows(RU).Cells("UnitPriceCost").Value = Math.Round(Val(TxtUCostSales.Text), 3)
                    DataGridViewU.Rows(RU).Cells("UnitPriceAverage").Value = Math.Round(Val(TxtUAvaragePrice.Text), 3)
                    DataGridViewU.Rows(RU).Cells("UnitBarcode").Value = TxtUBarcode.Text
                    DataGridViewU.Rows(RU).Cells("UnitDefaut").Value = ChKDefu.Checked
                    ' Clearing RU makes the next click add a new unit again.
                    RU = ""

                    ClearText()
                    LblPerTax.Visible = False
                    TxtUPriceAfter.Visible = False

                    ChKDefu.Checked = False

                End If
            End If
        Catch ex As Exception

        End Try

    End Sub
#End Region


    Private Sub TxtItemNameArb_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtItemNameArb.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtItemNameEng.Focus()

        End Select
    End Sub

    ''' <summary>
    ''' Enter moves on to the fill quantity. F7 reloads the unit list in the current language and
    ''' then puts the earlier selection back. A language other than the two exact strings checked
    ''' leaves the list as it was.
    ''' </summary>
    Private Sub CmbUnitItems_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbUnitItems.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtFillQty.Focus()
            Case Keys.F7
                Dim id As Integer = CmbUnitItems.SelectedValue
                If currentLanguage = "ar-Sa" Then
                    Clsmain.FILLCOMBOBOX6("MainData", "MName", "MDCode", "MFrmValue", "1", CmbUnitItems)

                Else
                    If currentLanguage = "en-Us" Then
                        Clsmain.FILLCOMBOBOX6("MainData", "MNameEng", "MDCode", "MFrmValue", "1", CmbUnitItems)

                    End If
                End If
                CmbUnitItems.SelectedValue = id
        End Select
    End Sub

    ''' <summary>
    ''' Choosing the unit at the same list position as the base unit gives a fill quantity of 1. Any
    ''' other unit gives 0, which must be replaced before the unit can be added.
    ''' </summary>
    Private Sub CmbUnitItems_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbUnitItems.SelectedIndexChanged
        Try
            If CmbUnitItems.SelectedIndex = CmbUnitName.SelectedIndex Then
                TxtFillQty.Text = 1
            Else
                TxtFillQty.Text = 0

            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Only runs while saving is enabled. A click in the DeleteW column removes the warehouse/batch
    ''' row, but only when no invoice detail in this branch uses this item, warehouse and batch. A
    ''' click anywhere else loads the row into the editor and puts its index in RQ.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        If BtnSave.Enabled = True Then
            Try

                If e.ColumnIndex = Me.DataGridView1.CurrentRow.Cells("DeleteW").ColumnIndex Then
                    Dim x As Object = Clsmain.MaxAccount("Select count(*) from ViewAllInvoice_InvoiceDetails where ItemID=N'" & Replace(TxtItemNo.Text, "'", "''") & "' and WarehouseID=" & Me.DataGridView1.CurrentRow.Cells("WarehouseID").Value & " and BatchNo='" & Replace(Me.DataGridView1.CurrentRow.Cells("BatchNo").Value & "", "'", "''") & "' and BranchID=" & BranchID & "")
                    ' If the batch is used on any invoice, the row stays and nothing is shown.
                    If x = 0 Then


                        DeleteROW = e.RowIndex.ToString
                        DataGridView1.Rows.RemoveAt(DeleteROW)
                        DeleteROW = ""
                        ' RQ is cleared after a delete so that no later edit points at a removed
                        ' or shifted row index.
                        RQ = ""
                    End If
                Else
                    RQ = e.RowIndex.ToString
                    CmbWarehouseNAme.SelectedValue = DataGridView1.CurrentRow.Cells("WarehouseID").Value

                    TxtQtyOpen.Text = DataGridView1.CurrentRow.Cells("QuantityInW").Value
                    TxtQtyAv.Text = DataGridView1.CurrentRow.Cells("QuantityAvW").Value
                    Txtrequset.Text = DataGridView1.CurrentRow.Cells("RequestQuantity").Value
                    Txtpoint.Text = DataGridView1.CurrentRow.Cells("RequestPoint").Value
                    TxtNotesNo.Text = DataGridView1.CurrentRow.Cells("BatchNo").Value
                    DtExpireData.Text = DataGridView1.CurrentRow.Cells("ExpireDate").Value
                    DUDayNo.Text = DataGridView1.CurrentRow.Cells("ExpireDayNo").Value
                    CmbColor.SelectedValue = DataGridView1.CurrentRow.Cells("ColorID").Value
                    CmbSize.SelectedValue = DataGridView1.CurrentRow.Cells("SizeID").Value
                    ' The batch number is locked while an existing row is being edited, because
                    ' warehouse and batch together identify the row in IsValisWa.
                    TxtNotesNo.Enabled = False
                End If

            Catch ex As Exception

            End Try
        End If
    End Sub
End Class
