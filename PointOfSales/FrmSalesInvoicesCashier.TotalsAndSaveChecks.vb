' Recomputes the cashier invoice's footer totals from the grid rows and allows saving only after
' discount, credit-limit and credit-period checks pass. SUMTotal rebuilds every total text box
' from scratch. BTNSAVEANDUPDATERECORD later reads those boxes (TxtTotals, TxtNet, TxtDiscountPer)
' to decide whether SaveRecord may run. Cash and credit invoices are told apart by
' CmbTypeInvoice.SelectedIndex 0 and 1, and only credit invoices reach the query in
' GetMinDateCustomers and the customer balance checks. A failed check shows a message and returns
' without saving.
Imports System.Data.SqlClient

Partial Public Class FrmSalesInvoicesCashier
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds all totals by summing the grid, so it must run again after any row changes.
    ''' Example: one row with quantity 2, price 50, discount 10, tax 13.5 and a nonzero StatsTax
    ''' gives total 100, Vat1 90, TxtVat1 100, discount percent 10 and tax percent 15.
    ''' </summary>
    Private Sub SUMTotal()
        ' The boxes are reset first because the loop accumulates into the boxes themselves.
        TxtTotals.Text = "0"
        TxtDiscountAmount.Text = "0"
        TxtTaxTotal.Text = "0"
        TxtNet.Text = "0"
        TxtQtyTotal.Text = "0"
        TxtVat0.Text = "0"
        TxtVat1.Text = "0"
        Dim Vat0 As String = "0"
        Dim Vat1 As String = "0"
        For Each row As DataGridViewRow In DGVINVOICE.Rows
            TxtTotals.Text = Val(row.Cells("Quantity").Value) * Val(row.Cells("Price").Value) + Val(TxtTotals.Text)
            TxtDiscountAmount.Text = Val(row.Cells("DiscountDetails").Value) + Val(TxtDiscountAmount.Text)
            TxtTaxTotal.Text = Val(row.Cells("TaxDetails").Value) + Val(TxtTaxTotal.Text)
            TxtNet.Text = Val(row.Cells("NetDetails").Value) + Val(TxtNet.Text)
            TxtQtyTotal.Text = Val(row.Cells("Quantity").Value) + Val(TxtQtyTotal.Text)
            ' StatsTax 0 sends a row to the zero-rate bucket and any other value to the taxed
            ' bucket. Vat0 and Vat1 keep the amount after the row discount, while the text boxes
            ' keep the gross amount.
            If Val(row.Cells("StatsTax").Value) = 0 Then
                Vat0 = Val(Vat0) + (Val(row.Cells("Quantity").Value) * Val(row.Cells("Price").Value) - Val(row.Cells("DiscountDetails").Value))
                TxtVat0.Text = Val(TxtVat0.Text) + (Val(row.Cells("Quantity").Value) * Val(row.Cells("Price").Value))
            Else
                Vat1 = Val(Vat1) + (Val(row.Cells("Quantity").Value) * Val(row.Cells("Price").Value) - Val(row.Cells("DiscountDetails").Value))
                TxtVat1.Text = Val(TxtVat1.Text) + (Val(row.Cells("Quantity").Value) * Val(row.Cells("Price").Value))
            End If
        Next
        ' When objDis(2) is 0, the picture shows once the gross total reaches objDis(1). In any
        ' other mode its visibility is left as it was.
        If Val(objDis(2)) = 0 Then
            If Val(TxtTotals.Text) >= Val(objDis(1)) Then
                PictureBox1.Visible = True
            Else
                PictureBox1.Visible = False
            End If
        End If
        ' An empty or zero total gives 0 percent instead of a division by zero.
        If Val(TxtTotals.Text) = 0 Then
            TxtDiscountPer.Text = 0
        Else
            TxtDiscountPer.Text = Math.Round(((Val(TxtDiscountAmount.Text) * 100) / Val(TxtTotals.Text)), 2)
        End If
        ' Tax percent is based on the discounted taxed amount Vat1, not the gross amount, and is 0
        ' when no taxed rows exist.
        If Val(Vat1) = 0 Then
            TxtTaxPer.Text = 0
        Else
            TxtTaxPer.Text = Math.Round(((Val(TxtTaxTotal.Text) * 100) / Val(Vat1)), 1)
        End If
        ' Rounding and GetDis run only after all the Val arithmetic above, since the loop reads
        ' these boxes back as numbers.
        TxtQtyTotal.Text = Clsmain.GetDis(Math.Round(Val(TxtQtyTotal.Text), 2))
        TxtTotals.Text = Clsmain.GetDis(Math.Round(Val(TxtTotals.Text), 2))
        TxtDiscountAmount.Text = Math.Round(Val(TxtDiscountAmount.Text), 2)
        TxtTaxTotal.Text = Clsmain.GetDis(Math.Round(Val(TxtTaxTotal.Text), 2))
        TxtNet.Text = Clsmain.GetDis(Math.Round(Val(TxtNet.Text), 2))
        TxtVat0.Text = Clsmain.GetDis(Math.Round(Val(TxtVat0.Text), 2))
        TxtVat1.Text = Clsmain.GetDis(Math.Round(Val(TxtVat1.Text), 2))
        Display4Customer()
        ' Invoice-number search is locked while the grid has rows and reopens when it is empty.
        If Val(DGVINVOICE.Rows.Count) > 0 Then
            TxtSeachInNo.Enabled = False
        Else
            TxtSeachInNo.Enabled = True
        End If
    End Sub
    Private Sub BtnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()
    End Sub

    ''' <summary>
    ''' Returns the grid date of the customer's oldest still-open credit invoice as text. It returns
    ''' "0" for cash invoices, when there is no such invoice or when the value is not a date, and
    ''' Nothing after an error so the caller can stop.
    ''' </summary>
    Public Function GetMinDateCustomers() As String
        Try
            ' This correlated subquery sums vouchers with FrmValueVoucher 2 for the same invoice,
            ' branch and financial year, defaulting to 0. It is spliced into the query text rather
            ' than passed as a parameter.
            Dim UnTaxrec As String = "isnull((Select sum(VoucherAmount) from ViewAllVouchers_VouchersDetails where  ViewAllVouchers_VouchersDetails.InvoiceNo=ViewDueDate.InvoiceID and FrmValueVoucher=2 and ViewAllVouchers_VouchersDetails.BranchID=ViewDueDate.BranchID and ViewAllVouchers_VouchersDetails.FinancialID=ViewDueDate.FinancialID),0)"
            GetMinDateCustomers = "0"
            If CmbTypeInvoice.SelectedIndex = 1 Then
                Using Cn As New SqlConnection
                Cn.ConnectionString = SqlConstring
                Dim Cmd As New SqlCommand
                Cmd.Connection = Cn
                Dim RDR As SqlDataReader
                If Cn.State = ConnectionState.Closed Then Cn.Open()
                ' An invoice counts as open when its net total minus those voucher amounts,
                ' rounded to 2 places, is above 0.
                Cmd.CommandText = "Select Min(DateGr) As Date from ViewDueDate where BranchID = @BranchID and FinancialID=@FinancialID And Round((NetTotal-" & UnTaxrec & "),2)>0 and PrCuID=@PrCuID"
                Cmd.Parameters.AddWithValue("@BranchID", BranchID)
                Cmd.Parameters.AddWithValue("@FinancialID", FinancialID)
                Cmd.Parameters.AddWithValue("@PrCuID", Convert.ToString(CmbNameCustomers.SelectedValue))
                RDR = Cmd.ExecuteReader
                If RDR.Read Then
                    GetMinDateCustomers = RDR.Item("Date").ToString
                End If

                ' Min over no rows returns NULL, whose text is empty, so that case also ends up as
                ' "0".
                If Not IsDate(GetMinDateCustomers) Then GetMinDateCustomers = "0"
                Cmd.Dispose()
                RDR.Close()

                Cn.Close()
                End Using
            End If
        Catch ex As Exception
            ' Nothing is the error signal that BTNSAVEANDUPDATERECORD checks, whereas "0" would be
            ' read as no open invoice.
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
            GetMinDateCustomers = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Picks the logged-in user's discount limit for cash (index 0) or credit (index 1); for any
    ''' other index the result stays Nothing.
    ''' </summary>
    Function GETPERCENTINVOICEUSER()
        If CmbTypeInvoice.SelectedIndex = 0 Then
            GETPERCENTINVOICEUSER = Clsmain.DiscountUser(UserLoginID, "DiscountCash", 0)
        ElseIf CmbTypeInvoice.SelectedIndex = 1 Then
            GETPERCENTINVOICEUSER = Clsmain.DiscountUser(UserLoginID, "DiscountCredit", 1)
        End If
    End Function
    ''' <summary>
    ''' Stamps the current date and time and checks the discount percent against the allowed limit.
    ''' For credit invoices it then checks the credit ceiling and the credit period, and it calls
    ''' SaveRecord only if every check passes.
    ''' </summary>
    Private Sub BTNSAVEANDUPDATERECORD()
        Dim NewDisPercent As String = GETPERCENTINVOICEUSER()
        DTInvoice.Text = Format(Now, "yyyy/MM/dd")
        TxtTime.Text = Format(Now, "HH:mm")
        If CmbTypeInvoice.SelectedIndex = 1 Then
            ' For credit invoices the customer's own discount value is loaded here so it can
            ' override the user limit below.
            TxtPerCu.Text = Val(Clsmain.GetEnter8("ProviderCustomers", "DiscountPriceValue", "BranchID", ModPointOfSales.BranchID, "ProviderCustomerID", CmbNameCustomers.SelectedValue, "FrmValueCust", 0))
        End If
        Dim DateMin As String = "0"
        Dim Discount As String = "0"
        If Validations() = True Then
            If DGVINVOICE.Rows.Count > 0 Then
                ' A disabled discount box means no limit, expressed as 100 percent.
                If TxtDiscountAmount.Enabled = True Then
                    If CmbTypeInvoice.SelectedIndex = 0 Then

                        ' In threshold mode the limit is objDis(0) only when the total, converted
                        ' back with GetDisNo, reaches objDis(1). Otherwise the limit stays 0 and
                        ' any discount is refused.
                        If objDis(2) = 0 Then
                            If Val(Clsmain.GetDisNo(TxtTotals.Text)) >= Val(objDis(1)) Then
                                Discount = Val(objDis(0))
                            End If
                        Else
                            Discount = Val(NewDisPercent)
                        End If
                    Else
                        ' A nonzero customer discount replaces the user's credit limit.
                        If Val(TxtPerCu.Text) <> 0 Then
                            Discount = Val(TxtPerCu.Text)
                        Else
                            Discount = Val(NewDisPercent)
                        End If
                    End If
                Else
                    Discount = 100
                End If
                ' The limit is compared as is, so a limit of 7.5 stays 7.5.
                If Val(TxtDiscountPer.Text) > Val(Discount) Then
                    MessageBox.Show(Clsmain.GetMsg("DiscountNoN") & " (" & Discount & ")%", Clsmain.GetMsg("HeaderRepN"))
                    Exit Sub
                End If
                If CmbTypeInvoice.SelectedIndex = 1 Then
                    ' This call comes before the checks that read TsMaxCreditCustomers,
                    ' TxtCustomerBalance and TsPeriodCustomer.
                    MaxBalanceCustomers()
                    DateMin = GetMinDateCustomers()
                    ' GetMinDateCustomers has already shown the error message.
                    If DateMin Is Nothing Then Exit Sub
                    ' A ceiling of 0 turns off the credit check, and because the period check is
                    ' nested inside, it is skipped too.
                    If Val(TsMaxCreditCustomers.Text) <> 0 Then
                        ' Example: net 500 plus balance 1200 against a ceiling of 1500 makes 1700,
                        ' so the message reports the 200 excess.
                        If Val(Clsmain.GetDisNo(TxtNet.Text)) + Val(TxtCustomerBalance.Text) > Val(TsMaxCreditCustomers.Text) Then
                            MessageBox.Show(Clsmain.GetMsg("CreditDebit") & vbNewLine & Clsmain.GetMsg("CreditDebitAmount") & " = " & Val(Clsmain.GetDisNo(TxtNet.Text)) + Val(TxtCustomerBalance.Text) - Val(TsMaxCreditCustomers.Text), Clsmain.GetMsg("HeaderRepN"))
                            Exit Sub
                        Else
                            ' "0" means there is no open invoice, so there is nothing to age.
                            If DateMin = "0" Then
                            Else
                                If Val(TsPeriodCustomer.Text) <> 0 Then
                                    ' The sale is blocked when today is later than the oldest open
                                    ' invoice date plus the period in days; with a 30-day period,
                                    ' an invoice 31 days old blocks it.
                                    If DTInvoice.Text > DateAdd("d", Val(TsPeriodCustomer.Text), DateMin) Then

                                        MessageBox.Show(Clsmain.GetMsg("CreditPeriodLimit") & vbNewLine & Clsmain.GetMsg("CreditPeriod") & "=" & DateAdd("d", Val(TsPeriodCustomer.Text), DateMin), Clsmain.GetMsg("CreditPeriod"))
                                        Exit Sub

                                    End If
                                End If

                            End If

                        End If
                    End If
                End If
                SaveRecord()
            Else
                ' An invoice with no rows is refused.
                MessageBox.Show(Clsmain.GetMsg("ENTREITEMN"), Clsmain.GetMsg("HeaderRepN"))
                Exit Sub
            End If
        End If
    End Sub
End Class
