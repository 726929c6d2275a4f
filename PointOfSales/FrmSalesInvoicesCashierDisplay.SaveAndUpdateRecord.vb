' Validates and saves a sales invoice from the cashier display. It stamps the current time and
' date, then works out the largest discount percent allowed. For credit invoices it also checks
' the customer's credit ceiling and payment period. Only when every check passes does it call
' SaveRecord; each refusal shows a message and ends without saving.
Partial Public Class FrmSalesInvoicesCashierDisplay
    Inherits System.Windows.Forms.Form

    Private Sub BTNSAVEANDUPDATERECORD()
        ' The date must be stamped first because the credit period check below compares against
        ' DTInvoice.Text.
        TxtTime.Text = Format(Now, "HH:mm")
        DTInvoice.Text = Format(Now, "yyyy/MM/dd")

        If CmbTypeInvoice.SelectedIndex = 1 Then 'CREDIT INVOICE 
            ' For credit invoices the customer's own discount value is loaded here; a nonzero
            ' value becomes the cap further down.
            TxtPerCu.Text = Val(Clsmain.GetEnter8("ProviderCustomers", "DiscountPriceValue", "BranchID", BranchID, "ProviderCustomerID", CmbNameCustomers.SelectedValue, "FrmValueCust", 0))
        End If



        Dim DisMax As String
        Dim MinDateCus As String
        MinDateCus = 0
        DisMax = "0"
        If Validations() = True Then
            If DGVINVOICE.Rows.Count > 0 Then
                If TxtDiscountAmount.Enabled Then
                    If CmbTypeInvoice.SelectedIndex = 0 Then 'CASH 
                        ' When objDis(2) is 0, the cap is objDis(0) only once the totals reach
                        ' objDis(1). For example, with objDis(0)=10 and objDis(1)=500, totals of
                        ' 600 allow 10%, while totals of 400 leave the cap at 0 and refuse any
                        ' positive discount.
                        If objDis(2) = 0 Then
                            If Val(Clsmain.GetDisNo(TxtTotals.Text)) >= Val(objDis(1)) Then
                                DisMax = Val(objDis(0))
                            End If
                        Else
                            DisMax = Val(GETPERCENTINVOICEUSER())
                        End If
                    Else 'CREDIT
                        If Val(TxtPerCu.Text) <> 0 Then
                            DisMax = Val(TxtPerCu.Text)

                        Else
                            DisMax = Val(GETPERCENTINVOICEUSER())
                        End If
                    End If
                Else
                    ' With the discount field disabled, the cap is 100, so any percent up to 100
                    ' passes.
                    DisMax = 100
                End If
                ' The cap keeps its fraction, e.g. 12.5, so 12.3% is accepted and 12.6% is
                ' refused.
                If Val(TxtDiscountPer.Text) > CDbl(DisMax) Then
                    MessageBox.Show(Clsmain.GetMsg("DiscountNoN") & " (" & DisMax & ")" & "%", Clsmain.GetMsg("HeaderRepN"))
                Else


                    If CmbTypeInvoice.SelectedIndex = 1 Then
                        MaxBalanceCustomers()
                        MinDateCus = GetMinDateCustomers()
                        ' A Nothing result ends the save silently.
                        If MinDateCus Is Nothing Then Return

                        If Val(TsMaxCreditCustomers.Text) <> 0 Then
                            ' For example, net 300 plus balance 800 against a ceiling of 1000
                            ' gives 1100, which is refused with an excess of 100. A ceiling of 0
                            ' skips this check.
                            If Val(Clsmain.GetDisNo(TxtNet.Text)) + Val(TxtCustomerBalance.Text) > Val(TsMaxCreditCustomers.Text) Then
                                MessageBox.Show(Clsmain.GetMsg("CreditDebit") & vbCrLf &
                                    Clsmain.GetMsg("CreditDebitAmount") & " = " & Val(Clsmain.GetDisNo(TxtNet.Text)) + Val(TxtCustomerBalance.Text) - Val(TsMaxCreditCustomers.Text), Clsmain.GetMsg("HeaderRepN"))
                                Return
                            Else

                                ' "0" marks a customer with no earlier credit invoice, so the
                                ' period check is skipped.
                                If MinDateCus = "0" Then
                                    'NEW CREDIT INVOICE FIRST INVOICE
                                Else
                                    If Val(TsPeriodCustomer.Text) <> 0 Then
                                        ' Refuses the invoice once its date passes the customer's
                                        ' oldest date plus the allowed number of days; a period of
                                        ' 0 disables this.
                                        If CDate(DTInvoice.Text) > DateAdd("d", Val(TsPeriodCustomer.Text), MinDateCus) Then
                                            MessageBox.Show(Clsmain.GetMsg("CreditPeriodLimit") & vbCrLf & Clsmain.GetMsg("CreditPeriod") & "=" & DateAdd("d", Val(TsPeriodCustomer.Text), MinDateCus), Clsmain.GetMsg("CreditPeriod"))
                                            Return
                                        End If
                                    End If
                                    'EXIXT CREDIT INVOICE 
                                End If

                            End If
                        End If
                    End If

                    Call SaveRecord()
                End If
            Else
                MessageBox.Show(Clsmain.GetMsg("ENTREITEMN"), Clsmain.GetMsg("HeaderRepN"))
            End If
        End If
    End Sub

End Class
