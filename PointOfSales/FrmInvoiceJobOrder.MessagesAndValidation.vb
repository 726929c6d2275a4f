' Handles the job-order invoice form's outbound notices, editing flow, pre-save checks and
' item-row updates. SendEmails and SendMobile read the same on-screen totals and branch on X,
' which BTNEDITRECORD sets to True and BTNUNDORECORD sets back to False, so they report an edit or
' an addition depending on which of those ran last. BTNEDITRECORD snapshots the invoice's date,
' amount and row count before editing starts. Validations must pass before a save can be trusted
' to have a number, customer, accounts, fund and dates in place. EditInvoice writes the item-entry
' fields into a grid row.
Imports BasicData.Clsconn
Imports System.Data.SqlClient
Imports System.Math
Imports PointOfSales.ClsPer
Imports Classes
Partial Public Class FrmInvoiceJobOrder
    Inherits Form

    'Define Function Send Mail
    Public Sub SendEmails(ByVal Frm As String)
        Try
            ' The setting checked depends on X: the "AddEmailAuto" flag while X is False and
            ' "UpdateEmailAuto" while it is True. A lookup result of exactly "False" stops the
            ' mail; any other result lets it proceed.
            If X = False Then
                If Clsmain.GetEnter4("MainDataDefault", "AddEmailAuto", "MDDCode", Frm) = "False" Then Exit Sub
            ElseIf X = True Then
                If Clsmain.GetEnter4("MainDataDefault", "UpdateEmailAuto", "MDDCode", Frm) = "False" Then Exit Sub
            End If
            Dim GETS(2)
            ' GetEmailData is read as a three-slot array: slot 0 is the display name, slot 1 the
            ' account address, and slot 2 the password.
            GETS = Clsmain.GetEmailData()
            Dim UNM, PWD, msg, UID As String
            UNM = GETS(0) : UID = GETS(1) : PWD = GETS(2)
            ' With no sending address configured there is nothing to authenticate or send to, so
            ' the method stops before building a client.
            If UID = "" Then Exit Sub
            Dim MyMailMessage As New System.Net.Mail.MailMessage()
            ' SmtpServer is assigned here rather than declared locally, so the client is still
            ' referenced after this method returns while SendAsync finishes in the background.
            SmtpServer = New System.Net.Mail.SmtpClient
            SmtpServer.Credentials = New System.Net.NetworkCredential(UID, PWD)
            ' Port 587 with EnableSsl set to True means the client upgrades the connection with
            ' STARTTLS before authenticating with the credentials above.
            SmtpServer.Port = 587
            SmtpServer.Host = Clsmain.GetSMDT(UID)
            SmtpServer.EnableSsl = True
            MyMailMessage.From = New System.Net.Mail.MailAddress(UID, UNM, System.Text.Encoding.UTF8)
            ' The message is addressed to the same account it is sent from, so the notice lands in
            ' the configured mailbox rather than with the customer.
            MyMailMessage.To.Add(UID) ' Email address you want to send your mail to
            msg = ""
            If X = False Then
                ' The subject reads "add job-order invoice" while X is False and "edit job-order
                ' invoice" otherwise.
                MyMailMessage.Subject = "إضافة فاتورة أمر عمل"
            Else
                MyMailMessage.Subject = "تعديل فاتورة أمر عمل"
            End If
            ' The body is an HTML table with one label/value row per invoice field, starting with
            ' the branch name looked up from BranchID.
            msg += "<table border=1 bgcolor=oldlace   ><tr> <th align=Center  > اسم الفرع </th><th align=Center > " & Clsmain.GetEnter4("BranchsAndWarehouse", "BWBrWaName", "BWCode", BranchID) & " </th></tr>"
            msg += "<tr><td align=Center> رقم الفاتورة </td><td align=Center>" & TxtInvoiceNo.Text & "</td>"
            msg += "<tr><td align=Center> تاريخ الفاتورة </td><td align=Center>" & DTInvoice.Text & "  " & TxtTime.Text & "</td>"
            msg += "<tr><td align=Center> نوع الفاتورة </td><td align=Center>" & CmbTypeInvoice.Text & "</td>"
            msg += "<tr><td align=Center> اسم العميل </td><td align=Center>" & CmbNameCustomers.Text & "</td>"
            msg += "<tr><td align=Center> رصيد العميل </td><td align=Center>" & LblCustomerBalance.Text & "</td>"
            msg += "<tr><td align=Center> اسم المندوب </td><td align=Center>" & CmbNameSalesman.Text & "</td>"
            msg += "<tr><td align=Center> عدد الاصناف </td><td align=Center>" & DGVINVOICE.Rows.Count & "</td>"
            msg += "<tr><td align=Center> عدد الكميات </td><td align=Center>" & LbLItemQty.Text & "</td>"
            msg += "<tr><td align=Center> المبلغ الاجمالي </td><td align=Center>" & TxtTotals.Text & "</td>"
            msg += "<tr><td align=Center> مبلغ الضريبة </td><td align=Center>" & TxtTaxTotal.Text & "</td>"
            msg += "<tr><td align=Center> مبلغ التأمين </td><td align=Center>" & TxtLoan.Text & "</td>"
            ' The net figure is computed rather than read from a control: totals plus tax, rounded
            ' to two places. For example, 100.456 + 15.07 = 115.526 gives 115.53. TxtLoan is not
            ' added here.
            msg += "<tr><td align=Center> المبلغ الصافي </td><td align=Center>" & Round(Val(Clsmain.GetDisNo(TxtTotals.Text)) + Val(Clsmain.GetDisNo(TxtTaxTotal.Text)), 2) & "</td>"
            msg += "<tr><td align=Center> صافي الربح </td><td align=Center>" & LblProfit.Text & "</td>"
            msg += "<tr><td align=Center> أسم المستخدم </td><td align=Center>" & UserNameEnter & "</td>"
            msg += "<tr><td align=Center> رقم القيد </td><td align=Center>" & LblGaidNo.Text & "</td>"
            msg += "</table>"
            MyMailMessage.Body = msg
            MyMailMessage.BodyEncoding = System.Text.Encoding.UTF8
            MyMailMessage.IsBodyHtml = True
            MyMailMessage.DeliveryNotificationOptions = System.Net.Mail.DeliveryNotificationOptions.OnFailure
            SmtpServer.EnableSsl = True
            ' SendAsync returns immediately; a delivery error surfaces on the client's completion
            ' event, not in the surrounding Try block.
            SmtpServer.SendAsync(MyMailMessage, Nothing)
        Catch ex As Exception
        End Try
    End Sub
    'Define Function Send Mobile
    Public Function SendMobile(ByVal Frm As String)
        Try
            ' Same net amount as the email body: totals plus tax, rounded to two places, then held
            ' as text for concatenation into the SMS.
            Dim ValueCode As String = Round(Val(Clsmain.GetDisNo(TxtTotals.Text)) + Val(Clsmain.GetDisNo(TxtTaxTotal.Text)), 2)
            Dim TypeSMS = ""
            Dim msg = ""
            Dim Mobile = ""
            If X = False Then
                ' The lookup returns the configured SMS mode for this form, using "AddSMSAuto"
                ' while X is False and "UpdateSMSAuto" while X is True.
                TypeSMS = Clsmain.GetEnter6("MainDataDefault", "TypeSMSAuto", "AddSMSAuto", "True", "MDDCode", Frm)
            ElseIf X = True Then
                TypeSMS = Clsmain.GetEnter6("MainDataDefault", "TypeSMSAuto", "UpdateSMSAuto", "True", "MDDCode", Frm)
            End If
            ' Mode 0 sends nothing. Mode 1 uses the mobile typed on the invoice. Mode 2 uses the
            ' branch's mobile. Any other value leaves Mobile empty, so the send below is skipped.
            If Val(TypeSMS) = 0 Then
                Exit Function
            ElseIf Val(TypeSMS) = 1 Then
                Mobile = TxtMobile.Text
            ElseIf Val(TypeSMS) = 2 Then
                Mobile = Clsmain.GetEnter6("BranchsAndWarehouse", "BWMobile", "BWType", "0", "BWCode", BranchID)
            End If
            If Mobile <> "" Then
                ' Index 0 of the invoice-type combo is treated as cash and any other index as
                ' credit. Combined with X, this picks one of four message texts that differ only
                ' in the add/edit and cash/credit wording.
                If CmbTypeInvoice.SelectedIndex = 0 Then
                    If X = False Then
                        msg = "إضافة فاتورة أمر عمل نقدي :" + vbNewLine + CmbNameCustomers.Text + vbNewLine + " مبلغ الفاتورة " + ValueCode + CurrCode + " " + vbNewLine + " مبلغ الضريبة " + TxtTaxTotal.Text + " " + CurrCode + ""
                    ElseIf X = True Then
                        msg = "تعديل فاتورة أمر عمل نقدي :" + vbNewLine + CmbNameCustomers.Text + vbNewLine + " مبلغ الفاتورة " + ValueCode + CurrCode + " " + vbNewLine + " مبلغ الضريبة " + TxtTaxTotal.Text + " " + CurrCode + ""
                    End If
                Else
                    If X = False Then
                        msg = "إضافة فاتورة أمر عمل آجل :" + vbNewLine + CmbNameCustomers.Text + vbNewLine + " مبلغ الفاتورة " + ValueCode + CurrCode + " " + vbNewLine + " مبلغ الضريبة " + TxtTaxTotal.Text + " " + CurrCode + ""
                    ElseIf X = True Then
                        msg = "تعديل فاتورة أمر عمل آجل :" + vbNewLine + CmbNameCustomers.Text + vbNewLine + " مبلغ الفاتورة " + ValueCode + CurrCode + " " + vbNewLine + " مبلغ الضريبة " + TxtTaxTotal.Text + " " + CurrCode + ""
                    End If
                End If
                ' The number is passed through CheckMobileCustomer before sending, and "C" is
                ' passed as the final argument.
                Clsmain.SendMobile(Clsmain.CheckMobileCustomer(Mobile), msg, "C")
            End If
        Catch ex As Exception
        End Try
    End Function
    'Define BTNLisTnO
    Public Sub ListNoShow()
        'Load DispayInvoices
        LoadDispayInvoices()
        '-------------------
        'Load RecordCount
        RecordCount()
        '-------------------
    End Sub
    'BTNEDITRECORD
    Private Sub BTNEDITRECORD()
        ' An empty invoice number means no document is loaded, so the user is told to select one
        ' and nothing else happens.
        If TxtInvoiceNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditDocN"), Clsmain.GetMsg("HeaderRepN"))
        Else
            'Define No Return 
            GetReturnNo()
            '-----------------------------------------------------------
            If BtnEdit.Enabled = True Then
                'Define Permission
                If (Not (ClsPer.HasPermission(PermissionString, 581))) Then
                    Dim Frm As New FrmConfimPasswordPIN
                    Frm.ShowDialog()
                    If Frm.P = 0 Then : Exit Sub : End If
                End If
                '-------------------------------------------------------------------
                X = True
                'Define BtnEnableFalse
                BtnEnableFalse()
                '------------------
                'Define ClearText
                ClearText()
                '------------------
                'Poss Date For Update
                CmbItemNo.Focus()
                ' The "before" values record the invoice as loaded: its date, its gross amount
                ' (totals + tax + loan, e.g. 200 + 30 + 50 = 280) and its grid row count.
                DateBefer = DTInvoice.Text
                AmountBefer = Val(Clsmain.GetDisNo(TxtTotals.Text)) + Val(Clsmain.GetDisNo(TxtTaxTotal.Text)) + Val(Clsmain.GetDisNo(TxtLoan.Text))
                RecordBefer = DGVINVOICE.Rows.Count
            End If
        End If
    End Sub
    'Define Validation()
    Public Function Validations() As Boolean
        'Chech Text Its Empty
        Validations = True
        If Not IsNumeric(TxtInvoiceNo.Text) Then
            MessageBox.Show(Clsmain.GetMsg("SelectDocNoN"), Clsmain.GetMsg("HeaderRepN"))
            TxtInvoiceNo.Focus()
            Return False
        ElseIf CmbNameCustomers.Text.Trim = "" And CmbTypeInvoice.SelectedIndex = 1 Then
            MessageBox.Show(Clsmain.GetMsg("CmbCustomerN"), Clsmain.GetMsg("HeaderRepN"))
            CmbNameCustomers.Focus()
            Return False
        ElseIf CmbTypeInvoice.SelectedIndex = 1 Then
            If CmbNameCustomers.SelectedValue Is Nothing Then
                MessageBox.Show(Clsmain.GetMsg("CustomerNoFoundN"), Clsmain.GetMsg("HeaderRepN"))
                CmbNameCustomers.Text = "" : CmbNameCustomers.Focus() : Return False : End If
        End If
        '----------------------------------------------------------------------------
        If CmbTypeInvoice.SelectedIndex = 0 Then
            ' Cash invoices need both the posting account from GetAccountPost(8) and the selected
            ' fund's account. Credit invoices need the posting account and the customer's account.
            ' A "0" from either lookup blocks the save.
            If Clsmain.GetAccountPost(8) = "0" Or Clsmain.GetEnter8("MainData", "MAccID", "MDCode", CmbFund.SelectedValue, "MFrmValue", 0, "MBranchID", BranchID) = "0" Then
                Validations = False
                MessageBox.Show(Clsmain.GetMsg("AccCashSalesN"), Clsmain.GetMsg("HeaderRepN"))
                Exit Function
            End If
        Else
            If Clsmain.GetAccountPost(8) = "0" Or Clsmain.GetEnter8("ProviderCustomers", "AccID", "ProviderCustomerID", CmbNameCustomers.SelectedValue, "FrmValueCust", 0, "BranchID", BranchID) = "0" Then
                Validations = False
                MessageBox.Show(Clsmain.GetMsg("AccCreditSalesN"), Clsmain.GetMsg("HeaderRepN"))
                Exit Function
            End If
        End If
        '-----------------------------------------
        If CmbFund.Text.Trim = "" And CmbTypeInvoice.SelectedIndex = 0 Then
            MessageBox.Show(Clsmain.GetMsg("CashFundN"), Clsmain.GetMsg("HeaderRepN")) : CmbFund.Focus() : Return False
        ElseIf DTBook.Text < DTInvoice.Text Then
            DTBook.Focus() : Return False
        Else
            If IsDate(DTInvoice.Text) Then
            Else : DTInvoice.Focus() : Return False
            End If
            ' The invoice date must fall between the start and end dates of the financial year
            ' identified by FinancialID.
            If DTInvoice.Text > Clsmain.GetEnter4("FinancialYear", "EndingFYGr", "FinancialID", FinancialID) Or DTInvoice.Text < Clsmain.GetEnter4("FinancialYear", "BeginingFYGr", "FinancialID", FinancialID) Then
                MessageBox.Show(Clsmain.GetMsg("DateNotInYearN"), Clsmain.GetMsg("HeaderRepN")) : DTInvoice.Focus() : Return False
            Else
                ' A salesman value of 0 is accepted only for users holding permission 499.
                If CmbNameSalesman.SelectedValue = 0 Then
                    If (Not (ClsPer.HasPermission(PermissionString, 499))) Then
                        MessageBox.Show(Clsmain.GetMsg("SelectSalesmanN"), Clsmain.GetMsg("HeaderRepN")) : CmbNameSalesman.Focus() : Return False
                    End If
                End If
                ' A writable invoice number is checked for uniqueness: the count of existing
                ' invoices with FrmValue 30 in this branch and financial year with the same number
                ' must be "0". Any other count is refused.
                If TxtInvoiceNo.ReadOnly = False Then
                    If Clsmain.GetCount9("AllInvoices", "FrmValue", 30, "BranchID", BranchID, "FinancialID", FinancialID, "InvoiceID", TxtInvoiceNo.Text) = "0" Then
                    Else
                        MessageBox.Show(Clsmain.GetMsg("NoFoundDocN"), Clsmain.GetMsg("HeaderRepN"))
                        TxtInvoiceNo.Focus() : Return False
                    End If
                Else
                End If
            End If
        End If
    End Function
    'Define Function BtEditClick 
    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        BTNEDITRECORD()
    End Sub
    'BTNUNDORECORD
    Private Sub BTNUNDORECORD()
        ' Button2 (No) is the default button, so pressing Enter does not discard changes. Only Yes
        ' clears X, re-enables the buttons and reloads the last record.
        Dim Answer = MessageBox.Show(Clsmain.GetMsg("UndoDocNo"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
        If Answer = DialogResult.Yes Then
            X = False
            'Load BTNENABLEDTRUE
            BTNENABLEDTRUE()
            '--------------------------
            'Define Last Record 
            BTNLASTRECORD()
        Else : Exit Sub
        End If
    End Sub
    'Define Function BtUndoClick 
    Private Sub BtnUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUndo.Click
        BTNUNDORECORD()
    End Sub
    'Define Function BtnExitClick 
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    'Define Function EditIvoice
    Public Function EditInvoice(ByVal ROW As Integer)
        Try
            ' When DeleteROW is non-empty, the row's quantity is replaced by TxtQty and the tax is
            ' taken as typed from TxtTaxItem. Otherwise the quantity is added to the row's
            ' existing quantity and the tax is recalculated from the percentage.
            If DeleteROW <> "" Then
                DGVINVOICE.Rows(ROW).Cells("ItemID").Value = CmbItemNo.Text
                If CmbBatchNo.SelectedValue = "" Then
                    DGVINVOICE.Rows(ROW).Cells("CmbItemNameD").Value = CmbItemName.Text
                Else
                    DGVINVOICE.Rows(ROW).Cells("CmbItemNameD").Value = CmbItemName.Text + " # " & CmbBatchNo.SelectedValue
                End If
                DGVINVOICE.Rows(ROW).Cells("UnitID").Value = CmbUnitName.SelectedValue
                ' An empty warehouse selection is stored as 0 rather than an empty value.
                If Len(CmbWarehoseName.SelectedValue) = 0 Then
                    DGVINVOICE.Rows(ROW).Cells("WarehouseID").Value = 0
                Else
                    DGVINVOICE.Rows(ROW).Cells("WarehouseID").Value = CmbWarehoseName.SelectedValue
                End If
                DGVINVOICE.Rows(ROW).Cells("BatchNo").Value = CmbBatchNo.SelectedValue
                DGVINVOICE.Rows(ROW).Cells("Quantity").Value = Val(TxtQty.Text)
                DGVINVOICE.Rows(ROW).Cells("Price").Value = Round(Val(TxtPrice.Text), 3)
                ' The line total is quantity times price, each already read from the row, rounded
                ' to three places.
                DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value = Round(Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(ROW).Cells("Price").Value), 3)
                DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value = 0
                DGVINVOICE.Rows(ROW).Cells("TaxDetails").Value = Round(Val(TxtTaxItem.Text), 3)
                DGVINVOICE.Rows(ROW).Cells("TaxPerItem").Value = Round(Val(TxtTaxPerItem.Text), 3)
                ' Net is total minus discount plus tax. Discount was just set to 0, so for total
                ' 50 and tax 7.5 the net is 57.5.
                DGVINVOICE.Rows(ROW).Cells("NetDetails").Value = Round(Val(DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value) + Val(DGVINVOICE.Rows(ROW).Cells("TaxDetails").Value), 3)
                DGVINVOICE.Rows(ROW).Cells("QuantityFull").Value = Val(TxtQtyFill.Text)
                DGVINVOICE.Rows(ROW).Cells("SerialNo").Value = SerialNoR
                DGVINVOICE.Rows(ROW).Cells("NotesItem").Value = NotesItemR
            Else
                DGVINVOICE.Rows(ROW).Cells("ItemID").Value = CmbItemNo.Text
                If CmbBatchNo.SelectedValue = "" Then
                    DGVINVOICE.Rows(ROW).Cells("CmbItemNameD").Value = CmbItemName.Text
                Else
                    DGVINVOICE.Rows(ROW).Cells("CmbItemNameD").Value = CmbItemName.Text + " # " & CmbBatchNo.SelectedValue
                End If
                DGVINVOICE.Rows(ROW).Cells("UnitID").Value = CmbUnitName.SelectedValue
                If Len(CmbWarehoseName.SelectedValue) = 0 Then
                    DGVINVOICE.Rows(ROW).Cells("WarehouseID").Value = 0
                Else
                    DGVINVOICE.Rows(ROW).Cells("WarehouseID").Value = CmbWarehoseName.SelectedValue
                End If
                DGVINVOICE.Rows(ROW).Cells("BatchNo").Value = CmbBatchNo.SelectedValue
                ' The quantity accumulates: a row holding 2 with TxtQty 3 becomes 5.
                DGVINVOICE.Rows(ROW).Cells("Quantity").Value = DGVINVOICE.Rows(ROW).Cells("Quantity").Value + Val(TxtQty.Text)
                DGVINVOICE.Rows(ROW).Cells("Price").Value = Round(Val(TxtPrice.Text), 3)
                DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value = Round(Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(ROW).Cells("Price").Value), 3)
                DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value = 0
                ' The tax is recomputed on the new total at TxtTaxPerItem percent. For quantity 5
                ' at price 10, the total is 50, and at 15 percent the tax is 50 × 15 × 0.01 = 7.5.
                DGVINVOICE.Rows(ROW).Cells("TaxDetails").Value = Round((Val(DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value)) * Val(TxtTaxPerItem.Text) * 0.01, 3)
                DGVINVOICE.Rows(ROW).Cells("TaxPerItem").Value = Round(Val(TxtTaxPerItem.Text), 3)
                DGVINVOICE.Rows(ROW).Cells("NetDetails").Value = Round(Val(DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value) + Val(DGVINVOICE.Rows(ROW).Cells("TaxDetails").Value), 3)
                DGVINVOICE.Rows(ROW).Cells("QuantityFull").Value = Val(TxtQtyFill.Text)
                DGVINVOICE.Rows(ROW).Cells("SerialNo").Value = SerialNoR
                DGVINVOICE.Rows(ROW).Cells("NotesItem").Value = NotesItemR
            End If
            ' The joined-item display receives the row quantity multiplied by QuantityFull. For
            ' example, 5 units × 12 gives 60. It also gets the same item number, warehouse and
            ' batch used for the row.
            loadDispalyItemJoin(CmbItemNo.Text, (Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(ROW).Cells("QuantityFull").Value)), CmbWarehoseName.SelectedValue, "1", CmbBatchNo.SelectedValue)
        Catch ex As Exception
            ' Any failure while writing the row, such as an invalid row index, is shown to the
            ' user, and cells already written stay as they are.
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
    End Function
    'Define Function ClearText
    Public Sub ClearText()
        ' These resets cover the item-entry controls, the per-item serial and notes values, and
        ' EmpID, so the next item starts blank. The invoice header, grid rows and totals are left
        ' unchanged.
        TxtQtyJob.Text = ""
        TxtQtymr.Text = ""
        TxtQtyRemin.Text = ""
        TxtQty.Text = ""
        TxtPrice.Text = ""
        TxtNetItems.Text = ""
        TxtTaxItem.Text = ""
        TxtTaxPerItem.Text = ""
        CmbItemNo.Text = ""
        CmbItemName.Text = ""
        CmbItemNoMr.Text = ""
        CmbItemNameMr.Text = ""
        SerialNoR = ""
        NotesItemR = ""
        EmpID = 0
    End Sub
    '------------------------------------------------------------------------------------------
End Class
