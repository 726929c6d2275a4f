' Handles the sales-return invoice screen's work around saving. It computes customer points, sends
' add/edit notices by email and SMS, switches the form between edit and undo, validates the
' invoice header, and looks up matching grid lines. The shared flag X separates add mode (False)
' from edit mode (True). It selects which MainDataDefault switch gates each notice and which
' subject or SMS text is used, and it is set by the edit and undo actions. Notices read their
' values straight from the form's controls, so they carry whatever the screen shows when they are
' called.
Imports System.Data.SqlClient
Imports System.Text
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing
Imports Accounting
Imports Classes
Imports System.Net.Mail
Partial Public Class FrmReturnSalesInvoices
    Inherits System.Windows.Forms.Form


#Region "Send Email"

    ''' <summary>
    ''' Points are earned only when objDis(2) is 1 and the invoice total is at least objDis(1). They
    ''' are objDis(0) percent of net minus tax, rounded to 2 decimals. For example, net 115, tax 15
    ''' and objDis(0) = 5 give (100 × 5) / 100 = 5. Any exception leaves the result at 0.
    ''' </summary>
    Public Function GetPointCustomer()
        Try
            GetPointCustomer = 0
            If objDis(2) = 1 And (Val(Clsmain.GetDisNo(TxtTotals.Text)) >= Val(objDis(1))) Then
                GetPointCustomer = Math.Round(((Clsmain.GetDisNo(TxtNet.Text) - Clsmain.GetDisNo(TxtTaxTotal.Text)) * Val(objDis(0))) / 100, 2)
            End If

        Catch ex As Exception

        End Try
    End Function
    Public Sub SendEmails(ByVal Frm As String)
        Try
            ' In add mode the AddEmailAuto switch for this form code is checked, and in edit mode
            ' UpdateEmailAuto. Only the exact text "False" stops the mail, so any other stored
            ' value lets it through.
            If X = False Then
                If Clsmain.GetEnter4("MainDataDefault", "AddEmailAuto", "MDDCode", Frm) = "False" Then
                    Exit Sub
                End If
            ElseIf X = True Then
                If Clsmain.GetEnter4("MainDataDefault", "UpdateEmailAuto", "MDDCode", Frm) = "False" Then
                    Exit Sub
                End If
            End If
            ' Index 0 is used as the display name, index 1 as the address, login and recipient,
            ' and index 2 as the password. An empty address ends the routine with nothing sent.
            Dim EmailData(2)
            EmailData = Clsmain.GetEmailData()
            Dim UserNameBranch, EmailBranch, PasswordBranch As String
            UserNameBranch = EmailData(0)
            EmailBranch = EmailData(1)
            PasswordBranch = EmailData(2)
            If EmailBranch = "" Then
                Exit Sub
            End If
            Dim Sender As New MailMessage()
            ' SmtpServer is a form-level field and is replaced on every call. It uses port 587
            ' with SSL, and its host is looked up from the sender address through GetSMDT.
            SmtpServer = New System.Net.Mail.SmtpClient
            SmtpServer.Credentials = New Net.NetworkCredential(EmailBranch, PasswordBranch)
            SmtpServer.Port = 587
            SmtpServer.Host = Clsmain.GetSMDT(EmailBranch)
            SmtpServer.EnableSsl = True
            Sender.From = New MailAddress(EmailBranch, UserNameBranch, System.Text.Encoding.UTF8)
            ' The sender and the recipient are the same branch address, so the summary lands in
            ' the branch's own mailbox.
            Sender.To.Add(EmailBranch)
            Dim Data As String = ""
            If X = False Then
                Sender.Subject = "إضافة فاتورة مرتجع مبيعات"
            Else
                Sender.Subject = "تعديل فاتورة مرتجع مبيعات"
            End If
            ' The body is an HTML table of label/value rows built from the branch name and the
            ' current control text. The item count uses DGVINVOICE.Rows.Count as it stands.
            Data += "<table border=1 bgcolor=oldlace   ><tr> <th align=Center  > اسم الفرع </th><th align=Center > " & Clsmain.GetEnter4("BranchsAndWarehouse", "BWBrWaName", "BWCode", BranchID) & " </th></tr>"
            Data += "<tr><td align=Center> رقم الفاتورة </td><td align=Center>" & TxtInvoiceNo.Text & "</td>"
            Data += "<tr><td align=Center> تاريخ الفاتورة </td><td align=Center>" & DTInvoice.Text & "  " & TxtTime.Text & "</td>"
            Data += "<tr><td align=Center> نوع الفاتورة </td><td align=Center>" & CmbTypeInvoice.Text & "</td>"
            Data += "<tr><td align=Center> اسم العميل </td><td align=Center>" & CmbNameCustomers.Text & "</td>"
            Data += "<tr><td align=Center> فرع العميل </td><td align=Center>" & CmbBranchCustomer.Text & "</td>"
            Data += "<tr><td align=Center> رصيد العميل </td><td align=Center>" & LblCustomerBalance.Text & "</td>"
            Data += "<tr><td align=Center> اسم المندوب </td><td align=Center>" & CmbNameSalesman.Text & "</td>"
            Data += "<tr><td align=Center> عدد الاصناف </td><td align=Center>" & DGVINVOICE.Rows.Count & "</td>"
            Data += "<tr><td align=Center> عدد الكميات </td><td align=Center>" & LbLItemQty.Text & "</td>"
            Data += "<tr><td align=Center> المبلغ الاجمالي </td><td align=Center>" & TxtTotals.Text & "</td>"
            Data += "<tr><td align=Center> مبلغ الخصم </td><td align=Center>" & TxtDiscountAmount.Text & "</td>"
            Data += "<tr><td align=Center> مبلغ الضريبة </td><td align=Center>" & TxtTaxTotal.Text & "</td>"
            Data += "<tr><td align=Center> المبلغ الصافي </td><td align=Center>" & TxtNet.Text & "</td>"
            Data += "<tr><td align=Center> صافي الربح </td><td align=Center>" & LblProfit.Text & "</td>"
            Data += "<tr><td align=Center> أسم المستخدم </td><td align=Center>" & UserNameEnter & "</td>"
            Data += "<tr><td align=Center> رقم القيد </td><td align=Center>" & LblGaidNo.Text & "</td>"
            Data += "</table>"
            Sender.Body = Data
            Sender.BodyEncoding = System.Text.Encoding.UTF8
            Sender.IsBodyHtml = True
            Sender.DeliveryNotificationOptions = Net.Mail.DeliveryNotificationOptions.OnFailure
            SmtpServer.EnableSsl = True
            ' SendAsync returns before delivery, so delivery failures never reach this Try.
            SmtpServer.SendAsync(Sender, Nothing)
        Catch ex As Exception
        End Try

    End Sub

    Public Function SendMobile(ByVal Frm As String)
        Try
            Dim CheckSMS As String = ""
            Dim MessageSMS As String = ""
            Dim MobileSMS As String = ""
            If X = False Then
                ' GetEnter6 returns TypeSMSAuto only where the Add or Update switch is "True" for
                ' this form code. It therefore yields the recipient choice, and Val of an empty
                ' result is 0.
                CheckSMS = Clsmain.GetEnter6("MainDataDefault", "TypeSMSAuto", "AddSMSAuto", "True", "MDDCode", Frm)
            ElseIf X = True Then
                CheckSMS = Clsmain.GetEnter6("MainDataDefault", "TypeSMSAuto", "UpdateSMSAuto", "True", "MDDCode", Frm)
            End If
            ' 0 stops the routine, 1 sends to NewMobieCu, and 2 sends to the branch mobile. Any
            ' other value leaves MobileSMS empty, so nothing is sent.
            If Val(CheckSMS) = 0 Then
                Exit Function
            ElseIf Val(CheckSMS) = 1 Then
                MobileSMS = NewMobieCu
            ElseIf Val(CheckSMS) = 2 Then
                MobileSMS = Clsmain.GetEnter6("BranchsAndWarehouse", "BWMobile", "BWType", "0", "BWCode", BranchID)
            End If
            If MobileSMS <> "" Then
                ' Invoice type index 0 and every other index get different texts, and each is
                ' split again by add or edit. Every text carries the customer name, the net amount
                ' and the tax with CurrCode.
                If Me.CmbTypeInvoice.SelectedIndex = 0 Then
                    If X = False Then
                        MessageSMS = "إضافة مرتجع مبيعات نقدية : " & vbCrLf & CmbNameCustomers.Text & vbCrLf & " مبلغ الفاتورة " & TxtNet.Text & CurrCode & " " & vbCrLf & " مبلغ الضريبة " & TxtTaxTotal.Text & " " & CurrCode & ""
                    ElseIf X = True Then
                        MessageSMS = "تعديل مرتجع مبيعات نقدية : " & vbCrLf & CmbNameCustomers.Text & vbCrLf & " مبلغ الفاتورة " & TxtNet.Text & CurrCode & " " & vbCrLf & " مبلغ الضريبة " & TxtTaxTotal.Text & " " & CurrCode & ""
                    End If
                Else
                    If X = False Then
                        MessageSMS = "إضافة مرتجع مبيعات آجلة : " & vbCrLf & CmbNameCustomers.Text & vbCrLf & " مبلغ الفاتورة " & TxtNet.Text & CurrCode & " " & vbCrLf & " مبلغ الضريبة " & TxtTaxTotal.Text & " " & CurrCode & ""
                    ElseIf X = True Then
                        MessageSMS = "تعديل مرتجع مبيعات آجلة : " & vbCrLf & CmbNameCustomers.Text & vbCrLf & " مبلغ الفاتورة " & TxtNet.Text & CurrCode & " " & vbCrLf & " مبلغ الضريبة " & TxtTaxTotal.Text & " " & CurrCode & ""
                    End If
                End If
                ' The number passes through CheckMobileCustomer before Clsmain.SendMobile sends it
                ' with type "C".
                Clsmain.SendMobile(Clsmain.CheckMobileCustomer(MobileSMS), MessageSMS, "C")
            End If
        Catch ex As Exception
        End Try
    End Function

#End Region

#Region "Record"
    ''' <summary>
    ''' Reloads the displayed invoice list first and only then recalculates the record count.
    ''' </summary>
    Public Sub ListNoShow()
        Me.LoadDispayInvoices()
        RecordCount()
    End Sub

    ''' <summary>
    ''' Editing needs a loaded invoice number. Without permission 581, the PIN dialog must come back
    ''' with P other than 0, or editing is refused.
    ''' </summary>
    Private Sub BTNEDITRECORD()
        If TxtInvoiceNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditDocN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If
        If ClsPer.HasPermission(PermissionString, 581) = False Then
            Dim frm = New Classes.FrmConfimPasswordPIN
            frm.ShowDialog()
            If frm.P = 0 Then
                Exit Sub
            End If
        End If
        ' X = True is set before the buttons change, and later calls such as SendEmails and
        ' SendMobile then take their edit-mode paths.
        X = True
        BtnEnableFalse()
        ClearText()
        CmbItemNo.Focus()
        ' Keeps the date, net amount and row count from before any change, held in DateBefer,
        ' AmountBefer and RecordBefer.
        DateBefer = DTInvoice.Text
        AmountBefer = TxtNet.Text
        RecordBefer = DGVINVOICE.Rows.Count
    End Sub

    ''' <summary>
    ''' Checks run in a fixed order, and the first failure shows its message, usually focuses the
    ''' control, and returns False. The order is: a numeric invoice number; for credit (index 1) a
    ''' customer name and an existing selected customer; for cash (index 0) a fund; the linked
    ''' accounts; the cost accounts; a valid date inside the financial year; a salesman unless
    ''' permission 499 is held; and for a new number, that it is not already used.
    ''' </summary>
    Public Function Validations() As Boolean
        Dim Valid As Boolean = True
        If Not IsNumeric(TxtInvoiceNo.Text) Then
            MessageBox.Show(Clsmain.GetMsg("SelectDocNoN"), Clsmain.GetMsg("HeaderRepN"))
            TxtInvoiceNo.Focus()
            Valid = False
        ElseIf CmbNameCustomers.Text.Trim = "" And CmbTypeInvoice.SelectedIndex = 1 Then
            MessageBox.Show(Clsmain.GetMsg("CmbCustomerN"), Clsmain.GetMsg("HeaderRepN"))
            CmbNameCustomers.Focus()
            Valid = False
        Else
            If CmbTypeInvoice.SelectedIndex = 1 Then
                If CmbNameCustomers.SelectedValue Is Nothing Then
                    MessageBox.Show(Clsmain.GetMsg("CustomerNoFoundN"), Clsmain.GetMsg("HeaderRepN"))
                    CmbNameCustomers.Text = ""
                    CmbNameCustomers.Focus()
                    Valid = False
                    Return Valid
                End If
            End If
            If CmbFund.Text.Trim = "" And CmbTypeInvoice.SelectedIndex = 0 Then
                MessageBox.Show(Clsmain.GetMsg("CashFundN"), Clsmain.GetMsg("HeaderRepN"))
                CmbFund.Focus()
                Valid = False
            Else
                If CmbTypeInvoice.SelectedIndex = 0 Then
                    ' For cash, account post 4 and the selected fund's MAccID in this branch must
                    ' both be set, meaning not "0". For credit, post 5 and the customer's AccID
                    ' must be set.
                    If Clsmain.GetAccountPost(4) = "0" Or Clsmain.GetEnter8("MainData", "MAccID", "MDCode", CmbFund.SelectedValue, "MFrmValue", 0, "MBranchID", BranchID) = "0" Then
                        Valid = False
                        MessageBox.Show(Clsmain.GetMsg("AccRetCashN"), Clsmain.GetMsg("HeaderRepN"))
                        Return Valid
                    End If
                Else
                    If Clsmain.GetAccountPost(5) = "0" Or Clsmain.GetEnter8("ProviderCustomers", "AccID", "ProviderCustomerID", CmbNameCustomers.SelectedValue, "FrmValueCust", 0, "BranchID", BranchID) = "0" Then
                        Valid = False
                        MessageBox.Show(Clsmain.GetMsg("AccRetCreditN"), Clsmain.GetMsg("HeaderRepN"))
                        Return Valid
                    End If
                End If
                If CmbTypeInvoice.SelectedIndex = 0 Then
                    ' When GetAccountPost(2) for cash, or GetAccountPost(3) for credit, equals
                    ' GetAccountPost(11), posts 24 and 11 must both be non-zero.
                    If Clsmain.GetAccountPost(2) = Clsmain.GetAccountPost(11) Then
                        If Clsmain.GetAccountPost(24) = "0" Or Clsmain.GetAccountPost(11) = "0" Then
                            Valid = False
                            MessageBox.Show(Clsmain.GetMsg("CosTSales"), Clsmain.GetMsg("HeaderRepN"))
                            Return Valid
                        End If
                    End If
                Else
                    If Clsmain.GetAccountPost(3) = Clsmain.GetAccountPost(11) Then
                        If Clsmain.GetAccountPost(24) = "0" Or Clsmain.GetAccountPost(11) = "0" Then
                            Valid = False
                            MessageBox.Show(Clsmain.GetMsg("CosTSales"), Clsmain.GetMsg("HeaderRepN"))
                            Return Valid
                        End If
                    End If
                End If
                ' An unreadable date fails with focus only and no message box.
                If Not IsDate(DTInvoice.Text) Then
                    DTInvoice.Focus()
                    Valid = False
                    Return Valid
                End If
                ' The date must lie between BeginingFYGr and EndingFYGr of the current
                ' FinancialID. Falling outside that range fails validation.
                If DTInvoice.Text > Clsmain.GetEnter4("FinancialYear", "EndingFYGr", "FinancialID", FinancialID) Or DTInvoice.Text < Clsmain.GetEnter4("FinancialYear", "BeginingFYGr", "FinancialID", FinancialID) Then
                    MessageBox.Show(Clsmain.GetMsg("DateNotInYearN"), Clsmain.GetMsg("HeaderRepN"))
                    DTInvoice.Focus()
                    Valid = False
                Else
                    ' A SelectedValue of 0 means no salesman is chosen, and that passes only with
                    ' permission 499.
                    If CmbNameSalesman.SelectedValue = 0 Then
                        If Not ClsPer.HasPermission(PermissionString, 499) Then
                            MessageBox.Show(Clsmain.GetMsg("SelectSalesmanN"), Clsmain.GetMsg("HeaderRepN"))
                            CmbNameSalesman.Focus()
                            Valid = False
                            Return Valid
                        End If
                    End If
                    ' The number is checked only while TxtInvoiceNo is editable. Any existing
                    ' AllInvoices row with FrmValue 10 and the same branch, year and number
                    ' rejects it.
                    If Not TxtInvoiceNo.ReadOnly Then
                        If Clsmain.GetCount9("AllInvoices", "FrmValue", 10, "BranchID", BranchID, "FinancialID", FinancialID, "InvoiceID", TxtInvoiceNo.Text) <> "0" Then
                            MessageBox.Show(Clsmain.GetMsg("NoFoundDocN"), Clsmain.GetMsg("HeaderRepN"))
                            TxtInvoiceNo.Focus()
                            Valid = False
                        End If
                    End If
                End If
            End If
        End If
        Return Valid
    End Function


    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        BTNEDITRECORD()
    End Sub

    Private Sub BTNUNDORECORD()
        ' No is the default button, so pressing Enter keeps the edit. Answering Yes returns to add
        ' mode, re-enables the buttons and reloads the last record.
        Dim Result As String = MessageBox.Show(Clsmain.GetMsg("UndoDocNo"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
        If Result = DialogResult.Yes Then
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

    ''' <summary>
    ''' Resets only the item entry fields and the per-line extras SerialNoR, NotesItemR and EmpID.
    ''' The invoice header and the grid stay as they are.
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
        SerialNoR = ""
        NotesItemR = ""
        EmpID = 0
    End Sub

    ''' <summary>
    ''' Binds each row's unit and warehouse combo cells to the stored IDs and colours the row. The
    ''' new-row placeholder is skipped.
    ''' </summary>
    Private Sub FillData()
        For Each Row As DataGridViewRow In DGVINVOICE.Rows
            If Not Row.IsNewRow Then
                Row.Cells("CmbUnitD").Value = Row.Cells("UnitID").Value
                Row.Cells("CmbWare").Value = Row.Cells("WarehouseID").Value
                ' OfferItem is tested first, so a row flagged as both offer and product is shown
                ' green with the delete image, not pink.
                If Row.Cells("OfferItem").Value <> "0" Then
                    Row.Cells("Delete").Value = ImageList1.Images(0)
                    Row.DefaultCellStyle.BackColor = Color.LightGreen
                ElseIf Row.Cells("ProductItem").Value <> "0" Then
                    Row.DefaultCellStyle.BackColor = Color.Pink
                Else
                    Row.DefaultCellStyle.BackColor = Color.White
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns, as a string, the index of the first row whose item, unit, warehouse, batch and
    ''' ProductItem match exactly and whose price matches numerically. If no row matches, or an
    ''' exception occurs, it returns "". Because Val is used, "10" and "10.00" match, and a second
    ''' identical row is never reached.
    ''' </summary>
    Public Function IsValis(ByVal It As String, ByVal Un As String, ByVal Wa As String, ByVal Ba As String, ByVal Price As String, ByVal Pr As String)
        Dim Result As Object = Nothing
        Try
            Result = ""
            For Each Row As DataGridViewRow In DGVINVOICE.Rows
                If Row.Cells("ItemID").Value = It And Row.Cells("UnitID").Value = Un And Row.Cells("WareHouseID").Value = Wa And Row.Cells("BatchNo").Value = Ba And Val(Row.Cells("Price").Value) = Val(Price) And Row.Cells("ProductItem").Value = Pr Then
                    Result = Row.Cells("ItemID").RowIndex.ToString()
                    Exit For
                End If
            Next
        Catch ex As Exception
        End Try
        Return Result
    End Function

    ''' <summary>
    ''' The parameter order here is item, warehouse, unit, unlike IsValis. The total is Quantity ×
    ''' QuantityFull over matching rows, skipping the row whose index equals DeleteROW. For example,
    ''' rows 2 × 12 and 1 × 1 give 25. If an exception occurs, the total summed so far is returned.
    ''' </summary>
    Public Function SumQty(ByVal It As String, ByVal Wa As String, ByVal Un As String, ByVal Ba As String, ByVal Pr As String)
        Dim Total As Object = Nothing
        Try
            Total = 0
            For Each Row As DataGridViewRow In DGVINVOICE.Rows
                If DeleteROW <> Row.Cells("ItemID").RowIndex.ToString() Then
                    If Row.Cells("ItemID").Value = It And Row.Cells("WareHouseID").Value = Wa And Row.Cells("UnitID").Value = Un And Row.Cells("BatchNo").Value = Ba And Row.Cells("ProductItem").Value = Pr Then
                        Total = Val(Row.Cells("Quantity").Value) * Val(Row.Cells("QuantityFull").Value) + Val(Total)
                    End If
                End If
            Next
        Catch ex As Exception
        End Try
        Return Total
    End Function

#End Region

End Class
