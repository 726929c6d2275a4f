' Prints a sales-return invoice, checks return and bonus quantities against what is still
' returnable, limits some text boxes to digits, and fills the item line from a scanned unit
' barcode or batch number. The methods share the form's controls and fields, chiefly CmbItemNo,
' CmbUnitName, CmbWarehoseName, CmbBatchNo, TxtQtyFill, ObOffer and BranchID. GetBarcodeUnitItems
' sets the item, unit, warehouse and batch selections that CheckQty and CheckQtyBouns later read.
' Printing bumps a copy counter in LblCopyNo, records the copy through Clsmain and may lock the
' print button, depending on a permission.
Imports System.Data.SqlClient
Partial Public Class FrmReturnSalesInvoices
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prints the return invoice report. Any exception is shown, the copy counter is put back and
    ''' the print button is enabled again.
    ''' </summary>
    Public Function BTNPRINTED()
        ' The old counter text is kept so the catch block can put it back when printing fails.
        Dim OldCopyNo As String = LblCopyNo.Text
        Try
            Dim ProductItem As String = ""
            Dim Valid As String = ""
            Dim ds As New Reports.DSReport
            ' The counter goes up before the report is built, e.g. "2" becomes 3, and that value
            ' is passed to the report form as CopyNo.
            LblCopyNo.Text = Val(LblCopyNo.Text) + 1
            BtnPrint.Enabled = False
            ' Long.Parse throws on an empty or non-numeric ID, which jumps to the catch block, so
            ' the counter is restored and the button re-enabled.
            Dim ReturnInvoiceCode As Long = Long.Parse(TxtID.Text.Trim())
            ' Only when IsValisProPrint returns "1" is the user asked; Yes keeps every line, No
            ' keeps only rows with ProductItem='0'. In every other case all rows of the invoice
            ' are read, ordered by ID.
            If Me.IsValisProPrint() = "1" Then
                ProductItem = MessageBox.Show(Clsmain.GetMsg("ItemJoinPrint"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If ProductItem = vbYes Then
                    Valid = "Select InvNo as InvoiceID, RInvNo as ReturnInvoiceID ,* from ViewAllInvoice_InvoiceDetails where InvoiceCode=" & ReturnInvoiceCode & " Order By ID"
                Else
                    Valid = "Select InvNo as InvoiceID, RInvNo as ReturnInvoiceID ,* from ViewAllInvoice_InvoiceDetails where InvoiceCode=" & ReturnInvoiceCode & " and ProductItem='0' Order By ID"
                End If
            Else
                Valid = "Select InvNo as InvoiceID, RInvNo as ReturnInvoiceID ,* from ViewAllInvoice_InvoiceDetails where InvoiceCode=" & ReturnInvoiceCode & " Order By ID"
            End If

            Dim Repot As String = ""
            ' A currentLanguage other than these two leaves Repot empty.
            If currentLanguage = "ar-Sa" Then
                Repot = Application.StartupPath & "\SalesReturnInvoices.rpt"
            ElseIf currentLanguage = "en-Us" Then
                Repot = Application.StartupPath & "\SalesReturnInvoicesEng.rpt"
            End If
            Dim M As New Reports.ClsReport
            M.SetvaluesForReport(Valid, ds, Repot, "ViewAllInvoice_InvoiceDetails")
            Dim F As New Reports.FrmMainReport
            F.CopyNo = Val(LblCopyNo.Text)
            ' The ChprintReSales registry value chooses 2 or 14 as the first GetValueHi argument.
            ' A masked TxtNet (PasswordChar "*") gives False as the third argument, otherwise
            ' True. The second argument is always the net amount in words, in the current
            ' language.
            If Clsmain.GetRegValue(Clsmain.GetApplicationName(), "ChprintReSales") = "True" Then
                If TxtNet.PasswordChar = "*" Then
                    If currentLanguage = "ar-Sa" Then
                        F.GetValueHi(2, Clsmain.tafketArb(Clsmain.GetDis(TxtNet.Text), CurrName, PartCurr), False)
                    ElseIf currentLanguage = "en-Us" Then
                        F.GetValueHi(2, Clsmain.tafketEng(Clsmain.GetDis(TxtNet.Text), CurrName, PartCurr), False)
                    End If
                Else
                    If currentLanguage = "ar-Sa" Then
                        F.GetValueHi(2, Clsmain.tafketArb(Clsmain.GetDis(TxtNet.Text), CurrName, PartCurr), True)
                    ElseIf currentLanguage = "en-Us" Then
                        F.GetValueHi(2, Clsmain.tafketEng(Clsmain.GetDis(TxtNet.Text), CurrName, PartCurr), True)
                    End If
                End If
            Else
                If TxtNet.PasswordChar = "*" Then
                    If currentLanguage = "ar-Sa" Then
                        F.GetValueHi(14, Clsmain.tafketArb(Clsmain.GetDis(TxtNet.Text), CurrName, PartCurr), False)
                    ElseIf currentLanguage = "en-Us" Then
                        F.GetValueHi(14, Clsmain.tafketEng(Clsmain.GetDis(TxtNet.Text), CurrName, PartCurr), False)
                    End If
                Else
                    If currentLanguage = "ar-Sa" Then
                        F.GetValueHi(14, Clsmain.tafketArb(Clsmain.GetDis(TxtNet.Text), CurrName, PartCurr), True)
                    ElseIf currentLanguage = "en-Us" Then
                        F.GetValueHi(14, Clsmain.tafketEng(Clsmain.GetDis(TxtNet.Text), CurrName, PartCurr), True)
                    End If
                End If
            End If
            ' Show is not modal, so the copy is recorded and the button state set right away, not
            ' after the report closes.
            F.Show()
            Clsmain.UpdateCopayInNo(TxtInvoiceNo.Text, BranchID, "10")
            BtnPrint.Enabled = True
            ' Without permission 784 the button stays disabled once the counter is above zero, so
            ' a reprint from this form needs that permission.
            If Not ClsPer.HasPermission(PermissionString, 784) Then 'تغيير عدد النسخ بعد الطباعة
                If Val(LblCopyNo.Text) > 0 Then
                    BtnPrint.Enabled = False
                End If
            End If
        Catch ex As Exception
            LblCopyNo.Text = OldCopyNo
            BtnPrint.Enabled = True
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
    End Function
    ''' <summary>
    ''' Returns True only when the entered quantity was larger than the returnable amount and was
    ''' cut back; it stays False when the return type is not index 0 and when any exception is
    ''' thrown.
    ''' </summary>
    Public Function CheckQty() As Boolean
        Try
            CheckQty = False
            Dim Qty As String = ""
            Dim Valid As String = ""
            Dim ItemNetQty As String = "0"
            If CmbTypeReturn.SelectedIndex = 0 Then
                ' When GetSalesmanHisGoods returns 0 the selected warehouse is used for the sold
                ' quantity, otherwise warehouse 0 is passed.
                If Clsmain.GetSalesmanHisGoods(CmbNameSalesman.SelectedValue, BranchID) = 0 Then
                    ' Returnable base quantity = sold quantity (kind 9) minus quantity already
                    ' returned (kind 10, given TxtID) minus what the grid already holds for the
                    ' same item, warehouse, unit, batch and offer, e.g. 20 - 5 - 3 = 12.
                    Qty = (Clsmain.GetQuantityReturnOffer(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, BranchID, TxtInvoiceSalesNo.Text, FinancialID, 9, CmbBatchNo.SelectedValue, ObOffer(1), ObOffer(5)) - Clsmain.GetQuantityReturnOfferR(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, BranchID, TxtInvoiceSalesNo.Text, FinancialID, 10, CmbBatchNo.SelectedValue, TxtID.Text, ObOffer(1), ObOffer(5))) - Val(SumQty(CmbItemNo.Text, CmbWarehoseName.SelectedValue, CmbUnitName.SelectedValue, CmbBatchNo.SelectedValue, ObOffer(1)))
                Else
                    Qty = (Clsmain.GetQuantityReturnOffer(CmbItemNo.Text, CmbUnitName.SelectedValue, 0, BranchID, TxtInvoiceSalesNo.Text, FinancialID, 9, CmbBatchNo.SelectedValue, ObOffer(1), ObOffer(5)) - Clsmain.GetQuantityReturnOfferR(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, BranchID, TxtInvoiceSalesNo.Text, FinancialID, 10, CmbBatchNo.SelectedValue, TxtID.Text, ObOffer(1), ObOffer(5))) - Val(SumQty(CmbItemNo.Text, CmbWarehoseName.SelectedValue, CmbUnitName.SelectedValue, CmbBatchNo.SelectedValue, ObOffer(1)))
                End If
                ' A zero unit factor skips the division, so ItemNetQty stays "0" and any positive
                ' quantity is capped to 0.
                If Val(TxtQtyFill.Text) = "0" Then
                Else
                    ' The base quantity is turned into the selected unit and rounded to two
                    ' decimals, e.g. 12 / 5 = 2.4.
                    ItemNetQty = Math.Round(Val(Val(Qty) / Val(TxtQtyFill.Text)), 2)
                End If
                ' With 2.4 returnable and 3 entered, the message shows 2.4 and TxtQty is set to
                ' 2.4.
                If Val(TxtQty.Text) > Val(ItemNetQty) Then
                    MessageBox.Show(Clsmain.GetMsg("QrtChekSales") & vbCrLf & Clsmain.GetMsg("AtualQtyN") & ItemNetQty, Clsmain.GetMsg("HeaderRepN"))
                    TxtQty.Text = ItemNetQty
                    CheckQty = True
                End If
            End If
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Same check as CheckQty for the bonus quantity in TxtBounsQty, using the bonus quantity
    ''' functions and SumQtyBouns and passing no ObOffer(5); True only when the bonus quantity was
    ''' capped.
    ''' </summary>
    Public Function CheckQtyBouns() As Boolean
        Try
            CheckQtyBouns = False
            Dim Qty As String = ""
            Dim Valid As String = ""
            Dim ItemNetQty As String = "0"
            If CmbTypeReturn.SelectedIndex = 0 Then
                If Clsmain.GetSalesmanHisGoods(CmbNameSalesman.SelectedValue, BranchID) = 0 Then
                    Qty = (Clsmain.GetQuantityReturnOfferBouns(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, BranchID, TxtInvoiceSalesNo.Text, FinancialID, 9, CmbBatchNo.SelectedValue, ObOffer(1)) - Clsmain.GetQuantityReturnOfferBounsR(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, BranchID, TxtInvoiceSalesNo.Text, FinancialID, 10, CmbBatchNo.SelectedValue, TxtID.Text, ObOffer(1))) - Val(SumQtyBouns(CmbItemNo.Text, CmbWarehoseName.SelectedValue, CmbUnitName.SelectedValue, CmbBatchNo.SelectedValue, ObOffer(1)))
                Else
                    Qty = (Clsmain.GetQuantityReturnOfferBouns(CmbItemNo.Text, CmbUnitName.SelectedValue, 0, BranchID, TxtInvoiceSalesNo.Text, FinancialID, 9, CmbBatchNo.SelectedValue, ObOffer(1)) - Clsmain.GetQuantityReturnOfferBounsR(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, BranchID, TxtInvoiceSalesNo.Text, FinancialID, 10, CmbBatchNo.SelectedValue, TxtID.Text, ObOffer(1))) - Val(SumQtyBouns(CmbItemNo.Text, CmbWarehoseName.SelectedValue, CmbUnitName.SelectedValue, CmbBatchNo.SelectedValue, ObOffer(1)))
                End If
                If Val(TxtQtyFill.Text) = "0" Then
                Else
                    ItemNetQty = Math.Round(Val(Val(Qty) / Val(TxtQtyFill.Text)), 2)
                End If
                If Val(TxtBounsQty.Text) > Val(ItemNetQty) Then
                    MessageBox.Show(Clsmain.GetMsg("QrtChekBounsSales") & vbCrLf & Clsmain.GetMsg("AtualQtyN") & ItemNetQty, Clsmain.GetMsg("HeaderRepN"))
                    TxtBounsQty.Text = ItemNetQty
                    CheckQtyBouns = True
                End If
            End If
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Shared by the invoice, sales-invoice and salesman number boxes: Enter, NUL, Backspace and
    ''' digits pass, and every other key is dropped by setting Handled.
    ''' </summary>
    Private Sub TxtAdjuNo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtInvoiceNo.KeyPress, TxtInvoiceSalesNo.KeyPress, TxtSalesmanNo.KeyPress
        If Asc(e.KeyChar) = Keys.Return OrElse Asc(e.KeyChar) = Keys.None OrElse Asc(e.KeyChar) = Keys.Back OrElse IsNumeric(e.KeyChar) Then
        Else
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Ty "0" looks up CmbItemNo.Text as a unit barcode and any other value as a batch number,
    ''' within the current branch. On a match it fills the item line and returns True; with no row
    ''' or an error it returns False.
    ''' </summary>
    Public Function GetBarcodeUnitItems(ByVal Ty As String) As Boolean
        Dim conn As New SqlConnection
        Try
            GetBarcodeUnitItems = False
            conn.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            cmd.Connection = conn
            If conn.State = ConnectionState.Closed Then conn.Open()
            If Ty = "0" Then
                cmd.CommandText = "SELECT ItemID,ItemName,ItemNameEng,UnitID,BatchNo,AmountVan FROM ViewIndexOfItems WHERE  UnitBarcode=@Code and BranchID=" & BranchID & ""
            Else
                cmd.CommandText = "SELECT ItemID,ItemName,ItemNameEng,UnitID,BatchNo,AmountVan FROM ViewIndexOfItems WHERE  BatchNo=@Code and BranchID=" & BranchID & ""
            End If
            ' The code goes in as a parameter and the branch is joined into the text, for both
            ' queries alike.
            cmd.Parameters.AddWithValue("@Code", CmbItemNo.Text)
            Dim Rs As SqlDataReader = cmd.ExecuteReader
            ' Only the first matching row is used.
            If Rs.Read Then
                ' The typed code is replaced by the item ID before the fill calls, because they
                ' read CmbItemNo.Text as the item ID.
                CmbItemNo.Text = Rs("ItemID").ToString
                If currentLanguage = "ar-Sa" Then
                    CmbItemName.Text = Rs("ItemName").ToString
                    Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                ElseIf currentLanguage = "en-Us" Then
                    CmbItemName.Text = Rs("ItemNameEng").ToString
                    Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                End If
                ' Tax per item is AmountVan times ProTax, e.g. 10 * 0.15 = 1.5.
                TxtTaxPerItem.Text = Val(Rs("AmountVan").ToString) * Val(ProTax)
                CmbUnitName.SelectedValue = CInt(Val(Rs("UnitID").ToString))
                ' With no salesman, or a salesman for whom GetSalesmanHisGoods returns 0, the
                ' warehouse list is filled and can be picked. Otherwise it is locked with value 0,
                ' the same warehouse 0 that CheckQty uses for that case.
                If CmbNameSalesman.SelectedValue = "0" Or (CmbNameSalesman.SelectedValue <> "0" And Clsmain.GetSalesmanHisGoods(CmbNameSalesman.SelectedValue, BranchID) = 0) Then
                    If currentLanguage = "ar-Sa" Then
                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                    ElseIf currentLanguage = "en-Us" Then
                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                    End If
                    CmbWarehoseName.Enabled = True
                    CmbWarehoseName.DropDownStyle = ComboBoxStyle.DropDownList
                    ' A non-"0" WarehousePosID forces that warehouse and locks the list.
                    If WarehousePosID <> "0" Then
                        CmbWarehoseName.Enabled = False
                        CmbWarehoseName.SelectedValue = WarehousePosID
                    End If
                Else
                    CmbWarehoseName.Enabled = False
                    CmbWarehoseName.DropDownStyle = ComboBoxStyle.Simple
                    CmbWarehoseName.Text = Clsmain.GetMsg("SalesmanWareN")
                    CmbWarehoseName.SelectedValue = 0
                End If
                ' Batches are loaded for the warehouse chosen above, so this must come after the
                ' warehouse selection; the row's batch is then selected.
                Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbWarehoseName.SelectedValue, CmbBatchNo)
                CmbBatchNo.SelectedValue = Rs("BatchNo").ToString
                GetBarcodeUnitItems = True
            End If
            cmd.Dispose()
            Rs.Close()
            conn.Close()
        Catch ex As Exception
            conn.Close()

        End Try
    End Function

    ''' <summary>
    ''' The keyboard switches to English whenever the item field gets focus; any failure to switch
    ''' is ignored.
    ''' </summary>
    Private Sub CmbItemNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemNo.GotFocus
        Try
            SetKeyboardLanguage("en")
        Catch ex As Exception

        End Try
    End Sub
End Class
