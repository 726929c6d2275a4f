' Validates a purchase invoice and its item lines, switches the form into or out of edit mode, and
' sends optional email and SMS notices about the current invoice. Both notifiers read the form's
' IsUpdate flag to choose between the add and edit setting columns and wording, so IsUpdate must
' already hold the right value when they run; BTNEDITRECORD sets it True and BTNUNDORECORD sets it
' False. Validations checks the whole invoice before saving, while ValidationsData checks one item
' line and then turns a percent discount into an amount through ShowAmountPercent. IsValis and
' SumQty scan the DGVINVOICE rows to find a matching line or total its quantities.
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports Classes.ClsMain
Partial Public Class FrmPurchaseInvoices
    Inherits System.Windows.Forms.Form

    Public Function SendEmails(ByVal Frm As String)
        Try
            Dim [Nameof] As String
            Dim Emailof As String
            Dim Passof As String
            Dim Subjectof As String
            Subjectof = ""
            [Nameof] = ""
            ' The flag column follows IsUpdate: AddEmailAuto for a new invoice and UpdateEmailAuto
            ' for an edit, both read from the MainDataDefault row keyed by Frm. Only the exact
            ' text "False" stops here; any other returned text lets sending go on.
            If Not IsUpdate Then
                If Clsmain.GetEnter4("MainDataDefault", "AddEmailAuto", "MDDCode", Frm) = "False" Then
                    Exit Function
                End If
            ElseIf IsUpdate Then
                If Clsmain.GetEnter4("MainDataDefault", "UpdateEmailAuto", "MDDCode", Frm) = "False" Then
                    Exit Function
                End If
            End If
            ' GetEmailData's result is read as sender name, address and password at indexes 0 to
            ' 2; the assignment replaces the array declared here.
            Dim ar1(2) As Object
            ar1 = Clsmain.GetEmailData()
            [Nameof] = ar1(0)
            Emailof = ar1(1)
            Passof = ar1(2)
            ' With no sender address configured, no mail is built or sent.
            If Emailof = "" Then Exit Function
            Dim Mail As New System.Net.Mail.MailMessage()
            ' SmtpServer is a form-level field, so each call replaces the client from the previous
            ' call. It uses port 587 with SSL, and the host is looked up from the sender address
            ' by GetSMDT.
            SmtpServer = New System.Net.Mail.SmtpClient
            SmtpServer.Credentials = New Net.NetworkCredential(Emailof, Passof)
            SmtpServer.Port = 587
            SmtpServer.Host = Clsmain.GetSMDT(Emailof)
            SmtpServer.EnableSsl = True
            Mail.From = New System.Net.Mail.MailAddress(Emailof, [Nameof], System.Text.Encoding.UTF8)
            ' Sender and recipient are the same configured address.
            Mail.To.Add(Emailof)
            Subjectof = ""
            If Not IsUpdate Then
                Mail.Subject = "إضافة فاتورة مشتريات"
            Else
                Mail.Subject = "تعديل فاتورة مشتريات"
            End If
            ' The body is an HTML table built from what the form controls show at the moment of
            ' the call. The branch name is looked up by BranchID, and the other values are read
            ' straight from the text boxes, the combo boxes and the grid's row count.
            Subjectof += "<table border=1 bgcolor=oldlace   ><tr> <th align=Center  > اسم الفرع </th><th align=Center > " & Clsmain.GetEnter4("BranchsAndWarehouse", "BWBrWaName", "BWCode", BranchID) & " </th></tr>"
            Subjectof += "<tr><td align=Center> رقم الفاتورة </td><td align=Center>" & TxtInvoiceNo.Text & "</td>"
            Subjectof += "<tr><td align=Center> تاريخ الفاتورة </td><td align=Center>" & DTInvoice.Text & "  " & TxtTime.Text & "</td>"
            Subjectof += "<tr><td align=Center> نوع الفاتورة </td><td align=Center>" & CmbTypeInvoice.Text & "</td>"
            Subjectof += "<tr><td align=Center> اسم المورد </td><td align=Center>" & CmbNameProvider.Text & "</td>"
            Subjectof += "<tr><td align=Center> رصيد المورد </td><td align=Center>" & LblProviderBalance.Text & "</td>"
            Subjectof += "<tr><td align=Center> عدد الاصناف </td><td align=Center>" & DGVINVOICE.Rows.Count & "</td>"
            Subjectof += "<tr><td align=Center> عدد الكميات </td><td align=Center>" & LbLItemQty.Text & "</td>"
            Subjectof += "<tr><td align=Center> المبلغ الاجمالي </td><td align=Center>" & TxtTotals.Text & "</td>"
            Subjectof += "<tr><td align=Center> مبلغ الخصم </td><td align=Center>" & TxtDiscountAmount.Text & "</td>"
            Subjectof += "<tr><td align=Center> مبلغ الضريبة </td><td align=Center>" & TxtTaxTotal.Text & "</td>"
            Subjectof += "<tr><td align=Center> المبلغ الصافي </td><td align=Center>" & TxtNet.Text & "</td>"
            Subjectof += "<tr><td align=Center> أسم المستخدم </td><td align=Center>" & UserNameEnter & "</td>"
            Subjectof += "<tr><td align=Center> رقم القيد </td><td align=Center>" & LblGaidNo.Text & "</td>"
            Mail.Body = Subjectof
            Mail.BodyEncoding = System.Text.Encoding.UTF8
            Mail.IsBodyHtml = True
            ' A delivery notice is requested only when delivery fails.
            Mail.DeliveryNotificationOptions = System.Net.Mail.DeliveryNotificationOptions.OnFailure
            SmtpServer.EnableSsl = True
            ' SendAsync returns before delivery, so delivery failures never reach this Try.
            SmtpServer.SendAsync(Mail, Nothing)
        Catch ex As Exception

        End Try

    End Function
    Public Function SendMobile(ByVal Frm As String)
        Try
            Dim TypeSend As String = ""
            Dim MessagesSend As String = ""
            Dim MobileCustomer As String = ""

            If Not IsUpdate Then
                ' TypeSMSAuto is read only where the add or edit flag column, chosen by IsUpdate,
                ' equals "True" for this form's MDDCode.
                TypeSend = Clsmain.GetEnter6("MainDataDefault", "TypeSMSAuto", "AddSMSAuto", "True", "MDDCode", Frm)
            ElseIf IsUpdate Then
                TypeSend = Clsmain.GetEnter6("MainDataDefault", "TypeSMSAuto", "UpdateSMSAuto", "True", "MDDCode", Frm)
            End If
            ' TypeSend picks the recipient. Zero, or text that Val turns into 0, stops here. 1
            ' uses NewMobiePr, and 2 uses the branch mobile where BWType is 0. Any other value
            ' leaves MobileCustomer empty, so nothing is sent.
            If Val(TypeSend) = 0 Then Exit Function
            If Val(TypeSend) = 1 Then
                MobileCustomer = NewMobiePr
            ElseIf Val(TypeSend) = 2 Then
                MobileCustomer = Clsmain.GetEnter6("BranchsAndWarehouse", "BWMobile", "BWType", "0", "BWCode", BranchID)
            End If
            If MobileCustomer <> "" Then
                ' Index 0 is the invoice type for which Validations demands a cash fund, and any
                ' other index is the type that needs a provider. The four texts differ only in add
                ' or edit and in that type wording. Each carries the provider name, the net amount
                ' and the tax, with CurrCode.
                If CmbTypeInvoice.SelectedIndex = 0 Then
                    If Not IsUpdate Then
                        MessagesSend = "إضافة فاتورة مشتريات نقدية : " & vbCrLf & CmbNameProvider.Text & vbCrLf & " مبلغ الفاتورة " & TxtNet.Text & CurrCode & " " & vbCrLf & " مبلغ الضريبة " & TxtTaxTotal.Text & " " & CurrCode & ""
                    ElseIf IsUpdate Then
                        MessagesSend = "تعديل فاتورة مشتريات نقدية : " & vbCrLf & CmbNameProvider.Text & vbCrLf & " مبلغ الفاتورة " & TxtNet.Text & CurrCode & " " & vbCrLf & " مبلغ الضريبة " & TxtTaxTotal.Text & " " & CurrCode & ""

                    End If
                Else
                    If Not IsUpdate Then
                        MessagesSend = "إضافة فاتورة مشتريات آجلة : " & vbCrLf & CmbNameProvider.Text & vbCrLf & " مبلغ الفاتورة " & TxtNet.Text & CurrCode & " " & vbCrLf & " مبلغ الضريبة " & TxtTaxTotal.Text & " " & CurrCode & ""
                    ElseIf IsUpdate Then
                        MessagesSend = "تعديل فاتورة مشتريات آجلة : " & vbCrLf & CmbNameProvider.Text & vbCrLf & " مبلغ الفاتورة " & TxtNet.Text & CurrCode & " " & vbCrLf & " مبلغ الضريبة " & TxtTaxTotal.Text & " " & CurrCode & ""

                    End If
                End If
                ' The number goes through CheckMobileCustomer before it is sent; "C" is passed
                ' through unchanged.
                Classes.ClsMain.SendMobile(Clsmain.CheckMobileCustomer(MobileCustomer), MessagesSend, "C")
            End If
        Catch ex As Exception
        End Try
    End Function
    Public Sub ListNoShow()
        ' Reloads the invoice list and then refreshes the record count.
        LoadDispayInvoices()
        RecordCount()
    End Sub
    Private Sub BTNEDITRECORD()
        If TxtInvoiceNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditDocN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        Else
            ' Users without permission 581 must pass the PIN dialog. A P value of 0 on that dialog
            ' cancels entering edit mode.
            If Not ClsPer.HasPermission(PermissionString, 581) Then
                Dim FrmConfimPasswordPIN As New Classes.FrmConfimPasswordPIN
                FrmConfimPasswordPIN.ShowDialog()
                If FrmConfimPasswordPIN.P = 0 Then
                    Exit Sub
                End If
            End If
            ' From here on, SendEmails and SendMobile use the edit settings and edit wording.
            IsUpdate = True
            X = True
            BtnEnableFalse()
            ' ClearText empties only the item entry fields; the invoice lines already in the grid
            ' stay.
            ClearText()
            CmbItemNo.Focus()
            ' Captures the invoice date, net amount and line count as they were before editing, in
            ' form-level fields.
            DateBefer = DTInvoice.Text
            AmountBefer = TxtNet.Text
            RecordBefer = DGVINVOICE.Rows.Count
        End If


    End Sub
    Public Function Validations() As Boolean
        ' The result starts as True, and each failed check sets it False and leaves. Most failures
        ' show a message and move focus to the control at fault.
        Validations = True
        If Not IsNumeric(TxtInvoiceNo.Text) Then
            MessageBox.Show(Clsmain.GetMsg("SelectDocNoN"), Clsmain.GetMsg("HeaderRepN"))
            TxtInvoiceNo.Focus()
            Return False
        End If
        ' For index 1 a provider is required, first as non-blank text and then as a selected list
        ' item. When SelectedValue is Nothing, the typed text is cleared so the user picks again.
        If CmbNameProvider.Text.Trim = "" And CmbTypeInvoice.SelectedIndex = 1 Then
            MessageBox.Show(Clsmain.GetMsg("SelectProviderN"), Clsmain.GetMsg("HeaderRepN"))
            CmbNameProvider.Focus()
            Return False
        End If
        If CmbTypeInvoice.SelectedIndex = 1 Then
            If CmbNameProvider.SelectedValue Is Nothing Then
                MessageBox.Show(Clsmain.GetMsg("ProviderFoundN"), Clsmain.GetMsg("HeaderRepN"))
                CmbNameProvider.Text = ""
                CmbNameProvider.Focus()
                Return False
            End If
        End If
        If CmbFund.Text.Trim = "" And CmbTypeInvoice.SelectedIndex = 0 Then
            MessageBox.Show(Clsmain.GetMsg("CashFundN"), Clsmain.GetMsg("HeaderRepN"))
            CmbFund.Focus()
            Return False
        End If
        If CmbTypeInvoice.SelectedIndex = 0 Then
            ' Account posting must be set up. For index 0, GetAccountPost(2) and the fund's MAccID
            ' in MainData for this branch must both be non-zero. For other indexes,
            ' GetAccountPost(3) and the provider's AccID must be. A "0" from either check rejects
            ' the invoice.
            If Clsmain.GetAccountPost(2) = "0" Or Clsmain.GetEnter8("MainData", "MAccID", "MDCode", CmbFund.SelectedValue, "MFrmValue", 0, "MBranchID", BranchID) = "0" Then
                Validations = False
                MessageBox.Show(Clsmain.GetMsg("PurchasesCashN"), Clsmain.GetMsg("HeaderRepN"))
                Exit Function
            End If
        Else
            If Clsmain.GetAccountPost(3) = "0" Or Clsmain.GetEnter8("ProviderCustomers", "AccID", "ProviderCustomerID", CmbNameProvider.SelectedValue, "FrmValueCust", 1, "BranchID", BranchID) = "0" Then
                Validations = False
                MessageBox.Show(Clsmain.GetMsg("PurchasesCreditN"), Clsmain.GetMsg("HeaderRepN"))
                Exit Function
            End If
        End If
        ' An unparseable date fails with focus only and no message.
        If IsDate(DTInvoice.Text) Then
        Else
            DTInvoice.Focus()
            Validations = False
            Exit Function
        End If
        ' The invoice date must fall between the begin and end dates stored for the current
        ' FinancialID.
        If DTInvoice.Text > Clsmain.GetEnter4("FinancialYear", "EndingFYGr", "FinancialID", FinancialID) Or DTInvoice.Text < Clsmain.GetEnter4("FinancialYear", "BeginingFYGr", "FinancialID", FinancialID) Then
            MessageBox.Show(Clsmain.GetMsg("DateNotInYearN"), Clsmain.GetMsg("HeaderRepN"))
            DTInvoice.Focus()
            Validations = False
            Exit Function
        End If
        ' When payment index 1 is chosen, the cheque number must be neither empty nor "0".
        If CmbPayments.SelectedIndex = 1 Then
            If TxtCheckNo.Text.ToString = "0" Or TxtCheckNo.Text = "" Then
                Validations = False
                MessageBox.Show(Clsmain.GetMsg("AddCheckN"), Clsmain.GetMsg("HeaderRepN"))
                TxtCheckNo.Focus()
                Exit Function
            End If
        End If
        ' A non-positive transfer price is corrected, not rejected. For example, 0 or -2 becomes
        ' 1.
        If Val(TxtPriceTransfer.Text) <= 0 Then
            TxtPriceTransfer.Text = 1
        End If

        ' The invoice number is checked only while its box is editable. It must not already exist
        ' with FrmValue 12 in this branch and financial year; any count other than "0" rejects it.
        If Not TxtInvoiceNo.ReadOnly Then
            If Clsmain.GetCount9("AllInvoices", "FrmValue", 12, "BranchID", BranchID, "FinancialID", FinancialID, "InvoiceID", TxtInvoiceNo.Text) = "0" Then
            Else
                MessageBox.Show(Clsmain.GetMsg("NoFoundDocN"), Clsmain.GetMsg("HeaderRepN"))
                TxtInvoiceNo.Focus()
                Validations = False
                Exit Function
            End If
        End If
        Dim Namerepeted As String
        ' With no provider selected, the duplicate check below is skipped and the result stays
        ' True.
        If CmbNameProvider.SelectedValue Is Nothing Then Exit Function
        If Not TxtProvNo.Text.Trim = "" Then
            ' The provider's own invoice number must be unique for this provider among other
            ' FrmValue 12 invoices of the same branch and year. InvoiceID<> leaves out the invoice
            ' being saved. Quotes are doubled so the text stays inside the N'' literal. A result
            ' other than "0" is shown as the clashing InvoiceID.
            Namerepeted = Clsmain.MaxAccount("Select InvoiceID from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue=12 and InvoiceID<>" & TxtInvoiceNo.Text & " and ProvInvNo=N'" & TxtProvNo.Text.Replace("'", "''") & "' and PrCuID=" & CmbNameProvider.SelectedValue & "")
            If Not Namerepeted = "0" Then
                MessageBox.Show(Clsmain.GetMsg("ProviderNoRepet") & " : " & Namerepeted, Clsmain.GetMsg("HeaderRepN"))
                TxtProvNo.Focus()
                Validations = False
                Exit Function
            End If
        End If
    End Function
    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        BTNEDITRECORD()
    End Sub
    Private Sub BTNUNDORECORD()
        ' No is the default button. Only Yes clears IsUpdate, re-enables the buttons and moves to
        ' the last record.
        Dim IsSave As String = MessageBox.Show(Clsmain.GetMsg("UndoDocNo"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
        If IsSave = DialogResult.Yes Then
            IsUpdate = False
            BTNENABLEDTRUE()
            BTNLASTRECORD()
        Else
        End If

    End Sub
    Private Sub BtnUndo_Click(sender As Object, e As EventArgs) Handles BtnUndo.Click
        BTNUNDORECORD()
    End Sub
    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Resets the item entry fields, SerialNoR and NotesItemR so the next line starts empty.
    ''' </summary>
    Public Sub ClearText()
        TxtQty.Text = ""
        TxtBounsQty.Text = ""
        TxtPrice.Text = ""
        TxtDiscountItems.Text = ""
        TxtNetItems.Text = ""
        TxtTaxItem.Text = ""
        TxtTaxPerItem.Text = ""
        CmbItemNo.Text = ""
        CmbItemName.Text = ""
        TxtPriceCurr.Text = ""
        SerialNoR = ""
        NotesItemR = ""
    End Sub

    ''' <summary>
    ''' Copies each row's stored UnitID and WarehouseID into the CmbUnitD and CmbWare columns so
    ''' they show the saved choices. The new-row placeholder is skipped.
    ''' </summary>
    Private Sub FillData()
        For Each row As DataGridViewRow In DGVINVOICE.Rows
            If Not row.IsNewRow Then
                row.Cells("CmbUnitD").Value = row.Cells("UnitID").Value
                row.Cells("CmbWare").Value = row.Cells("WarehouseID").Value
            End If
        Next
    End Sub
    ''' <summary>
    ''' Returns, as text, the index of the first row whose item, unit, warehouse and batch match and
    ''' whose price equals Price numerically. If no row matches, it returns empty text. For example,
    ''' a match in the third row gives "2".
    ''' </summary>
    Public Function IsValis(ByVal i As String, ByVal i1 As String, ByVal i2 As String, ByVal i3 As String, ByVal Price As String) As String
        Try
            IsValis = ""
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If row.Cells("ItemID").Value = i And row.Cells("UnitID").Value = i1 And row.Cells("WareHouseID").Value = i2 And row.Cells("BatchNo").Value = i3 And Val(row.Cells("Price").Value) = Val(Price) Then
                    Dim CurrentCellAddress As Integer
                    CurrentCellAddress = row.Cells("ItemID").RowIndex
                    IsValis = CurrentCellAddress.ToString
                    Exit For
                End If
            Next
        Catch ex As Exception

        End Try

    End Function
    ''' <summary>
    ''' Totals the quantity in base units for one item, warehouse and batch across all units. Each
    ''' matching row adds Quantity times QuantityFull, so 2 boxes of 12 plus 5 singles of 1 gives
    ''' 29.
    ''' </summary>
    Public Function SumQty(ByVal i As String, ByVal i1 As String, ByVal i2 As String)
        Try
            SumQty = 0
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If row.Cells("ItemID").Value = i And row.Cells("WareHouseID").Value = i1 And row.Cells("BatchNo").Value = i2 Then
                    SumQty = Val(row.Cells("Quantity").Value) * Val(row.Cells("QuantityFull").Value) + Val(SumQty)
                End If
            Next
        Catch ex As Exception

        End Try

    End Function
    Public Function ValidationsData() As Boolean
        ' Checks stop at the first failure, in this order: the item exists, it is not inactive
        ' (StatsItems "1"), then name, unit and warehouse are filled, the quantity is non-zero and
        ' the price is valid.
        ValidationsData = True
        If Clsmain.GetEnter4("Items", "ItemID", "ItemID", CmbItemNo.Text) = "" Then
            MessageBox.Show(Clsmain.GetMsg("CmbItemNameNotN"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemName.Focus()
            Return False
        ElseIf Clsmain.GetEnter4("Items", "StatsItems", "ItemID", CmbItemNo.Text) = "1" Then

            MessageBox.Show(Clsmain.GetMsg("NotActive"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemNo.Focus()
            Return False

        ElseIf Len(CmbItemName.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("CmbItemNameN"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemName.Focus()
            Return False
        ElseIf Len(CmbUnitName.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("CmbUnitN"), Clsmain.GetMsg("HeaderRepN"))
            CmbUnitName.Focus()
            Return False
        ElseIf Len(CmbWarehoseName.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("CmbWareN"), Clsmain.GetMsg("HeaderRepN"))
            CmbWarehoseName.Focus()
            Return False
        ElseIf Val(TxtQty.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("EnterQunatityN"), Clsmain.GetMsg("HeaderRepN"))
            TxtQty.Focus()
            Return False

        ElseIf ClsPer.HasPermission(PermissionString, 545) Then
            If Val(TxtPrice.Text) < 0 Then
                MessageBox.Show(Clsmain.GetMsg("EnterPriceItemN"), Clsmain.GetMsg("HeaderRepN"))
                TxtPrice.Focus()
                Return False
            End If
        ElseIf Val(TxtPrice.Text) <= 0 Then
            MessageBox.Show(Clsmain.GetMsg("EnterPriceItemN"), Clsmain.GetMsg("HeaderRepN"))
            TxtPrice.Focus()
            Return False
        End If
        ' The fill quantity must be non-zero, because SumQty multiplies by the matching
        ' QuantityFull values.
        If Val(TxtQtyFill.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("NotAddQuelZeroN"), Clsmain.GetMsg("HeaderRepN"))
            TxtQtyFill.Focus()
            Return False
        End If

        ' Runs only after every check has passed, and rewrites a percent discount as an amount
        ' before the line is used.
        ShowAmountPercent(TxtDiscountItems.Text)

    End Function
    ''' <summary>
    ''' Changes the discount only when the text contains "%", and the number may come before or
    ''' after the sign. With quantity 4 and price 25, "10%" gives 4*25*10*0.01 = 10, rounded to 3
    ''' decimals. Text without "%" is kept as a plain amount.
    ''' </summary>
    Public Function ShowAmountPercent(ByVal s As String)
        Dim s1() As String
        Dim s2 As String = s.ToString
        Dim c1(0) As Char
        c1(0) = "%"
        s1 = s2.Split(c1)
        If s1.Length - 1 > 0 Then
            ' These are text comparisons. An empty part before the sign sorts below "0", so "%5"
            ' uses the second part and gives 5 for the example above. If neither part passes, the
            ' discount becomes 0.
            If s1(0) > "0" Then
                TxtDiscountItems.Text = Math.Round(Val(TxtQty.Text) * Val(TxtPrice.Text) * s1(0) * 0.01, 3)
            ElseIf s1(1) > "0" Then
                TxtDiscountItems.Text = Math.Round(Val(TxtQty.Text) * Val(TxtPrice.Text) * s1(1) * 0.01, 3)
            Else
                TxtDiscountItems.Text = 0
            End If
        End If


    End Function

End Class
