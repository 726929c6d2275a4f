' Handles the edit workflow and validation for a purchase-return invoice form: header checks
' before saving, checks on a line item before it goes into the grid, and helpers that search and
' total grid rows. The form-level flag X separates adding (False) from editing (True).
' BTNEDITRECORD sets it and records the date, net amount and row count, BTNUNDORECORD clears it,
' and SendMobile reads it to choose the message wording. Validations checks the invoice header
' against accounts, financial-year bounds and duplicate numbers. ValidationsData checks the item
' entry fields and, only when all of them pass, converts a percentage discount into an amount
' through ShowAmountPercent. SumQty and SumQtyBouns total base-unit quantities for one item key
' while skipping the row whose index is in DeleteROW.
Partial Public Class FrmReturnPurchasesInvoices
    Inherits System.Windows.Forms.Form


#Region "SendMobile"
    '*******************************************************************
    Public Function SendMobile(ByVal Frm As String) As Object

        ' The whole body sits in a Try with an empty Catch, so any lookup or send failure is
        ' dropped silently and the function returns Nothing.
        Try
            Dim S, b, type, MBCode As String
            type = ""
            MBCode = ""
            b = ""

            ' The column that is looked up depends on the mode: TypeSMSAuto is read from the
            ' MainDataDefault row for this form code whose AddSMSAuto (adding) or UpdateSMSAuto
            ' (editing) is True.
            If X = False Then
                type = Clsmain.GetEnter6("MainDataDefault", "TypeSMSAuto", "AddSMSAuto", "True", "MDDCode", Frm)
            ElseIf X = True Then
                type = Clsmain.GetEnter6("MainDataDefault", "TypeSMSAuto", "UpdateSMSAuto", "True", "MDDCode", Frm)
            End If


            ' A type of 0, including non-numeric text that Val also turns into 0, ends without
            ' sending. Type 1 uses NewMobiePr and type 2 reads the branch mobile. Any other value
            ' leaves b empty, so nothing is sent.
            If Val(type) = 0 Then Exit Try
            If Val(type) = 1 Then
                b = NewMobiePr
            ElseIf Val(type) = 2 Then
                b = Clsmain.GetEnter6("BranchsAndWarehouse", "BWMobile", "BWType", "0", "BWCode", BranchID)
            End If

            If Not b = "" Then
                ' Index 0 of CmbTypeInvoice is handled as cash and any other index as credit. The
                ' four texts differ only in their opening label, and each carries the provider
                ' name, the net amount and the tax amount with CurrCode.
                If CmbTypeInvoice.SelectedIndex = 0 Then
                    If X = False Then
                        MBCode = "إضافة مرتجع مشتريات نقدية : " & vbCrLf & CmbNameProvider.Text & vbCrLf & " مبلغ الفاتورة " & TxtNet.Text & CurrCode & " " & vbCrLf & " مبلغ الضريبة " & TxtTaxTotal.Text & " " & CurrCode & ""
                    ElseIf X = True Then
                        MBCode = "تعديل مرتجع مشتريات نقدية : " & vbCrLf & CmbNameProvider.Text & vbCrLf & " مبلغ الفاتورة " & TxtNet.Text & CurrCode & " " & vbCrLf & " مبلغ الضريبة " & TxtTaxTotal.Text & " " & CurrCode & ""

                    End If

                Else
                    If X = False Then
                        MBCode = "إضافة مرتجع مشتريات آجلة : " & vbCrLf & CmbNameProvider.Text & vbCrLf & " مبلغ الفاتورة " & TxtNet.Text & CurrCode & " " & vbCrLf & " مبلغ الضريبة " & TxtTaxTotal.Text & " " & CurrCode & ""
                    ElseIf X = True Then
                        MBCode = "تعديل مرتجع مشتريات آجلة : " & vbCrLf & CmbNameProvider.Text & vbCrLf & " مبلغ الفاتورة " & TxtNet.Text & CurrCode & " " & vbCrLf & " مبلغ الضريبة " & TxtTaxTotal.Text & " " & CurrCode & ""

                    End If

                End If


                ' The number is passed through CheckMobileCustomer, and its result is what
                ' SendMobile receives along with the "C" argument.
                S = Clsmain.CheckMobileCustomer(b)
                Clsmain.SendMobile(S, MBCode, "C")


            End If

        Catch ex As Exception

        End Try
    End Function
#End Region

    '***************************************

    Public Sub ListNoShow()
        ' Reloads the invoice list first and then refreshes the record count.
        LoadDispayInvoices()
        RecordCount()

    End Sub
    '*******************************************************************
    Private Sub BTNEDITRECORD()
        ' Editing requires an invoice number to be loaded; an empty box only shows a message.
        If TxtInvoiceNo.Text = "" Then

            MessageBox.Show(Clsmain.GetMsg("SelectEditDocN"), Clsmain.GetMsg("HeaderRepN"))

            Exit Sub
        End If
        ' A user without permission 581 must pass the PIN dialog; a P of 0 from that dialog
        ' cancels the edit.
        If ClsPer.HasPermission(PermissionString, 581) = False Then
            Dim Pin As New Classes.FrmConfimPasswordPIN
            Pin.ShowDialog()
            If Pin.P = 0 Then
                Exit Sub
            End If
        End If

        ' The entry fields are cleared and X is set True before the buttons change state, so later
        ' saving and SendMobile treat the invoice as an edit.
        ClearText()
        X = True
        BtnEnableFalse()

        ' Stores the date, net amount text and grid row count as they were before editing in the
        ' form fields DateBefer, AmountBefer and RecordBefer.
        DateBefer = DTInvoice.Text
        AmountBefer = TxtNet.Text
        RecordBefer = DGVINVOICE.Rows.Count

    End Sub
    ''' <summary>
    ''' Each check shows a message, focuses the field and returns False at the first failure;
    ''' reaching the end leaves the result True.
    ''' </summary>
    Public Function Validations() As Boolean
        Validations = True
        If Not IsNumeric(TxtInvoiceNo.Text) Then
            MessageBox.Show(Clsmain.GetMsg("SelectDocNoN"), Clsmain.GetMsg("HeaderRepN"))
            TxtInvoiceNo.Focus()
            Validations = False
            Exit Function
        End If
        ' A provider is required only for credit (index 1). Empty text fails, and typed text that
        ' matches no list entry (SelectedValue is Nothing) is cleared and rejected.
        If CmbNameProvider.Text.Trim = "" And CmbTypeInvoice.SelectedIndex = 1 Then
            MessageBox.Show(Clsmain.GetMsg("SelectProviderN"), Clsmain.GetMsg("HeaderRepN"))
            CmbNameProvider.Focus()
            Validations = False
            Exit Function
        Else
            If CmbTypeInvoice.SelectedIndex = 1 Then
                If CmbNameProvider.SelectedValue Is Nothing Then
                    MessageBox.Show(Clsmain.GetMsg("ProviderFoundN"), Clsmain.GetMsg("HeaderRepN"))
                    CmbNameProvider.Text = ""
                    CmbNameProvider.Focus()
                    Validations = False
                    Exit Function
                End If
            End If
        End If
        ' A cash invoice needs a fund selected.
        If CmbFund.Text.Trim = "" And CmbTypeInvoice.SelectedIndex = 0 Then
            MessageBox.Show(Clsmain.GetMsg("CashFundN"), Clsmain.GetMsg("HeaderRepN"))
            CmbFund.Focus()
            Validations = False
            Exit Function
        End If
        ' For cash, account setting 6 and the fund's account in MainData for this branch must both
        ' differ from "0". For credit, setting 7 and the provider's account in ProviderCustomers
        ' must both differ from "0". If either one is "0", saving is blocked.
        If CmbTypeInvoice.SelectedIndex = 0 Then
            If Clsmain.GetAccountPost(6) = "0" Or Clsmain.GetEnter8("MainData", "MAccID", "MDCode", CmbFund.SelectedValue, "MFrmValue", 0, "MBranchID", BranchID) = "0" Then
                Validations = False
                MessageBox.Show(Clsmain.GetMsg("RePurchasesCashN"), Clsmain.GetMsg("HeaderRepN"))
                Exit Function
            End If
        Else
            If Clsmain.GetAccountPost(7) = "0" Or Clsmain.GetEnter8("ProviderCustomers", "AccID", "ProviderCustomerID", CmbNameProvider.SelectedValue, "FrmValueCust", 1, "BranchID", BranchID) = "0" Then
                Validations = False
                MessageBox.Show(Clsmain.GetMsg("RPurchasesCreditN"), Clsmain.GetMsg("HeaderRepN"))
                Exit Function
            End If
        End If

        ' Text that is not a date fails without any message; only the date picker gets focus.
        If IsDate(DTInvoice.Text) = True Then
        Else
            DTInvoice.Focus()
            Validations = False
            Exit Function
        End If
        ' DTInvoice.Text is compared against the financial year's ending and beginning values read
        ' for FinancialID, and a date outside them is rejected.
        If DTInvoice.Text > Clsmain.GetEnter4("FinancialYear", "EndingFYGr", "FinancialID", FinancialID) Or DTInvoice.Text < Clsmain.GetEnter4("FinancialYear", "BeginingFYGr", "FinancialID", FinancialID) Then
            MessageBox.Show(Clsmain.GetMsg("DateNotInYearN"), Clsmain.GetMsg("HeaderRepN"))
            DTInvoice.Focus()
            Validations = False
            Exit Function
        End If
        ' The duplicate check runs only while the number box is editable. A count other than "0"
        ' of AllInvoices rows with FrmValue 13 in this branch and year with the same InvoiceID
        ' rejects the number.
        If TxtInvoiceNo.ReadOnly = False Then
            If Clsmain.GetCount9("AllInvoices", "FrmValue", 13, "BranchID", BranchID, "FinancialID", FinancialID, "InvoiceID", TxtInvoiceNo.Text) = "0" Then

            Else
                MessageBox.Show(Clsmain.GetMsg("NoFoundDocN"), Clsmain.GetMsg("HeaderRepN"))
                TxtInvoiceNo.Focus()
                Validations = False
            End If
        Else

        End If

    End Function

    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        BTNEDITRECORD()
    End Sub
    '*******************************************************************
    Private Sub BTNUNDORECORD()
        ' The local X holds the dialog result and hides the form field of the same name, so the
        ' mode flag is reset through Me.X.
        Dim X As String
        X = MessageBox.Show(Clsmain.GetMsg("UndoDocNo"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
        If X = DialogResult.Yes Then
            ' Confirming leaves edit mode, re-enables the buttons and reloads the last record;
            ' answering No changes nothing.
            Me.X = False

            BTNENABLEDTRUE()
            BTNLASTRECORD()
        Else
            Exit Sub

        End If

    End Sub

    Private Sub BtnUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUndo.Click
        BTNUNDORECORD()
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
#Region "Grid"
    '*******************************************************************

    Public Sub ClearText()

        ' Clears the item entry fields, including the serial and notes values kept in SerialNoR
        ' and NotesItemR.
        TxtQty.Text = ""
        TxtBounsQty.Text = ""
        TxtPrice.Text = ""
        TxtDiscountItems.Text = ""
        TxtNetItems.Text = ""
        TxtTaxItem.Text = ""
        TxtTaxPerItem.Text = ""
        CmbItemNo.Text = ""
        CmbItemName.Text = ""

        SerialNoR = ""
        NotesItemR = ""

    End Sub
#End Region
    '********************************************************************
    Private Sub FillData()

        ' Copies each row's stored UnitID and WarehouseID into the combo columns CmbUnitD and
        ' CmbWare; the grid's placeholder new row is skipped.
        For Each R As DataGridViewRow In DGVINVOICE.Rows
            If Not R.IsNewRow Then
                R.Cells("CmbUnitD").Value = R.Cells("UnitID").Value
                R.Cells("CmbWare").Value = R.Cells("WarehouseID").Value
            End If
        Next

    End Sub
    '*********************************************************************
    Public Function IsValis(ByVal i As String, ByVal i1 As String, ByVal i2 As String, ByVal i3 As String, ByVal Price As String) As String
        Try
            IsValis = ""
            ' Returns the row index, as a string, of the first row matching item, unit, warehouse,
            ' batch and price, or "" when none matches. Prices are compared through Val, so "5"
            ' and "5.00" match.
            For Each r As DataGridViewRow In DGVINVOICE.Rows
                If r.Cells("ItemID").Value = i And r.Cells("UnitID").Value = i1 _
                    And r.Cells("WareHouseID").Value = i2 And r.Cells("BatchNo").Value = i3 _
                    And Val(r.Cells("Price").Value) = Val(Price) Then
                    IsValis = r.Cells("ItemID").RowIndex.ToString
                    Exit For

                End If

            Next

        Catch ex As Exception
        End Try
    End Function

    Public Function SumQty(ByVal i As String, ByVal i1 As String, ByVal i2 As String, ByVal i3 As String)
        Try
            SumQty = 0
            For Each r As DataGridViewRow In DGVINVOICE.Rows

                ' The row whose index equals DeleteROW is excluded from the total. The arguments
                ' are ordered differently from IsValis: here i1 is the warehouse, i2 the batch and
                ' i3 the unit.
                If DeleteROW <> r.Cells("ItemID").RowIndex.ToString Then
                    If r.Cells("ItemID").Value = i And r.Cells("UnitID").Value = i3 And
                    r.Cells("WareHouseID").Value = i1 And r.Cells("BatchNo").Value = i2 Then
                        ' Each quantity is multiplied by QuantityFull to express it in base units;
                        ' for example, rows of 2 × 12 and 3 × 1 add up to 27.
                        SumQty = (Val(r.Cells("Quantity").Value) * Val(r.Cells("QuantityFull").Value)) + Val(SumQty)
                    End If
                End If
            Next

        Catch ex As Exception
        End Try

    End Function

    ''' <summary>
    ''' Uses the same key and DeleteROW exclusion as SumQty, but totals bonus quantity times
    ''' QuantityFull.
    ''' </summary>
    Public Function SumQtyBouns(ByVal i As String, ByVal i1 As String, ByVal i2 As String, ByVal i3 As String)
        Try
            SumQtyBouns = 0
            For Each r As DataGridViewRow In DGVINVOICE.Rows

                If DeleteROW <> r.Cells("ItemID").RowIndex.ToString Then

                    If r.Cells("ItemID").Value = i And r.Cells("UnitID").Value = i3 And
                    r.Cells("WareHouseID").Value = i1 And r.Cells("BatchNo").Value = i2 Then
                        SumQtyBouns = (Val(r.Cells("QuantityBouns").Value) * Val(r.Cells("QuantityFull").Value)) + Val(SumQtyBouns)
                    End If
                End If
            Next
        Catch ex As Exception
        End Try
    End Function


    Public Function ValidationsData() As Boolean
        ValidationsData = True
        ' When CmbTypeReturn is at index 0, the source invoice number must be filled in.
        If CmbTypeReturn.SelectedIndex = 0 Then
            If TxtInvoiceSalesNo.Text.Trim = "" Then
                MessageBox.Show(Clsmain.GetMsg("SelectInvoicesNo"), Clsmain.GetMsg("HeaderRepN"))
                TxtInvoiceSalesNo.Focus()
                ValidationsData = False
                Exit Function
            End If

        End If

        ' The checks form one ElseIf chain, so only the first failing one shows its message. The
        ' item must exist in Items, and its StatsItems must not be "1".
        If Clsmain.GetEnter4("Items", "ItemID", "ItemID", CmbItemNo.Text) = "" Then
            MessageBox.Show(Clsmain.GetMsg("CmbItemNameNotN"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemName.Focus()
            ValidationsData = False
        ElseIf Clsmain.GetEnter4("Items", "StatsItems", "ItemID", CmbItemNo.Text) = "1" Then
            MessageBox.Show(Clsmain.GetMsg("NotActive"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemNo.Focus()
            ValidationsData = False

        ElseIf Len(CmbItemName.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("CmbItemNameN"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemName.Focus()
            ValidationsData = False
            '--------------------------------------
        ElseIf Len(CmbUnitName.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("CmbUnitN"), Clsmain.GetMsg("HeaderRepN"))
            CmbUnitName.Focus()
            ValidationsData = False
            '--------------------------------------
        ElseIf Len(CmbWarehoseName.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("CmbWareN"), Clsmain.GetMsg("HeaderRepN"))
            CmbWarehoseName.Focus()
            ValidationsData = False
        ElseIf Val(TxtQty.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("EnterQunatityN"), Clsmain.GetMsg("HeaderRepN"))
            TxtQty.Focus()
            ValidationsData = False

        ElseIf Val(TxtPrice.Text) <= 0 Then
            MessageBox.Show(Clsmain.GetMsg("EnterPriceItemN"), Clsmain.GetMsg("HeaderRepN"))
            TxtPrice.Focus()
            ValidationsData = False

        ElseIf Val(TxtQtyFill.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("NotAddQuelZeroN"), Clsmain.GetMsg("HeaderRepN"))
            TxtQtyFill.Focus()
            ValidationsData = False
        ElseIf CheckQty() = True Then
            TxtQty.Focus()
            ValidationsData = False
        ElseIf CheckQtyBouns() = True Then
            TxtBounsQty.Focus()
            LblQtyBouns.Visible = False
            TxtBounsQty.Visible = False
            ValidationsData = False
            '--------------------------------------
        Else
            ' The discount text is converted only after every check has passed.
            ShowAmountPercent(TxtDiscountItems.Text)
        End If

    End Function
    ''' <summary>
    ''' Text containing % becomes the amount qty × price × percent × 0.01, rounded to 3 decimals;
    ''' text without % is left as it is. For example, qty 4, price 25 and "10%" give 100 × 10 × 0.01
    ''' = 10.
    ''' </summary>
    Public Function ShowAmountPercent(ByVal s As String)
        Dim str() As String
        s = s.ToString
        str = s.Split("%")
        If str.Length - 1 > 0 Then
            ' The number can come before or after the sign ("10%" or "%10"). The parts are
            ' compared as strings with "0", and when neither part is greater the discount becomes
            ' 0.
            If str(0) > "0" Then
                TxtDiscountItems.Text = Math.Round(((Val(TxtQty.Text) * Val(TxtPrice.Text)) * str(0) * (0.01)), 3)
            ElseIf str(1) > "0" Then
                TxtDiscountItems.Text = Math.Round(((Val(TxtQty.Text) * Val(TxtPrice.Text)) * str(1) * (0.01)), 3)
            Else
                TxtDiscountItems.Text = 0
            End If
        End If
    End Function
    '************************************************************************************************
    Private Sub TxtDiscountItems_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtDiscountAmount.KeyPress, TxtDiscountItems.KeyPress
        ' Both discount boxes accept only digits, '.', backspace and '%'; any other key is
        ' swallowed by setting Handled.
        If (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
            Exit Sub
        ElseIf Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
            Exit Sub
        ElseIf Asc(e.KeyChar) = 37 Then
            Exit Sub
        Else
            e.Handled = True
        End If

    End Sub

End Class
