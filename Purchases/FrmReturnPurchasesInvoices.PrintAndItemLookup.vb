' Handles the return purchase invoice form's limits on returned and bonus quantities, the printing
' of the return invoice, and the lookup of items typed by code, barcode, batch number or name.
' Item lookups run from the Leave events of the item code and name boxes. Each one resolves the
' item, fills the unit and warehouse lists, sets the per-item tax to AmountVan times ProTax, and
' then runs the unit and warehouse selection handlers by hand. The return type combo sets the
' mode. At index 0 a source invoice number is entered, its lines load when that box is left, and
' CheckQty and CheckQtyBouns cap entries to what that invoice still allows. At index 1 the
' provider combo is used instead. Several handlers act only while BtnSave is enabled.
Imports System.Data.SqlClient
Imports Classes.ClsMain
Imports BasicData.ClsBasicData
Imports PointOfSales.ClsPOS
Imports Accounting.ClsAccounts
Imports Classes
Imports Inventory_Stocks.ClsInventory
Imports Reports
Partial Public Class FrmReturnPurchasesInvoices
    Inherits System.Windows.Forms.Form

#Region "Button Save Print ..."

    ''' <summary>
    ''' Caps TxtQty to the quantity still returnable from the source invoice, expressed in the
    ''' selected unit. For example, 10 from the first lookup, minus 3 from the second, minus 2 from
    ''' SumQty, leaves 5. With TxtQtyFill at 2 the limit is 2.5, so an entry of 4 is shown the
    ''' message and becomes 2.5. No limit is applied unless the return type is index 0.
    ''' </summary>
    Function CheckQty() As Boolean
        Try

            Dim CurrQty As String = ""
            Dim ItemNo As String = ""
            Dim FillQty As String = "0"
            CheckQty = False
            If CmbTypeReturn.SelectedIndex = 0 Then

                ' The difference is a number stored in a String, and it is read back later through
                ' Val.
                CurrQty = Clsmain.GetQuantityReturn(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, BranchID, TxtInvoiceSalesNo.Text, FinancialID, 12, CmbBatchNo.SelectedValue) - Clsmain.GetQuantityReturnR(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, BranchID, TxtInvoiceSalesNo.Text, FinancialID, 13, CmbBatchNo.SelectedValue, TxtID.Text) - Val(SumQty(CmbItemNo.Text, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue, CmbUnitName.SelectedValue))

                Try

                    ' If TxtQtyFill is zero, the division is skipped and FillQty stays "0", so any
                    ' positive quantity is then capped to 0.
                    If Val(TxtQtyFill.Text) = "0" Then
                    Else

                        FillQty = Math.Round(Val(Val(CurrQty) / Val(TxtQtyFill.Text)), 2)
                    End If

                    ' When the entry is over the limit it is replaced by the limit. The function
                    ' returns True in that case, or when the lookup above fails.
                    If Val(TxtQty.Text) > Val(FillQty) Then

                        MessageBox.Show(Clsmain.GetMsg("QrtChekPurch") & vbNewLine & Clsmain.GetMsg("AtualQtyN") & FillQty, Clsmain.GetMsg("HeaderRepN"))
                        TxtQty.Text = FillQty
                        CheckQty = True
                    End If

                Catch ex As Exception

                End Try

            End If

        Catch ex As Exception
            ' Any error outside the inner block, including one from the lookups, is shown, and
            ' True is returned.
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
            CheckQty = True
        End Try

    End Function

    ''' <summary>
    ''' Does the same as CheckQty for TxtBounsQty. It uses the bonus variants of the return lookups
    ''' and SumQtyBouns, and caps the bonus entry to the remaining bonus quantity divided by
    ''' TxtQtyFill.
    ''' </summary>
    Function CheckQtyBouns() As Boolean
        Try

            Dim CurrQty As String = ""
            Dim ItemNo As String = ""
            Dim FillQty As String = "0"
            CheckQtyBouns = False
            If CmbTypeReturn.SelectedIndex = 0 Then

                ' This is remaining bonus quantity: the first lookup minus the second lookup minus
                ' the bonus already on this form's grid for the same item, warehouse, batch and
                ' unit.
                CurrQty = Clsmain.GetQuantityReturnBouns(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, BranchID, TxtInvoiceSalesNo.Text, FinancialID, 12, CmbBatchNo.SelectedValue) - Clsmain.GetQuantityReturnBounsR(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, BranchID, TxtInvoiceSalesNo.Text, FinancialID, 13, CmbBatchNo.SelectedValue, TxtID.Text) - Val(SumQtyBouns(CmbItemNo.Text, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue, CmbUnitName.SelectedValue))

                Try

                    ' A zero TxtQtyFill leaves FillQty at "0", so any positive bonus entry is
                    ' reset to 0.
                    If Val(TxtQtyFill.Text) = "0" Then
                    Else

                        FillQty = Math.Round(Val(Val(CurrQty) / Val(TxtQtyFill.Text)), 2)
                    End If

                    ' The message and the capping happen only when the entry is strictly greater,
                    ' so an entry equal to the limit passes and the function returns False.
                    If Val(TxtBounsQty.Text) > Val(FillQty) Then

                        MessageBox.Show(Clsmain.GetMsg("QrtChekBounsPurch") & vbNewLine & Clsmain.GetMsg("AtualQtyN") & FillQty, Clsmain.GetMsg("HeaderRepN"))
                        TxtBounsQty.Text = FillQty
                        CheckQtyBouns = True
                    End If

                Catch ex As Exception

                End Try


            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
            ' Unlike CheckQty, an outer error returns True only when a positive bonus quantity has
            ' been entered.
            CheckQtyBouns = Val(TxtBounsQty.Text) > 0
        End Try
    End Function
    ''' <summary>
    ''' Prints the saved return invoice through the report form. It counts each print in LblCopyNo,
    ''' and that counter also controls whether BtnPrint stays enabled.
    ''' </summary>
    Function BTNPRINTED()
    Try
            Dim strsql As String = ""
            Dim DS As New DSReport
            ' The counter is raised before the report is built. Disabling the button at the same
            ' time blocks a second click while printing is in progress; the Catch block undoes
            ' both.
            LblCopyNo.Text = Val(LblCopyNo.Text) + 1
            BtnPrint.Enabled = False
            ' The report rows are read by the invoice's own ID in TxtID and ordered by ID, so the
            ' lines print in the order they were saved.
            strsql = "Select InvNo as InvoiceID ,RInvNo as ReturnInvoiceID,* from ViewAllInvoice_InvoiceDetails where InvoiceCode=" & Val(TxtID.Text) & " Order By ID"

            Dim ReportName As String = ""
            ' The layout file is picked by UI language. For any other language ReportName stays
            ' empty.
            If currentLanguage = "ar-Sa" Then
                ReportName = Application.StartupPath & "\PurchasesReturnInvoices.rpt"
            ElseIf currentLanguage = "en-Us" Then
                ReportName = Application.StartupPath & "\PurchasesReturnInvoicesEng.rpt"
            End If
            Dim RP As New ClsReport
            RP.SetvaluesForReport(strsql, DS, ReportName, "ViewAllInvoice_InvoiceDetails")

        Dim FRMRE As New FrmMainReport
        FRMRE.CopyNo = Val(LblCopyNo.Text)
            ' The registry setting ChprintRePurchases only chooses which index, 2 or 14, receives
            ' the net total in words. The text itself comes from tafketArb or tafketEng in both
            ' branches.
            If Clsmain.GetRegValue(Clsmain.GetApplicationName(), "ChprintRePurchases") = "True" Then
                If currentLanguage = "ar-Sa" Then
                    FRMRE.GetValue(2, Clsmain.tafketArb(Clsmain.GetDis(TxtNet.Text), CurrName, PartCurr))
                ElseIf currentLanguage = "en-Us" Then
                    FRMRE.GetValue(2, Clsmain.tafketEng(Clsmain.GetDis(TxtNet.Text), CurrName, PartCurr))
                End If
            Else
                If currentLanguage = "ar-Sa" Then
                    FRMRE.GetValue(14, Clsmain.tafketArb(Clsmain.GetDis(TxtNet.Text), CurrName, PartCurr))
                ElseIf currentLanguage = "en-Us" Then
                    FRMRE.GetValue(14, Clsmain.tafketEng(Clsmain.GetDis(TxtNet.Text), CurrName, PartCurr))
                End If
            End If
        FRMRE.Show()
            ' Records the copy count against the invoice number, with the type code passed as
            ' "13".
            Clsmain.UpdateCopayInNo(TxtInvoiceNo.Text, BranchID, "13")
            BtnPrint.Enabled = True
            ' Without permission 786, printing stays disabled after the first copy. The counter
            ' was just raised to at least 1, so such a user cannot print again from this form.
            If ClsPer.HasPermission(PermissionString, 786) = False Then

                If Val(LblCopyNo.Text) > 0 Then
                    BtnPrint.Enabled = False
                End If
            End If
        Catch ex As Exception
            ' Rolls back the counter and re-enables printing, so a failed print is not counted as
            ' a copy.
            LblCopyNo.Text = Val(LblCopyNo.Text) - 1
            BtnPrint.Enabled = True
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
    End Function


#End Region

#Region "Combobox Events"

    ''' <summary>
    ''' Shared by both invoice number boxes. It lets through only digits, Enter (13), Backspace (8)
    ''' and the null character (0), and swallows any other key.
    ''' </summary>
    Private Sub TxtAdjuNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtInvoiceNo.KeyPress, TxtInvoiceSalesNo.KeyPress
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

#Region "Get Barcode Items"
    ''' <summary>
    ''' Looks up the text in CmbItemNo within the current branch. With Ty "0" it matches a unit
    ''' barcode; with any other value it matches a batch number. Returns True only when a row is
    ''' found, and False when nothing matches or an error occurs.
    ''' </summary>
    Function GetBarcodeUnitItems(ByVal Ty As String) As Boolean

        Dim Cn As New SqlConnection
        Try
            GetBarcodeUnitItems = False
            Cn.ConnectionString = SqlConstring
            Dim Cmd As New SqlCommand
            Cmd.Connection = Cn
            Cn.Open()
            If Ty = "0" Then
                ' The code is passed as a parameter, while BranchID is joined into the SQL text.
                Cmd.CommandText = "SELECT ItemID,ItemName,ItemNameEng,UnitID,BatchNo,AmountVan FROM ViewIndexOfItems WHERE  UnitBarcode=@Code and BranchID=" & BranchID & ""
            Else
                Cmd.CommandText = "SELECT ItemID,ItemName,ItemNameEng,UnitID,BatchNo,AmountVan FROM ViewIndexOfItems WHERE  BatchNo=@Code and BranchID=" & BranchID & ""
            End If
            Cmd.Parameters.AddWithValue("@Code", CmbItemNo.Text)
            Dim Dr As SqlDataReader
            Dr = Cmd.ExecuteReader
            If Dr.Read = True Then
                CmbItemNo.Text = Dr.Item("ItemID").ToString
                If currentLanguage = "ar-Sa" Then
                    CmbItemName.Text = Dr.Item("ItemName").ToString
                    ' The unit and warehouse lists are filled before their values are set, so
                    ' SelectedValue has matching items to select.
                    Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                ElseIf currentLanguage = "en-Us" Then
                    CmbItemName.Text = Dr.Item("ItemNameEng").ToString
                    Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                End If

                TxtTaxPerItem.Text = Val(Dr.Item("AmountVan").ToString) * Val(ProTax)
                CmbUnitName.SelectedValue = CInt(Val(Dr.Item("UnitID").ToString))
                If WarehousePosID <> "0" Then
                    CmbWarehoseName.Enabled = False
                    CmbWarehoseName.SelectedValue = WarehousePosID
                End If
                ' The batch list is loaded for the warehouse selected just above, so the POS
                ' warehouse override must come first. Only then is the batch from the found row
                ' selected.
                Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbWarehoseName.SelectedValue, CmbBatchNo)
                CmbBatchNo.SelectedValue = Dr.Item("BatchNo").ToString
                GetBarcodeUnitItems = True

            End If
            Dr.Close()
            Cn.Close()

        Catch ex As Exception
            Cn.Close()
        End Try

    End Function
#End Region
    ''' <summary>
    ''' Item codes and barcodes are typed with the English keyboard layout.
    ''' </summary>
    Private Sub CmbItemNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemNo.GotFocus
        Try
            SetKeyboardLanguage("en")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub CmbItemName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CmbItemName.KeyPress

    End Sub
    ''' <summary>
    ''' Resolves a typed item name to its ID, using the name column of the current language. If no
    ''' item matches, a search dialog opens prefilled with the name, and an empty pick sends focus
    ''' back to the name box.
    ''' </summary>
    Private Sub CmbItemName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemName.Leave
        Try
            If CmbItemName.Text <> "" Then
                Dim ID As String = ""
                If currentLanguage = "ar-Sa" Then
                    ID = Clsmain.GetEnter4("Items", "ItemID", "ItemName", CmbItemName.Text)
                ElseIf currentLanguage = "en-Us" Then
                    ID = Clsmain.GetEnter4("Items", "ItemID", "ItemNameEng", CmbItemName.Text)
                End If
                If ID = "" Then
                    Dim Frm As New BasicData.FrmSearchItemsAll
                    Frm.GETITEMSNO(CmbItemName.Text, "")
                    Frm.ShowDialog()
                    If Frm.ItemSearchNo.Trim = "" Then

                        CmbItemName.Focus()
                    Else

                        CmbItemNo.Text = Frm.ItemSearchNo
                        CmbItemName.Text = Frm.ItemSearchName
                        ' Focus passes through CmbItemNo before CmbUnitName, so CmbItemNo's Leave
                        ' handler can run for the picked code and load its units and warehouses.
                        CmbItemNo.Focus()
                        WareID = Frm.WareSearchNo
                        TxtTaxPerItem.Text = Val(Frm.ItemTax) * Val(ProTax)
                        CmbUnitName.Focus()

                        ' The batch picked in the dialog is applied directly. The unit and
                        ' warehouse handlers are not called in this branch.
                        CmbBatchNo.SelectedValue = Frm.BacthSearchNo
                    End If
                Else

                    CmbItemNo.Text = ID
                    If currentLanguage = "ar-Sa" Then

                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)

                    ElseIf currentLanguage = "en-Us" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)

                    End If

                    ' The per-item tax is reread from the Items row rather than from the name
                    ' lookup, and is scaled by ProTax.
                    TxtTaxPerItem.Text = Val(Clsmain.GetEnter4("Items", "AmountVan", "ItemID", CmbItemNo.Text)) * Val(ProTax)

                    If WarehousePosID <> "0" Then
                        CmbWarehoseName.Enabled = False
                        CmbWarehoseName.SelectedValue = WarehousePosID
                    End If
                    ' Setting lists and values in code does not raise SelectionChangeCommitted, so
                    ' both handlers are called directly to update the dependent fields.
                    CmbUnitName_SelectionChangeCommitted(sender, e)
                    CmbWarehoseName_SelectionChangeCommitted(sender, e)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Resolves a typed item code. It first tries it as an item ID. If that fails, it tries a unit
    ''' barcode, but only when GetUnitBarcode returns 1. Otherwise it tries a batch number, and as a
    ''' last step opens the search dialog prefilled with the code.
    ''' </summary>
    Private Sub CmbItemNo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemNo.Leave
        Try
            If CmbItemNo.Text.Trim <> "" Then
                Dim Name As String = ""
                If currentLanguage = "ar-Sa" Then
                    Name = Clsmain.GetEnter4("Items", "ItemName", "ItemID", CmbItemNo.Text)
                ElseIf currentLanguage = "en-Us" Then
                    Name = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", CmbItemNo.Text)
                End If
                If Name = "" Then
                    If Clsmain.GetUnitBarcode(CmbItemNo.Text) = 1 Then
                        GetBarcodeUnitItems("0")
                        CmbUnitName_SelectionChangeCommitted(sender, e)
                    ElseIf GetBarcodeUnitItems("1") = True Then
                        CmbUnitName_SelectionChangeCommitted(sender, e)
                    Else
                        Dim Frm As New BasicData.FrmSearchItemsAll
                        Frm.GETITEMSNO("", CmbItemNo.Text)
                        Frm.ShowDialog()
                        If Frm.ItemSearchNo.Trim = "" Then
                            CmbItemNo.Focus()

                        Else
                            CmbItemNo.Text = Frm.ItemSearchNo
                            CmbItemName.Text = Frm.ItemSearchName
                            CmbItemNo.Focus()
                            WareID = Frm.WareSearchNo
                            TxtTaxPerItem.Text = Val(Frm.ItemTax) * Val(ProTax)
                            CmbUnitName.Focus()
                            CmbBatchNo.SelectedValue = Frm.BacthSearchNo
                        End If
                    End If

                Else

                    CmbItemName.Text = Name
                    TxtTaxPerItem.Text = Val(Clsmain.GetEnter4("Items", "AmountVan", "ItemID", CmbItemNo.Text)) * Val(ProTax)
                    If currentLanguage = "ar-Sa" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)

                    ElseIf currentLanguage = "en-Us" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)

                    End If

                    ' When a POS warehouse is configured, the warehouse is fixed to it and the
                    ' user cannot change it.
                    If WarehousePosID <> "0" Then
                        CmbWarehoseName.Enabled = False
                        CmbWarehoseName.SelectedValue = WarehousePosID
                    End If
                    CmbUnitName_SelectionChangeCommitted(sender, e)
                    CmbWarehoseName_SelectionChangeCommitted(sender, e)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub CmbItemNo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemNo.TextChanged

    End Sub

    ''' <summary>
    ''' Switches the keyboard layout to match the UI language, so names can be typed in the language
    ''' they are searched by.
    ''' </summary>
    Private Sub CmbItemName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then
            SetKeyboardLanguage("ar-SA")
        ElseIf currentLanguage = "en-Us" Then
            SetKeyboardLanguage("en")
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Works only while the form is in editing mode (BtnSave enabled). At index 0, with a cashier
    ''' configured, the fund is set to CashierPosID when X is False or CmbFund is empty, and then
    ''' locked. With no cashier the fund stays editable. Any other invoice type locks the fund
    ''' combo.
    ''' </summary>
    Private Sub CmbTypeInvoice_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbTypeInvoice.SelectedIndexChanged
        Try
            If BtnSave.Enabled = True Then
                If CmbTypeInvoice.SelectedIndex = 0 Then
                    If CashierPosID <> "0" Then
                        If X = False Or CmbFund.Text = "" Then
                            CmbFund.SelectedValue = CashierPosID
                        End If
                        CmbFund.Enabled = False
                    Else
                        CmbFund.Enabled = True
                    End If
                Else
                    CmbFund.Enabled = False
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Pressing Enter moves to the sales invoice number box. On Error Resume Next ignores any focus
    ''' error.
    ''' </summary>
    Private Sub CmbTypeReturn_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbTypeReturn.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtInvoiceSalesNo.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Index 1 is a return with no source invoice: the provider is chosen and the invoice number is
    ''' cleared and locked. Index 0 reverses this, and it is also the only type for which CheckQty
    ''' and CheckQtyBouns apply limits.
    ''' </summary>
    Private Sub CmbTypeReturn_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbTypeReturn.SelectedIndexChanged

        If BtnSave.Enabled = True Then
            If CmbTypeReturn.SelectedIndex = 1 Then
                CmbNameProvider.Enabled = True
                TxtInvoiceSalesNo.ReadOnly = True
                TxtInvoiceSalesNo.Text = ""
            Else
                CmbNameProvider.Enabled = False
                TxtInvoiceSalesNo.ReadOnly = False
            End If
        End If
    End Sub

    Private Sub TxtInvoiceSalesNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtInvoiceSalesNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' For an invoice-based return, Enter does not leave an empty invoice number box.
                ' In every other case it moves on to the item code.
                If CmbTypeReturn.SelectedIndex = 0 Then
                    If TxtInvoiceSalesNo.Text.Trim = "" Then
                        TxtInvoiceSalesNo.Focus()
                    Else
                        CmbItemNo.Focus()

                    End If
                Else
                    CmbItemNo.Focus()
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Loads the source invoice through LoadDispayInvoicesReturn only in editing mode, only for a
    ''' non-empty number, and only when the return type is index 0. Errors from loading are ignored.
    ''' </summary>
    Private Sub TxtInvoiceSalesNo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtInvoiceSalesNo.Leave
        Try
            If BtnSave.Enabled = True Then
                If TxtInvoiceSalesNo.Text <> "" Then
                    If CmbTypeReturn.SelectedIndex = 0 Then
                        LoadDispayInvoicesReturn()
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub


End Class
