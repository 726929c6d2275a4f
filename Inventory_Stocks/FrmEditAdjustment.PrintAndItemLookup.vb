' Prints an edited stock adjustment and drives item entry for its detail line. BTNPRINTED bumps
' the copy counter, opens the report viewer for the invoice in TxtID and records the copy through
' Clsmain. Leaving the item number or name box resolves the item, fills the unit and warehouse
' combos for the branch, then runs the warehouse and unit selection handlers by hand. Failed
' lookups fall back to barcode or batch matching and finally to the search form. Enter moves focus
' item, unit, warehouse, batch, quantity, price, add button, while WareID, WarehousePosID, adjuR
' and the masked price and total fields tie the handlers together.
Imports Accounting
Imports BasicData
Imports System.Data.SqlClient

Partial Public Class FrmEditAdjustment
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Disables BtnPrint for the whole run, and Finally re-enables it even when an error is shown.
    ''' The copy label is raised before the report opens, so it stays raised if a later step throws.
    ''' The copy is recorded with "1" when adjuR is "0" and "2" for any other value.
    ''' </summary>
    Function BTNPRINTED() As Object
        Try
            Dim SSQL As String = ""
            Dim Rpt As New Reports.DSReport
            ' NumberStyles.Integer with the invariant culture accepts only an optionally signed
            ' whole number. So the SQL receives a formatted Long, not the raw text. A non-numeric
            ' TxtID throws here and ends up in the message box.
            Dim InvoiceCode As Long = Long.Parse(TxtID.Text.Trim, Globalization.NumberStyles.Integer, Globalization.CultureInfo.InvariantCulture)
            SSQL = "Select InvNo as InvoiceID ,* from ViewAllInvoice_InvoiceDetails where InvoiceCode=" & InvoiceCode.ToString(Globalization.CultureInfo.InvariantCulture) & " Order By ID"
            Dim stpath As String = ""
            ' Val of an empty label is 0, so the first print shows copy 1. A label of "2" becomes
            ' 3, and the same value is handed to the viewer as CopyNo.
            LblCopyNo.Text = Val(LblCopyNo.Text) + 1
            BtnPrint.Enabled = False

            ' Only the exact strings "ar-Sa" and "en-Us" choose a report file; any other language
            ' leaves stpath empty when it reaches SetvaluesForReport.
            If currentLanguage = "ar-Sa" Then
                stpath = Application.StartupPath & "\AdjustmentEdit.rpt"
            ElseIf currentLanguage = "en-Us" Then
                stpath = Application.StartupPath & "\AdjustmentEditEng.rpt"
            End If


            Dim REp As New Reports.ClsReport
            REp.SetvaluesForReport(SSQL, Rpt, stpath, "ViewAllInvoice_InvoiceDetails")
            Dim FRmP As New Reports.FrmMainReport
            FRmP.CopyNo = Val(LblCopyNo.Text)

            ' TxtTotal being masked with "*" means amounts are hidden on the form, and the third
            ' argument to GetValueHi follows that state: False when masked, True otherwise.
            If TxtTotal.PasswordChar = "*" Then
                FRmP.GetValueHi(2, "", False)
            Else
                FRmP.GetValueHi(2, "", True)
            End If

            FRmP.Show()
            If adjuR = "0" Then
                Clsmain.UpdateCopayInNo(TxtInvoiceNo.Text, BranchID, "1")
            Else
                Clsmain.UpdateCopayInNo(TxtInvoiceNo.Text, BranchID, "2")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            BtnPrint.Enabled = True
        End Try

    End Function
    ''' <summary>
    ''' Returns True, after a warning, only when the entered quantity is larger than the stock
    ''' available in the selected unit. Returns False for items whose TypeItems is "1", whenever
    ''' adjuR is not "1", or when the comparison throws.
    ''' </summary>
    Function GetQuantity() As Boolean
        Dim Result As Boolean = False
        Dim Q As String
        Dim Descr As String = ""
        Q = ""
        Dim QtyItmGroup As String = "0"

        ' Items with TypeItems "1" bypass the stock check entirely.
        If Clsmain.GetEnter4("Items", "TypeItems", "ItemID", CmbItemNo.Text) = "1" Then

        Else
            ' Available base quantity is the stock from Clsmain.GetQuantity minus SumQty for the
            ' same item, warehouse and batch. When X is True, this invoice's own quantity is added
            ' back so re-saving it is not counted twice. Descr is a String, so the number is held
            ' as text and Val'd again below.
            If adjuR = "1" Then
                If X = False Then
                    Descr = Clsmain.GetQuantity(CmbItemNo.Text, CmbWarehoseName.SelectedValue, BranchID, CmbBatchNo.SelectedValue) - Val(SumQty(CmbItemNo.Text, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue))
                ElseIf X = True Then
                    Descr = Clsmain.GetQuantity(CmbItemNo.Text, CmbWarehoseName.SelectedValue, BranchID, CmbBatchNo.SelectedValue) - Val(SumQty(CmbItemNo.Text, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue)) + Clsmain.GetQuantityCurrentInvoice(CmbItemNo.Text, CmbWarehoseName.SelectedValue, TxtID.Text, CmbBatchNo.SelectedValue)
                End If

                Try

                    ' With a fill of 0 or empty, QtyItmGroup stays "0" and any positive quantity
                    ' triggers the warning. Otherwise the base stock is divided by the unit fill.
                    ' Example: stock 100, SumQty 10, fill 12 gives 90/12 = 7.5, so a quantity of 8
                    ' warns and returns True.
                    If Val(TxtQtyFill.Text) = "0" Then

                    Else
                        QtyItmGroup = Math.Round(Val(Val(Descr) / Val(TxtQtyFill.Text)), 2)
                    End If
                    If Val(TxtQty.Text) > Val(QtyItmGroup) Then
                        MessageBox.Show(Clsmain.GetMsg("NotQtyINWarN") & vbNewLine & Clsmain.GetMsg("AtualQtyN") & QtyItmGroup, Clsmain.GetMsg("HeaderRepN"))
                        Result = True
                    End If
                Catch ex As Exception

                End Try

            End If


        End If

        Return Result
    End Function
    ''' <summary>
    ''' Rejects every key except Enter (13), NUL (0), Backspace (8) and digits, so typing into
    ''' TxtInvoiceNo yields only numbers.
    ''' </summary>
    Private Sub TxtAdjuNo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtInvoiceNo.KeyPress
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub CmbItemNo_GotFocus(sender As Object, e As EventArgs) Handles CmbItemNo.GotFocus
        Try

            ' Item codes are typed in the English layout; a failure to switch is ignored.
            SetKeyboardLanguage("en")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Resolves the typed item number against Items.ItemID to the name for the current language. On
    ''' no match, the text is tried as a unit barcode when GetUnitBarcode returns 1, otherwise as a
    ''' batch number. If neither matches, the search form opens prefilled with the number. Every
    ''' exception is swallowed, leaving the boxes as they are.
    ''' </summary>
    Private Sub CmbItemNo_Leave(sender As Object, e As EventArgs) Handles CmbItemNo.Leave
        Try
            If CmbItemNo.Text.Trim <> "" Then
                Dim Rslt As String = ""
                If currentLanguage = "ar-Sa" Then
                    Rslt = Clsmain.GetEnter4("Items", "ItemName", "ItemID", CmbItemNo.Text)
                ElseIf currentLanguage = "en-Us" Then
                    Rslt = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", CmbItemNo.Text)
                End If
                If Rslt = "" Then
                    If Clsmain.GetUnitBarcode(CmbItemNo.Text) = 1 Then
                        GetBarcodeUnitItems("0")
                        CmbUnitName_SelectionChangeCommitted(sender, e)
                    Else

                        If GetBarcodeUnitItems("1") = True Then
                            CmbUnitName_SelectionChangeCommitted(sender, e)
                        Else
                            ' On a pick, the search result supplies item number, name and batch.
                            ' The chosen warehouse goes into WareID, to be applied once the
                            ' warehouse combo is next filled.
                            Dim FrmSearchItems As New FrmSearchItemsAll
                            FrmSearchItems.GETITEMSNO("", CmbItemNo.Text)
                            FrmSearchItems.ShowDialog()
                            If FrmSearchItems.ItemSearchNo.Trim = "" Then
                                CmbItemNo.Focus()
                            Else

                                CmbItemNo.Text = FrmSearchItems.ItemSearchNo
                                CmbItemName.Text = FrmSearchItems.ItemSearchName
                                CmbItemNo.Focus()
                                WareID = FrmSearchItems.WareSearchNo

                                CmbUnitName.Focus()
                                CmbBatchNo.SelectedValue = FrmSearchItems.BacthSearchNo
                            End If
                        End If
                    End If


                Else
                    ' SelectionChangeCommitted fires only for user changes in WinForms, so the
                    ' warehouse and unit handlers are called directly after the combos are filled
                    ' and preselected.
                    CmbItemName.Text = Rslt
                    If currentLanguage = "ar-Sa" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                    ElseIf currentLanguage = "en-Us" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                    End If
                    ' A WarehousePosID other than "0" pins the form to one warehouse and locks the
                    ' combo. Otherwise a WareID left by an earlier search is applied and cleared,
                    ' so it is used only once.
                    If WarehousePosID <> "0" Then
                        CmbWarehoseName.Enabled = False
                        CmbWarehoseName.SelectedValue = WarehousePosID
                    Else
                        If WareID <> "" Then
                            CmbWarehoseName.SelectedValue = CInt(Val(WareID))
                            WareID = ""
                        End If
                    End If

                    CmbWarehoseName_SelectionChangeCommitted(sender, e)
                    CmbUnitName_SelectionChangeCommitted(sender, e)

                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Ty "0" matches the typed code against UnitBarcode, any other value against BatchNo, within
    ''' the current branch. Only the first row is used. It replaces the typed code with the real
    ''' ItemID, fills the combos and selects the row's unit and batch. Returns True only on a hit;
    ''' an exception returns the Boolean default False.
    ''' </summary>
    Function GetBarcodeUnitItems(Ty As String) As Boolean
        Try

            Dim Founded As Boolean = False
            Dim SQLCon As New SqlConnection
            SQLCon.ConnectionString = SqlConstring
            Dim SQLcmd As New SqlCommand
            SQLcmd.Connection = SQLCon
            Dim readere As SqlDataReader
            SQLCon.Open()
            If Ty = "0" Then
                SQLcmd.CommandText = "SELECT ItemID,ItemName,ItemNameEng,UnitID,BatchNo FROM ViewIndexOfItems WHERE  UnitBarcode=@Code and BranchID=" & BranchID & ""

            Else
                SQLcmd.CommandText = "SELECT ItemID,ItemName,ItemNameEng,UnitID,BatchNo FROM ViewIndexOfItems WHERE  BatchNo=@Code and BranchID=" & BranchID & ""

            End If
            ' The typed code goes in as a parameter. A BatchNo lookup can match a batch of any
            ' item in the branch, and the item number is taken from that row.
            SQLcmd.Parameters.AddWithValue("@Code", CmbItemNo.Text)


            readere = SQLcmd.ExecuteReader
            If readere.Read = True Then
                CmbItemNo.Text = readere("ItemID").ToString
                If currentLanguage = "ar-Sa" Then
                    CmbItemName.Text = readere("ItemName").ToString
                    Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                ElseIf currentLanguage = "en-Us" Then
                    CmbItemName.Text = readere("ItemNameEng").ToString
                    Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                End If
                ' Val then CInt turns the UnitID text into an Integer; an empty value selects 0.
                CmbUnitName.SelectedValue = CInt(Val(readere("UnitID").ToString))
                If WarehousePosID <> "0" Then
                    CmbWarehoseName.Enabled = False
                    CmbWarehoseName.SelectedValue = WarehousePosID
                End If
                ' The batch list is rebuilt for the warehouse now selected before the row's
                ' BatchNo is chosen, so that value can exist among the combo's items.
                Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbWarehoseName.SelectedValue, CmbBatchNo)

                CmbBatchNo.SelectedValue = readere("BatchNo").ToString
                Founded = True
            End If

            readere.Close()
            SQLCon.Close()
            Return Founded
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' The keyboard follows the interface language so item names are typed in the matching script.
    ''' </summary>
    Private Sub CmbItemName_GotFocus(sender As Object, e As EventArgs) Handles CmbItemName.GotFocus

        If currentLanguage = "ar-Sa" Then
            SetKeyboardLanguage("ar-SA")
        ElseIf currentLanguage = "en-Us" Then
            SetKeyboardLanguage("en")
        End If

    End Sub
    ''' <summary>
    ''' Mirror of CmbItemNo_Leave keyed on the exact name in the current language, with no barcode
    ''' or batch fallback. A miss goes straight to the search form prefilled with the name.
    ''' </summary>
    Private Sub CmbItemName_Leave(sender As Object, e As EventArgs) Handles CmbItemName.Leave
        Try
            If CmbItemName.Text.Trim <> "" Then
                Dim Rslt As String = ""
                If currentLanguage = "ar-Sa" Then
                    Rslt = Clsmain.GetEnter4("Items", "ItemID", "ItemName", CmbItemName.Text)
                ElseIf currentLanguage = "en-Us" Then
                    Rslt = Clsmain.GetEnter4("Items", "ItemID", "ItemNameEng", CmbItemName.Text)
                End If
                If Rslt = "" Then

                    Dim FrmSearchItems As New FrmSearchItemsAll
                    FrmSearchItems.GETITEMSNO(CmbItemName.Text, "")
                    FrmSearchItems.ShowDialog()
                    If FrmSearchItems.ItemSearchNo.Trim = "" Then
                        CmbItemName.Focus()
                    Else

                        CmbItemNo.Text = FrmSearchItems.ItemSearchNo
                        CmbItemName.Text = FrmSearchItems.ItemSearchName
                        CmbItemNo.Focus()
                        WareID = FrmSearchItems.WareSearchNo
                        CmbUnitName.Focus()
                        CmbBatchNo.SelectedValue = FrmSearchItems.BacthSearchNo
                    End If

                Else
                    CmbItemNo.Text = Rslt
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
                        If WareID <> "" Then
                            CmbWarehoseName.SelectedValue = CInt(Val(WareID))
                            WareID = ""
                        End If
                    End If
                    CmbWarehoseName_SelectionChangeCommitted(sender, e)
                    CmbUnitName_SelectionChangeCommitted(sender, e)

                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Enter on the price jumps to the add-item button, the last step of line entry.
    ''' </summary>
    Private Sub TxtPrice_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtPrice.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnAddItem.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Shared by quantity and price, so changing either refreshes the line total, rounded to 3
    ''' decimals. Val treats non-numeric text as 0: price 2.5 and quantity 3 give 7.5, and an empty
    ''' quantity gives 0.
    ''' </summary>
    Private Sub TxtQty_TextChanged(sender As Object, e As EventArgs) Handles TxtQty.TextChanged, TxtPrice.TextChanged
        Try
            TxtNetItems.Text = Math.Round(Val(TxtPrice.Text) * Val(TxtQty.Text), 3)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Opens the item card only while BtnSave is disabled and the user holds permission 22. The
    ''' card is shown as an MDI child of the same parent, loaded with the ItemID of the current row.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        If BtnSave.Enabled = False Then
            If ClsPer.HasPermission(PermissionString, 22) Then
                If DGVINVOICE.CurrentRow Is Nothing Then Exit Sub
                Dim itm As New FrmItems
                itm.MdiParent = MdiParent
                itm.GetItemNo(DGVINVOICE.CurrentRow.Cells("ItemID").Value)
                itm.Show()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Enter goes to the cost center when the date picker is disabled, else to the date picker
    ''' first.
    ''' </summary>
    Private Sub TxtInvoiceNo_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtInvoiceNo.KeyUp
        If DTInvoice.Enabled = False Then
            On Error Resume Next
            Select Case e.KeyCode

                Case Keys.Enter

                    CmbCostCenter.Focus()
            End Select
        Else
            On Error Resume Next
            Select Case e.KeyCode
                Case Keys.Enter
                    DTInvoice.Focus()
            End Select
        End If


    End Sub
    ''' <summary>
    ''' Enter keeps focus on an empty name, else moves to units. Leaving the box raises
    ''' CmbItemName_Leave, which resolves the name and fills the combos.
    ''' </summary>
    Private Sub CmbItemName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter

                If CmbItemName.Text.Trim = "" Then
                    CmbItemName.Focus()
                Else

                    CmbUnitName.Focus()
                End If

            ' F3 opens the search prefilled with the name. Unlike the Leave handlers it does not
            ' fill the combos itself; that happens when focus moves to the unit combo and the name
            ' box's Leave handler resolves the chosen name.
            Case Keys.F3
                If CmbItemName.Text.Trim <> "" Then
                    Dim FrmSearchItems As New FrmSearchItemsAll
                    FrmSearchItems.GETITEMSNO(CmbItemName.Text, "")
                    FrmSearchItems.ShowDialog()
                    If FrmSearchItems.ItemSearchNo.Trim = "" Then
                        CmbItemName.Focus()
                    Else
                        CmbItemNo.Text = FrmSearchItems.ItemSearchNo
                        CmbItemName.Text = FrmSearchItems.ItemSearchName

                        WareID = FrmSearchItems.WareSearchNo
                        CmbUnitName.Focus()
                        CmbBatchNo.SelectedValue = FrmSearchItems.BacthSearchNo

                    End If
                End If

        End Select
    End Sub
    ''' <summary>
    ''' A quantity that Val reads as zero or negative keeps focus in the box; only a positive one
    ''' moves on to the price.
    ''' </summary>
    Private Sub TxtQty_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtQty.KeyUp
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
    ''' Whatever GetUnitBarcode returns, Enter moves to the unit combo unless the box is empty.
    ''' Leaving the box raises CmbItemNo_Leave, which performs the actual lookup.
    ''' </summary>
    Private Sub CmbItemNo_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter

                If Clsmain.GetUnitBarcode(CmbItemNo.Text) = 1 Then

                    CmbUnitName.Focus()
                Else

                    If CmbItemNo.Text.Trim = "" Then
                        CmbItemNo.Focus()
                    Else


                        CmbUnitName.Focus()
                    End If
                End If

            ' F3 searches by number, with the same result handling as the F3 key on the name box.
            Case Keys.F3
                If CmbItemNo.Text.Trim <> "" Then
                    Dim FrmSearchItems As New FrmSearchItemsAll
                    FrmSearchItems.GETITEMSNO("", CmbItemNo.Text)
                    FrmSearchItems.ShowDialog()
                    If FrmSearchItems.ItemSearchNo.Trim = "" Then
                        CmbItemNo.Focus()
                    Else
                        CmbItemNo.Text = FrmSearchItems.ItemSearchNo
                        CmbItemName.Text = FrmSearchItems.ItemSearchName


                        WareID = FrmSearchItems.WareSearchNo

                        CmbUnitName.Focus()
                        CmbBatchNo.SelectedValue = FrmSearchItems.BacthSearchNo

                    End If
                End If
        End Select
    End Sub
    ''' <summary>
    ''' With the warehouse locked to a fixed one, Enter skips straight to batch or quantity. A batch
    ''' list of exactly one entry is hidden and focus goes to quantity; otherwise the batch combo is
    ''' shown and focused.
    ''' </summary>
    Private Sub CmbUnitName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbUnitName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter


                If CmbWarehoseName.Enabled = False Then
                    If CmbBatchNo.Items.Count = 1 Then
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
    ''' Enter repeats the batch visibility rule used from the unit combo. F3 toggles the batch combo
    ''' and its label by hand, focusing it only when it becomes visible.
    ''' </summary>
    Private Sub CmbWarehoseName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbWarehoseName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter


                If CmbBatchNo.Items.Count = 1 Then
                    LblBatchNo.Visible = False
                    CmbBatchNo.Visible = False

                    TxtQty.Focus()
                Else
                    LblBatchNo.Visible = True
                    CmbBatchNo.Visible = True
                    CmbBatchNo.Focus()
                End If
            Case Keys.F3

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
    ''' Enter on New starts the header entry at the invoice number.
    ''' </summary>
    Private Sub BtnNew_KeyUp(sender As Object, e As KeyEventArgs) Handles BtnNew.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtInvoiceNo.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' F3 opens the shared data search with Frm "1"; a returned NOR of "0" means nothing was picked
    ''' and the cost center stays unchanged.
    ''' </summary>
    Private Sub CmbCostCenter_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCostCenter.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                CmbItemNo.Focus()
            Case Keys.F3
                Dim FrmS As New FrmSearchData
                FrmS.Frm = "1"
                FrmS.ShowDialog()
                If FrmS.NOR <> "0" Then
                    CmbCostCenter.SelectedValue = FrmS.NOR
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Same search as F3 on the cost center, then returns focus to the combo after a pick.
    ''' </summary>
    Private Sub BtnBrowse_Click(sender As Object, e As EventArgs) Handles BtnBrowse.Click
        Dim FrmS As New FrmSearchData
        FrmS.Frm = "1"
        FrmS.ShowDialog()
        If FrmS.NOR <> "0" Then
            CmbCostCenter.SelectedValue = FrmS.NOR
            CmbCostCenter.Focus()
        End If
    End Sub

    ''' <summary>
    ''' While TxtPrice is masked, the Price and NetDetails cells show one asterisk per character of
    ''' their text, so "125.50" displays as "******". Stored cell values are unchanged.
    ''' </summary>
    Private Sub DGVINVOICE_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try
            If TxtPrice.PasswordChar = "*" Then
                If (DGVINVOICE.Columns(e.ColumnIndex).Name.Equals("Price") Or DGVINVOICE.Columns(e.ColumnIndex).Name.Equals("NetDetails")) Then
                    If Not e.Value Is Nothing Then
                        e.Value = New String("*"c, CInt(e.Value.ToString.Length))
                    End If
                End If
            End If

        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Enter on the batch moves to the quantity, the next step of line entry.
    ''' </summary>
    Private Sub CmbBatchNo_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbBatchNo.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                TxtQty.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Rebuilds the batch list for the current item in the chosen warehouse; the Leave handlers
    ''' call it directly after filling the warehouse combo.
    ''' </summary>
    Private Sub CmbWarehoseName_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbWarehoseName.SelectionChangeCommitted
        Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbWarehoseName.SelectedValue, CmbBatchNo)
    End Sub

    Private Sub CmbItemName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbItemName.SelectedIndexChanged

    End Sub
End Class
