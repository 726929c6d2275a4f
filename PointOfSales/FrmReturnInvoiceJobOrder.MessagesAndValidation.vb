' Builds the email and SMS notices for a job-order return invoice, checks the invoice before it is
' saved, and switches the form between edit mode and browse mode. The add/edit flag X is shared
' state throughout. BTNEDITRECORD sets it True and BTNUNDORECORD sets it False. SendEmails and
' SendMobile read it to choose between the "add" or "update" setting and text. Validations reads
' the form controls and runs database lookups. FillData, IsValisJoinItem and IsValis each walk the
' rows of DGVINVOICE, keyed on its OfferItem and ProductItem columns.
Imports System.Data.SqlClient
Imports Accounting.Classes
Imports System.Drawing.Printing
Imports System.Drawing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Text
Imports System.Net.Mail
Imports BasicData.Classes
Partial Public Class FrmReturnInvoiceJobOrder
    Inherits Form

    ''' <summary>
    ''' Reads the AddEmailAuto or UpdateEmailAuto setting for Frm, depending on X, and stops if it
    ''' is "False". It then builds an HTML summary table and sends it. Any exception is swallowed,
    ''' so the caller gets no sign of failure.
    ''' </summary>
    Sub SendEmails(Frm As String)
        Dim MyMessage3 As MailMessage
        Dim MainEmail() As Object
        Dim Email, sFrom, smtpPass, Title As String
        Try
            If X = False Then
                If Clsmain.GetEnter4("MainDataDefault", "AddEmailAuto", "MDDCode", Frm) = "False" Then Exit Sub
            ElseIf X = True Then
                If Clsmain.GetEnter4("MainDataDefault", "UpdateEmailAuto", "MDDCode", Frm) = "False" Then Exit Sub
            End If
            ' The ReDim is overwritten at once by the array from GetEmailData. Index 0 is used as
            ' the display name, 1 as the address and 2 as the SMTP password.
            ReDim MainEmail(2)
            MainEmail = Clsmain.GetEmailData()
            sFrom = MainEmail(0)
            Email = MainEmail(1)
            smtpPass = MainEmail(2)
            ' An empty address stops the method before any SMTP client is created.
            If Email = "" Then Exit Sub
            MyMessage3 = New MailMessage
            ' SmtpServer is a form-level field and is replaced on every call. It uses port 587
            ' with SSL, and GetSMDT derives the host from the sender address.
            SmtpServer = New System.Net.Mail.SmtpClient
            SmtpServer.Credentials = New Net.NetworkCredential(Email, smtpPass)
            SmtpServer.Port = 587
            SmtpServer.Host = Clsmain.GetSMDT(Email)
            SmtpServer.EnableSsl = True
            MyMessage3.From = New MailAddress(Email, sFrom, System.Text.Encoding.UTF8)
            ' The notice goes to the same address it is sent from.
            MyMessage3.To.Add(Email)
            Title = ""
            If X = False Then
                MyMessage3.Subject = "إضافة فاتورة مرتجع أمر عمل"
            Else
                MyMessage3.Subject = "تعديل فاتورة مرتجع أمر عمل"
            End If

            ' Each row's value is copied from the current control text, so the method must run
            ' while the form still shows the saved invoice.
            Title += "<table border=1 bgcolor=oldlace   ><tr> <th align=Center  > اسم الفرع </th><th align=Center > " & Clsmain.GetEnter4("BranchsAndWarehouse", "BWBrWaName", "BWCode", BranchID) & " </th></tr>"
            Title += "<tr><td align=Center> رقم الفاتورة </td><td align=Center>" & TxtInvoiceNo.Text & "</td>"
            Title += "<tr><td align=Center> تاريخ الفاتورة </td><td align=Center>" & DTInvoice.Text & "  " & TxtTime.Text & "</td>"
            Title += "<tr><td align=Center> نوع الفاتورة </td><td align=Center>" & CmbTypeInvoice.Text & "</td>"
            Title += "<tr><td align=Center> اسم العميل </td><td align=Center>" & CmbNameCustomers.Text & "</td>"
            Title += "<tr><td align=Center> رصيد العميل </td><td align=Center>" & LblCustomerBalance.Text & "</td>"
            Title += "<tr><td align=Center> اسم المندوب </td><td align=Center>" & CmbNameSalesman.Text & "</td>"
            Title += "<tr><td align=Center> عدد الاصناف </td><td align=Center>" & DGVINVOICE.Rows.Count & "</td>"
            Title += "<tr><td align=Center> عدد الكميات </td><td align=Center>" & LbLItemQty.Text & "</td>"
            Title += "<tr><td align=Center> المبلغ الاجمالي </td><td align=Center>" & TxtTotals.Text & "</td>"
            Title += "<tr><td align=Center> مبلغ الضريبة </td><td align=Center>" & TxtTaxTotal.Text & "</td>"
            Title += "<tr><td align=Center> مبلغ التأمين </td><td align=Center>" & TxtLoan.Text & "</td>"
            ' The net amount is recomputed rather than read from TxtNet: total plus tax, passed
            ' through GetDisNo and Val, then rounded to 2 places. For example, 100 and 15 give
            ' 115.
            Title += "<tr><td align=Center> المبلغ الصافي </td><td align=Center>" & Math.Round(Val(Clsmain.GetDisNo(TxtTotals.Text)) + Val(Clsmain.GetDisNo(TxtTaxTotal.Text)), 2) & "</td>"
            Title += "<tr><td align=Center> صافي الربح </td><td align=Center>" & LblProfit.Text & "</td>"
            Title += "<tr><td align=Center> أسم المستخدم </td><td align=Center>" & UserNameEnter & "</td>"
            Title += "<tr><td align=Center> رقم القيد </td><td align=Center>" & LblGaidNo.Text & "</td>"
            Title += "</table>"


            MyMessage3.Body = Title
            MyMessage3.BodyEncoding = System.Text.Encoding.UTF8
            MyMessage3.IsBodyHtml = True
            MyMessage3.DeliveryNotificationOptions = DeliveryNotificationOptions.OnFailure
            SmtpServer.EnableSsl = True
            ' SendAsync returns at once, so delivery errors raised later do not reach this Catch.
            SmtpServer.SendAsync(MyMessage3, Nothing)

        Catch ex As Exception


        End Try
    End Sub

    ''' <summary>
    ''' Sends only when the TypeSMSAuto setting, read under the AddSMSAuto or UpdateSMSAuto flag, is
    ''' non-zero and yields a phone number. The message wording depends on cash versus credit and on
    ''' add versus edit.
    ''' </summary>
    Function SendMobile(Frm As String)
        Dim TypeSMS, Mobile, TEXT1, Total As String
        Try
            ' This uses the same total-plus-tax figure as the email's net amount, stored as a
            ' string for concatenation.
            Total = Math.Round(Val(Clsmain.GetDisNo(TxtTotals.Text)) + Val(Clsmain.GetDisNo(TxtTaxTotal.Text)), 2)
            TypeSMS = "" : TEXT1 = "" : Mobile = ""
            If X = False Then
                TypeSMS = Clsmain.GetEnter6("MainDataDefault", "TypeSMSAuto", "AddSMSAuto", "True", "MDDCode", Frm)
            ElseIf X = True Then
                TypeSMS = Clsmain.GetEnter6("MainDataDefault", "TypeSMSAuto", "UpdateSMSAuto", "True", "MDDCode", Frm)
            End If

            ' Val of an empty or missing setting is 0, so an unset form also exits here.
            If Val(TypeSMS) = 0 Then Exit Function
            If Val(TypeSMS) = 1 Then
                Mobile = ""
            ElseIf Val(TypeSMS) = 2 Then
                ' Type 2 sends to the branch's BWMobile number, looked up where BWType is "0".
                Mobile = Clsmain.GetEnter6("BranchsAndWarehouse", "BWMobile", "BWType", "0", "BWCode", BranchID)
            End If
            If Mobile <> "" Then
                If CmbTypeInvoice.SelectedIndex = 0 Then
                    If X = False Then
                        TEXT1 = "إضافة مرتجع أمر عمل نقدي : " & vbCrLf & CmbNameCustomers.Text & vbCrLf & " مبلغ الفاتورة " & Total & CurrCode & " " & vbCrLf & " مبلغ الضريبة " & TxtTaxTotal.Text & " " & CurrCode & ""
                    ElseIf X = True Then
                        TEXT1 = "تعديل مرتجع أمر عمل نقدي : " & vbCrLf & CmbNameCustomers.Text & vbCrLf & " مبلغ الفاتورة " & Total & CurrCode & " " & vbCrLf & " مبلغ الضريبة " & TxtTaxTotal.Text & " " & CurrCode & ""
                    End If

                Else
                    If X = False Then
                        TEXT1 = "إضافة مرتجع أمر عمل آجل : " & vbCrLf & CmbNameCustomers.Text & vbCrLf & " مبلغ الفاتورة " & Total & CurrCode & " " & vbCrLf & " مبلغ الضريبة " & TxtTaxTotal.Text & " " & CurrCode & ""
                    ElseIf X = True Then
                        TEXT1 = "تعديل مرتجع أمر عمل آجل : " & vbCrLf & CmbNameCustomers.Text & vbCrLf & " مبلغ الفاتورة " & Total & CurrCode & " " & vbCrLf & " مبلغ الضريبة " & TxtTaxTotal.Text & " " & CurrCode & ""
                    End If
                End If

                ' The number is passed through CheckMobileCustomer before sending, with the "C"
                ' flag.
                Clsmain.SendMobile(Clsmain.CheckMobileCustomer(Mobile), TEXT1, "C")
            End If
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Reloads the invoice list, then updates the record count.
    ''' </summary>
    Sub ListNoShow()
        LoadDispayInvoices()
        RecordCount()
    End Sub
    ''' <summary>
    ''' Needs an invoice number on screen. A user without permission 581 must pass the PIN dialog,
    ''' which must leave P non-zero. Setting X to True changes the notices to their "update"
    ''' variants.
    ''' </summary>
    Private Sub BTNEDITRECORD()
        If TxtInvoiceNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditDocN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If
        If ClsPer.HasPermission(PermissionString, 581) = False Then
            Dim frm3 As New Classes.FrmConfimPasswordPIN
            frm3.ShowDialog()
            If frm3.P = 0 Then Exit Sub
        End If
        X = True
        BtnEnableFalse()
        ' ClearText empties only the item-entry fields, so the invoice lines already in the grid
        ' stay in place.
        ClearText()
        CmbItemNo.Focus()
        ' The date, net amount and row count are captured before editing begins.
        DateBefer = DTInvoice.Text : AmountBefer = TxtNet.Text : RecordBefer = DGVINVOICE.Rows.Count
    End Sub
    ''' <summary>
    ''' Runs the checks in order and stops at the first failure, which shows a message and usually
    ''' focuses the offending control. It returns True only if every check passes. Invoice type
    ''' index 0 is cash and index 1 is credit.
    ''' </summary>
    Function Validations() As Boolean
        Dim t As String
        Dim TS As String
        Validations = True
        If IsNumeric(TxtInvoiceNo.Text) = False Then
            MessageBox.Show(Clsmain.GetMsg("SelectDocNoN"), Clsmain.GetMsg("HeaderRepN"))
            TxtInvoiceNo.Focus()
            Validations = False
            Exit Function
        End If
        If CmbNameCustomers.Text.Trim = "" And CmbTypeInvoice.SelectedIndex = 1 Then
            MessageBox.Show(Clsmain.GetMsg("CmbCustomerN"), Clsmain.GetMsg("HeaderRepN"))
            CmbNameCustomers.Focus()
            Validations = False
            Exit Function
        End If

        If CmbTypeInvoice.SelectedIndex = 1 Then
            ' A Nothing SelectedValue means the typed name matches no customer in the list, so the
            ' text is cleared.
            If CmbNameCustomers.SelectedValue Is Nothing Then
                MessageBox.Show(Clsmain.GetMsg("CustomerNoFoundN"), Clsmain.GetMsg("HeaderRepN"))
                CmbNameCustomers.Text = ""
                CmbNameCustomers.Focus()
                Validations = False : Exit Function
            End If
        End If
        If CmbFund.Text.Trim = "" And CmbTypeInvoice.SelectedIndex = 0 Then
            MessageBox.Show(Clsmain.GetMsg("CashFundN"), Clsmain.GetMsg("HeaderRepN"))
            CmbFund.Focus()
            Validations = False : Exit Function

        End If
        If CmbTypeInvoice.SelectedIndex = 0 Then
            ' A cash return needs account setting 4 and the fund's branch account to be non-zero.
            ' A credit return needs setting 5 and the customer's account instead.
            If Clsmain.GetAccountPost(4) = "0" Or Clsmain.GetEnter8("MainData", "MAccID", "MDCode", CmbFund.SelectedValue, "MFrmValue", 0, "MBranchID", BranchID) = "0" Then
                Validations = False
                MessageBox.Show(Clsmain.GetMsg("AccRetCashN"), Clsmain.GetMsg("HeaderRepN")) : Exit Function
            End If
        Else
            If Clsmain.GetAccountPost(5) = "0" Or Clsmain.GetEnter8("ProviderCustomers", "AccID", "ProviderCustomerID", CmbNameCustomers.SelectedValue, "FrmValueCust", 0, "BranchID", BranchID) = "0" Then
                Validations = False
                MessageBox.Show(Clsmain.GetMsg("AccRetCreditN"), Clsmain.GetMsg("HeaderRepN")) : Exit Function
            End If
        End If

        If CmbTypeInvoice.SelectedIndex = 0 Then
            ' Only when setting 2 (cash) or 3 (credit) equals setting 11 must settings 24 and 11
            ' both be non-zero.
            If Clsmain.GetAccountPost(2) = Clsmain.GetAccountPost(11) Then
                If Clsmain.GetAccountPost(24) = "0" Or Clsmain.GetAccountPost(11) = "0" Then
                    Validations = False
                    MessageBox.Show(Clsmain.GetMsg("CosTSales"), Clsmain.GetMsg("HeaderRepN")) : Exit Function
                End If
            End If
        Else
            If Clsmain.GetAccountPost(3) = Clsmain.GetAccountPost(11) Then
                If Clsmain.GetAccountPost(24) = "0" Or Clsmain.GetAccountPost(11) = "0" Then
                    Validations = False
                    MessageBox.Show(Clsmain.GetMsg("CosTSales"), Clsmain.GetMsg("HeaderRepN")) : Exit Function
                End If
            End If

        End If
        If IsDate(DTInvoice.Text) = False Then DTInvoice.Focus() : Validations = False : Exit Function
        ' The invoice date must lie between the financial year's beginning and ending values.
        If DTInvoice.Text > Clsmain.GetEnter4("FinancialYear", "EndingFYGr", "FinancialID", FinancialID) Or DTInvoice.Text < Clsmain.GetEnter4("FinancialYear", "BeginingFYGr", "FinancialID", FinancialID) Then
            MessageBox.Show(Clsmain.GetMsg("DateNotInYearN"), Clsmain.GetMsg("HeaderRepN")) : DTInvoice.Focus() : Validations = False : Exit Function
        End If
        ' A salesman value of 0 is accepted only for users who hold permission 499.
        If CmbNameSalesman.SelectedValue = 0 Then
            If ClsPer.HasPermission(PermissionString, 499) = False Then
                MessageBox.Show(Clsmain.GetMsg("SelectSalesmanN"), Clsmain.GetMsg("HeaderRepN")) : CmbNameSalesman.Focus() : Validations = False : Exit Function
            End If
        End If
        ' While the number is editable, it must not already exist among FrmValue 31 invoices for
        ' this branch and year. A count of "0" means the number is free.
        If TxtInvoiceNo.ReadOnly = False Then
            If Clsmain.GetCount9("AllInvoices", "FrmValue", 31, "BranchID", BranchID, "FinancialID", FinancialID, "InvoiceID", TxtInvoiceNo.Text) = "0" Then
            Else
                MessageBox.Show(Clsmain.GetMsg("NoFoundDocN"), Clsmain.GetMsg("HeaderRepN")) : TxtInvoiceNo.Focus() : Validations = False : Exit Function
            End If
        End If

        If Val(TxtInvoiceSalesNo.Text) > 0 Then
            ' Rejects a sales number that another FrmValue 31 invoice already returns. InvoiceID<>
            ' excludes the current invoice, so saving an edit does not clash with itself. The
            ' conflicting ID is added to the message.
            t = Clsmain.MaxAccount("Select InvoiceID from AllInvoices where ReturnInvoiceID='" & TxtInvoiceSalesNo.Text.Replace("'", "''") & "' And FinancialID=" & FinancialID & " and FrmValue=31 and BranchID=" & BranchID & " and InvoiceID<>" & TxtInvoiceNo.Text & "")
            If t <> "0" Then
                MessageBox.Show(Clsmain.GetMsg("ReturnBookingFoundN") & t, Clsmain.GetMsg("HeaderRepN")) : Validations = False : Exit Function
            End If

        End If
        If Val(TxtInvoiceSalesNo.Text) > 0 Then
            ' This second lookup checks FrmValue 9 invoices whose BookingID matches. It is the
            ' last check, so leaving without Exit Function has the same effect.
            TS = Clsmain.MaxAccount("Select InvoiceID from AllInvoices where BookingID='" & TxtInvoiceSalesNo.Text.Replace("'", "''") & "' And FinancialID=" & FinancialID & " and FrmValue=9 and BranchID=" & BranchID & " and InvoiceID<>" & TxtInvoiceNo.Text & "")
            If TS <> "0" Then
                MessageBox.Show(Clsmain.GetMsg("ReturnBookingSalesInvoice") & TS, Clsmain.GetMsg("HeaderRepN")) : Validations = False
            End If
        End If

    End Function
    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        BTNEDITRECORD()
    End Sub
    Private Sub BTNUNDORECORD()
        Dim Res As String
        ' The default button is No, so pressing Enter keeps the edit.
        Res = MessageBox.Show(Clsmain.GetMsg("UndoDocNo"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
        If Res = vbYes Then
            ' Leaving edit mode resets X, re-enables the buttons and shows the last record.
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
    Sub ClearText()
        ' TxtOfferNo is reset to 0, not to an empty string.
        TxtQty.Text = "" : TxtPrice.Text = "" : TxtNetItems.Text = "" : TxtTaxItem.Text = "" : TxtTaxPerItem.Text = "" : TxtOfferNo.Text = 0
        CmbItemNo.Text = "" : CmbItemName.Text = "" : SerialNoR = "" : NotesItemR = ""
        Empid = 0
    End Sub

    ''' <summary>
    ''' For every row except the new-row placeholder, the stored UnitID and WarehouseID are copied
    ''' into the combo columns so the combos display them. Offer rows get the delete image and
    ''' green, product-component rows get pink, and the rest get white. The offer test is checked
    ''' first.
    ''' </summary>
    Private Sub FillData()
        Dim Row1 As DataGridViewRow
        For Each Row1 In DGVINVOICE.Rows
            If Row1.IsNewRow = False Then
                Row1.Cells("CmbUnitD").Value = Row1.Cells("UnitID").Value
                Row1.Cells("CmbWare").Value = Row1.Cells("WarehouseID").Value
                If Row1.Cells("OfferItem").Value <> "0" Then
                    Row1.Cells("Delete").Value = ImageList1.Images(0)
                    Row1.DefaultCellStyle.BackColor = Color.LightGreen
                ElseIf Row1.Cells("ProductItem").Value <> "0" Then
                    Row1.DefaultCellStyle.BackColor = Color.Pink
                Else
                    Row1.DefaultCellStyle.BackColor = Color.White
                End If

            End If
        Next
    End Sub
    ''' <summary>
    ''' Returns False as soon as a row's ProductItem equals i. Rows holding "0" are skipped, so
    ''' passing "0" always gives True.
    ''' </summary>
    Function IsValisJoinItem(ByVal i As String) As Boolean
        Dim Row1 As DataGridViewRow
        Try
            IsValisJoinItem = True
            For Each Row1 In DGVINVOICE.Rows
                If Row1.Cells("ProductItem").Value <> "0" Then
                    If Row1.Cells("ProductItem").Value = i Then
                        IsValisJoinItem = False : Exit For
                    End If
                End If
            Next
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Returns the row index, as a string, of the first plain row (OfferItem and ProductItem both
    ''' "0") whose item, unit, warehouse, batch and price match. Prices are compared with Val, so
    ''' "10" matches "10.00". It returns "" when there is no match or an exception occurs.
    ''' </summary>
    Function IsValis(ByVal i As String, ByVal i1 As String, ByVal i2 As String, ByVal i3 As String, ByVal Price As String) As String
        Dim N As Integer
        Dim Row1 As DataGridViewRow
        Try
            IsValis = ""
            For Each Row1 In DGVINVOICE.Rows
                If Row1.Cells("OfferItem").Value = "0" And Row1.Cells("ProductItem").Value = "0" Then
                    If Row1.Cells("ItemID").Value = i And Row1.Cells("UnitID").Value = i1 And Row1.Cells("WareHouseID").Value = i2 And Row1.Cells("BatchNo").Value = i3 And (Val(Row1.Cells("Price").Value) = Val(Price)) Then
                        N = Row1.Cells("ItemID").RowIndex
                        IsValis = N.ToString : Exit For
                    End If
                End If
            Next
        Catch ex As Exception
        End Try
    End Function
End Class
