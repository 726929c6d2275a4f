' Partial form code that edits, validates and reports sales invoices. BTNEDITRECORD sets the
' shared flag X to True and snapshots the invoice's date, net amount and row count. BTNUNDORECORD
' resets X to False and reloads the last record. Validations checks the header fields against the
' configured accounts, the financial year and the existing invoice numbers. SendMobile and
' SendEmails read X to choose between add and edit wording and settings, and they build their
' messages from the current control values.
Imports Classes

Partial Public Class FrmSalesInvoices
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the points earned on the invoice, or 0. Points are granted only when objDis(2) is 1
    ''' and the total reaches objDis(1). They are objDis(0) percent of the net amount less tax,
    ''' rounded to 2 places. Example: net 1150, tax 150, objDis(0) = 2 gives (1000 × 2) / 100 = 20.
    ''' Any exception leaves the result at the 0 set first.
    ''' </summary>
    Public Function GetPointCustomer()
        Try
            GetPointCustomer = 0
            If objDis(2) = 1 And Val(Clsmain.GetDisNo(TxtTotals.Text)) >= Val(objDis(1)) Then
                GetPointCustomer = Math.Round((((Clsmain.GetDisNo(TxtNet.Text) - Clsmain.GetDisNo(TxtTaxTotal.Text)) * Val(objDis(0))) / 100), 2)
            End If
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Sends an SMS about the saved invoice according to the form's settings row Frm. Which flag
    ''' column is read depends on X, using the update flag when X is True.
    ''' </summary>
    Public Function SendMobile(ByVal Frm As String)
        Try
            Dim DFM, BodyM, TitleM As String
            DFM = "" : BodyM = "" : TitleM = ""
            If X = False Then
                DFM = Clsmain.GetEnter6("MainDataDefault", "TypeSMSAuto", "AddSMSAuto", "True", "MDDCode", Frm)
            ElseIf X = True Then
                DFM = Clsmain.GetEnter6("MainDataDefault", "TypeSMSAuto", "UpdateSMSAuto", "True", "MDDCode", Frm)
            End If
            ' Setting 0 means no SMS. Setting 1 sends to the mobile in NewMobieCu, and setting 2
            ' sends to the branch's mobile (BWType 0). Any other value leaves TitleM empty, so
            ' nothing is sent.
            If Val(DFM) = 0 Then
                Exit Function
            ElseIf Val(DFM) = 1 Then
                TitleM = NewMobieCu
            ElseIf Val(DFM) = 2 Then
                TitleM = Clsmain.GetEnter6("BranchsAndWarehouse", "BWMobile", "BWType", "0", "BWCode", BranchID)
            End If
            If TitleM <> "" Then
                ' Index 0 uses the cash-invoice wording and any other index the deferred (credit)
                ' wording. Each body carries the customer, the net amount and the tax with
                ' CurrCode.
                If CmbTypeInvoice.SelectedIndex = 0 Then
                    If X = False Then
                        BodyM = "إضافة فاتورة مبيعات نقدية :" & vbCrLf _
                        & CmbNameCustomers.Text & vbCrLf & " مبلغ الفاتورة " & TxtNet.Text & CurrCode & " " & vbCrLf & " مبلغ الضريبة " & TxtTaxTotal.Text & " " & CurrCode
                    ElseIf X = True Then
                        BodyM = "تعديل فاتورة مبيعات نقدية :" & vbCrLf _
                       & CmbNameCustomers.Text & vbCrLf & " مبلغ الفاتورة " & TxtNet.Text & CurrCode & " " & vbCrLf & " مبلغ الضريبة " & TxtTaxTotal.Text & " " & CurrCode
                    End If
                Else
                    If X = False Then
                        BodyM = "إضافة فاتورة مبيعات آجلة :" & vbCrLf _
                                            & CmbNameCustomers.Text & vbCrLf & " مبلغ الفاتورة " & TxtNet.Text & CurrCode & " " & vbCrLf & " مبلغ الضريبة " & TxtTaxTotal.Text & " " & CurrCode
                    ElseIf X = True Then
                        BodyM = "تعديل فاتورة مبيعات آجلة :" & vbCrLf _
                       & CmbNameCustomers.Text & vbCrLf & " مبلغ الفاتورة " & TxtNet.Text & CurrCode & " " & vbCrLf & " مبلغ الضريبة " & TxtTaxTotal.Text & " " & CurrCode
                    End If
                End If
                ' The number is passed through CheckMobileCustomer before sending. The "C"
                ' argument is passed to Clsmain.SendMobile unchanged.
                Clsmain.SendMobile(Clsmain.CheckMobileCustomer(TitleM), BodyM, "C")
            End If
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Emails an HTML summary of the invoice. It exits when the add or update auto-email setting
    ''' for Frm (chosen by X) is the text "False". Errors are caught and dropped.
    ''' </summary>
    Public Sub SendEmails(ByVal Frm As String)
        Try
            If X = False Then
                If Clsmain.GetEnter4("MainDataDefault", "AddEmailAuto", "MDDCode", Frm) = "False" Then
                    Exit Sub
                End If
            ElseIf X = True Then
                If Clsmain.GetEnter4("MainDataDefault", "UpdateEmailAuto", "MDDCode", Frm) = "False" Then
                    Exit Sub
                End If
            End If
            Dim mail As System.Net.Mail.MailMessage
            Dim NameUser, _From, Body, Pss As String
            Dim NumberMobile(2) As Object
            ' GetEmailData returns the sender display name, address and password at indexes 0, 1
            ' and 2. An empty address means no mail account is set up, so the method stops before
            ' creating the client.
            NumberMobile = Clsmain.GetEmailData()
            NameUser = NumberMobile(0)
            _From = NumberMobile(1)
            Pss = NumberMobile(2)
            If _From = "" Then
                Exit Sub
            Else
                mail = New System.Net.Mail.MailMessage
            End If
            ' SmtpServer is a form-level field, so each call replaces the client used by the
            ' previous send. The port is fixed at 587 with SSL, and the host is derived from the
            ' sender address by GetSMDT.
            SmtpServer = New System.Net.Mail.SmtpClient
            SmtpServer.Credentials = New Net.NetworkCredential(_From, Pss)
            SmtpServer.Port = 587
            SmtpServer.Host = Clsmain.GetSMDT(_From)
            SmtpServer.EnableSsl = True
            mail.From = New System.Net.Mail.MailAddress(_From, NameUser, System.Text.Encoding.UTF8)
            ' The summary goes to the sender's own address; no other recipient is added.
            mail.To.Add(_From)
            Body = ""
            If X = False Then
                mail.Subject = "إضافة فاتورة مبيعات"
            Else
                mail.Subject = "تعديل فاتورة مبيعات"
            End If

            ' Each row pairs an Arabic label with a control value. The branch name is looked up by
            ' BranchID, and the item count is DGVINVOICE.Rows.Count.
            Body += "<table border=1 bgcolor=oldlace   >" & _
                         "<tr> <th align=Center  > اسم الفرع </th>" & _
                         "<th align=Center > " & Clsmain.GetEnter4("BranchsAndWarehouse", "BWBrWaName", "BWCode", BranchID) & " </th></tr>"
            Body += "<tr><td align=Center> رقم الفاتورة </td><td align=Center>" & TxtInvoiceNo.Text & "</td>"
            Body += "<tr><td align=Center> تاريخ الفاتورة </td><td align=Center>" & DTInvoice.Text & "  " & TxtTime.Text & "</td>"
            Body += "<tr><td align=Center> نوع الفاتورة </td><td align=Center>" & CmbTypeInvoice.Text & "</td>"
            Body += "<tr><td align=Center> اسم العميل </td><td align=Center>" & CmbNameCustomers.Text & "</td>"
            Body += "<tr><td align=Center> فرع العميل </td><td align=Center>" & CmbBranchCustomer.Text & "</td>"
            Body += "<tr><td align=Center> رصيد العميل </td><td align=Center>" & LblCustomerBalance.Text & "</td>"
            Body += "<tr><td align=Center> اسم المندوب </td><td align=Center>" & CmbNameSalesman.Text & "</td>"
            Body += "<tr><td align=Center> اسم المخرج </td><td align=Center>" & TxtNameSale.Text & "</td>"
            Body += "<tr><td align=Center> عدد الاصناف </td><td align=Center>" & DGVINVOICE.Rows.Count & "</td>"
            Body += "<tr><td align=Center> عدد الكميات </td><td align=Center>" & LbLItemQty.Text & "</td>"
            Body += "<tr><td align=Center> المبلغ الاجمالي </td><td align=Center>" & TxtTotals.Text & "</td>"
            Body += "<tr><td align=Center> مبلغ الخصم </td><td align=Center>" & TxtDiscountAmount.Text & "</td>"
            Body += "<tr><td align=Center> مبلغ الضريبة </td><td align=Center>" & TxtTaxTotal.Text & "</td>"
            Body += "<tr><td align=Center> المبلغ الصافي </td><td align=Center>" & TxtNet.Text & "</td>"
            Body += "<tr><td align=Center> صافي الربح </td><td align=Center>" & LblProfit.Text & "</td>"
            Body += "<tr><td align=Center> أسم المستخدم </td><td align=Center>" & UserNameEnter & "</td>"
            Body += "<tr><td align=Center> رقم القيد </td><td align=Center>" & LblGaidNo.Text & "</td>"
            Body += "</table>"
            mail.Body = Body
            mail.BodyEncoding = System.Text.Encoding.UTF8
            mail.IsBodyHtml = True
            mail.DeliveryNotificationOptions = System.Net.Mail.DeliveryNotificationOptions.OnFailure
            SmtpServer.EnableSsl = True
            ' The send is asynchronous with no user token, so the method returns before delivery.
            ' Failures on the send itself do not reach this Catch.
            SmtpServer.SendAsync(mail, Nothing)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Reloads the invoice list before recounting, so the count reflects the reloaded data.
    ''' </summary>
    Public Sub ListNoShow()
        LoadDispayInvoices()
        RecordCount()
    End Sub
    ''' <summary>
    ''' Enters edit mode for the displayed invoice. Without permission 581 the PIN dialog must
    ''' return a non-zero P, or editing is abandoned.
    ''' </summary>
    Private Sub BTNEDITRECORD()
        If TxtInvoiceNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditDocN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        Else
            If ClsPer.HasPermission(PermissionString, 581) = False Then
                Dim F As New FrmConfimPasswordPIN
                F.ShowDialog()
                If F.P = 0 Then Exit Sub
            End If
            X = True
            BtnEnableFalse()
            ClearText()
            CmbItemNo.Focus()
            ' Date, net amount and row count are captured as they stand when editing begins. This
            ' keeps the values before the edit available to later code.
            DateBefer = DTInvoice.Text
            AmountBefer = TxtNet.Text
            RecordBefer = DGVINVOICE.Rows.Count

        End If
    End Sub
    ''' <summary>
    ''' Returns True unless a check fails. Each failure shows a message, usually focuses the
    ''' offending control and stops further checks. SelectedIndex 0 is the cash invoice type and 1
    ''' the credit type.
    ''' </summary>
    Public Function Validations() As Boolean
        Validations = True
        If Not IsNumeric(TxtInvoiceNo.Text) Then
            MessageBox.Show(Clsmain.GetMsg("SelectDocNoN"), Clsmain.GetMsg("HeaderRepN"))
            TxtInvoiceNo.Focus()
            Validations = False
        ElseIf CmbNameCustomers.Text.Trim = "" And CmbTypeInvoice.SelectedIndex = 1 Then
            MessageBox.Show(Clsmain.GetMsg("CmbCustomerN"), Clsmain.GetMsg("HeaderRepN"))
            CmbNameCustomers.Focus()
            Validations = False
        Else
            ' A credit invoice needs a customer chosen from the list; typed text with no matching
            ' SelectedValue is cleared and rejected.
            If CmbTypeInvoice.SelectedIndex = 1 Then
                If CmbNameCustomers.SelectedValue Is Nothing Then
                    MessageBox.Show(Clsmain.GetMsg("CustomerNoFoundN"), Clsmain.GetMsg("HeaderRepN"))
                    CmbNameCustomers.Text = ""
                    CmbNameCustomers.Focus()
                    Validations = False
                    Exit Function
                End If
            End If
            If CmbFund.Text.Trim = "" And CmbTypeInvoice.SelectedIndex = 0 Then
                MessageBox.Show(Clsmain.GetMsg("CashFundN"), Clsmain.GetMsg("HeaderRepN"))
                CmbFund.Focus()
                Validations = False
            Else
                If CmbTypeInvoice.SelectedIndex = 0 Then
                    ' Cash sales need account post 0 set and an account on the chosen fund for
                    ' this branch. Credit sales instead need post 1 and an account on the
                    ' customer.
                    If Clsmain.GetAccountPost(CStr(0)) = "0" Or Clsmain.GetEnter8("MainData", "MAccID", "MDCode", CmbFund.SelectedValue, "MFrmValue", 0, "MBranchID", BranchID) = "0" Then
                        Validations = False
                        MessageBox.Show(Clsmain.GetMsg("AccCashSalesN"), Clsmain.GetMsg("HeaderRepN"))
                        Exit Function
                    End If
                Else
                    If Clsmain.GetAccountPost(CStr(1)) = "0" Or Clsmain.GetEnter8("ProviderCustomers", "AccID", "ProviderCustomerID", CmbNameCustomers.SelectedValue, "FrmValueCust", 0, "BranchID", BranchID) = "0" Then
                        Validations = False
                        MessageBox.Show(Clsmain.GetMsg("AccCreditSalesN"), Clsmain.GetMsg("HeaderRepN"))
                        Exit Function
                    End If
                End If
                If CmbTypeInvoice.SelectedIndex = 0 Then
                    ' When the sales post for the invoice type (2 cash, 3 credit) equals post 11,
                    ' posts 24 and 11 must both be non-zero.
                    If Clsmain.GetAccountPost(CStr(2)) = Clsmain.GetAccountPost(CStr(11)) Then
                        If Clsmain.GetAccountPost(CStr(24)) = "0" Or Clsmain.GetAccountPost(CStr(11)) = "0" Then
                            Validations = False
                            MessageBox.Show(Clsmain.GetMsg("CosTSales"), Clsmain.GetMsg("HeaderRepN"))
                            Exit Function
                        End If
                    End If
                Else
                    If Clsmain.GetAccountPost(CStr(3)) = Clsmain.GetAccountPost(CStr(11)) Then
                        If Clsmain.GetAccountPost(CStr(24)) = "0" Or Clsmain.GetAccountPost(CStr(11)) = "0" Then
                            Validations = False
                            MessageBox.Show(Clsmain.GetMsg("CosTSales"), Clsmain.GetMsg("HeaderRepN"))
                            Exit Function
                        End If
                    End If

                End If
                ' An unparsable date fails without a message, only focusing the date picker.
                If IsDate(DTInvoice.Text) Then
                Else
                    DTInvoice.Focus()
                    Validations = False
                    Exit Function
                End If
                ' The date text is compared against the financial year's start and end values for
                ' FinancialID. Dates outside that range are rejected.
                If DTInvoice.Text > Clsmain.GetEnter4("FinancialYear", "EndingFYGr", "FinancialID", FinancialID) Or DTInvoice.Text < Clsmain.GetEnter4("FinancialYear", "BeginingFYGr", "FinancialID", FinancialID) Then
                    MessageBox.Show(Clsmain.GetMsg("DateNotInYearN"), Clsmain.GetMsg("HeaderRepN"))
                    DTInvoice.Focus()
                    Validations = False
                Else
                    ' A salesman value of 0 is accepted only for users with permission 499.
                    If CmbNameSalesman.SelectedValue = 0 Then
                        If ClsPer.HasPermission(PermissionString, 499) = False Then
                            MessageBox.Show(Clsmain.GetMsg("SelectSalesmanN"), Clsmain.GetMsg("HeaderRepN"))
                            CmbNameSalesman.Focus()
                            Validations = False
                            Exit Function
                        End If
                    End If
                    ' A manually entered invoice number is rejected if any invoice with FrmValue 9
                    ' already uses it in this branch and financial year. A read-only number skips
                    ' this check.
                    If TxtInvoiceNo.ReadOnly = False Then
                        If Clsmain.GetCount9("AllInvoices", "FrmValue", CStr(9), "BranchID", BranchID, "FinancialID", FinancialID, "InvoiceID", TxtInvoiceNo.Text) = "0" Then
                        Else
                            MessageBox.Show(Clsmain.GetMsg("NoFoundDocN"), Clsmain.GetMsg("HeaderRepN"))
                            TxtInvoiceNo.Focus()
                            Validations = False
                        End If
                    Else
                    End If
                End If
            End If
        End If
    End Function
    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        BTNEDITRECORD()
    End Sub
    Private Sub BTNUNDORECORD()

        Dim Answer As String
        ' No is the default button, so pressing Enter keeps the edits.
        Answer = MessageBox.Show(Clsmain.GetMsg("UndoDocNo"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
        ' Undo leaves edit mode and reloads the last record, discarding the changes.
        If Answer = vbYes Then
            X = False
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


End Class
