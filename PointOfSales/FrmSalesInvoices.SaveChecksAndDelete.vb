' Checks sales invoices before saving and deletes them. BTNSAVEANDUPDATERECORD applies a series of
' gates and calls SaveRecord only if every gate passes. The gates are general validation, a
' non-empty item grid and a discount-percent ceiling. Credit invoices also face a credit-limit
' check and a credit-period check. Those two checks read the period and maximum-balance status
' labels that MaxBalanceCustomers fills, so the labels must be loaded for the current customer
' first. The delete path runs from the button click to DELETERECORDmESSGE for confirmation,
' expense and permission checks, then to DeleteRecord. DeleteRecord removes the invoice and its
' journal entries in one transaction and then logs and refreshes.
Imports System.Data.SqlClient
Imports Classes
Partial Public Class FrmSalesInvoices
    Inherits System.Windows.Forms.Form

#Region "Delcare"
#End Region

    ''' <summary>
    ''' Each failed gate shows a message and returns, so SaveRecord runs only when no gate exits
    ''' early.
    ''' </summary>
    Private Sub BTNSAVEANDUPDATERECORD()
        Dim Per As String
        Dim FromDate As String = 0
        Dim PerID As String = 0
        Dim MaxBalanceID As String = 0
        Per = ""
        If Validations() = True Then
            ' An empty grid skips every check below and only shows the enter-items message.
            If Me.DGVINVOICE.Rows.Count > 0 Then
                ' Per is the highest discount percent allowed. It is the typed customer percent if
                ' nonzero, otherwise the user's limit for this invoice type. When the
                ' discount-amount box is disabled, it is 100.
                If TxtDiscountAmount.Enabled = True Then
                    If Val(TxtPerCu.Text) <> 0 Then
                        Per = TxtPerCu.Text
                    Else
                        Per = Val(GETPERCENTINVOICEUSER())
                    End If
                Else
                    Per = 100
                End If
                ' Both sides go through Val, so the comparison is numeric. For example, a discount
                ' of 15 against Per = 10 is rejected with a message ending "(10)%".
                If Val(TxtDiscountPer.Text) > Val(Per) Then
                    MessageBox.Show(Clsmain.GetMsg("DiscountNoN") & " (" & Per & ")%", Clsmain.GetMsg("HeaderRepN"))
                    Exit Sub
                End If
                ' The credit checks apply only to the second invoice type, index 1.
                If CmbTypeInvoice.SelectedIndex = 1 Then
                    FromDate = GetMinDateCustomers()
                    ' A Nothing date from GetMinDateCustomers aborts the save without any message
                    ' here.
                    If FromDate Is Nothing Then Exit Sub
                    PerID = Val(TsPeriodCustomer.Text)
                    MaxBalanceID = Val(TsMaxCreditCustomers.Text)
                    ' A zero maximum balance turns off the limit check. Because the period check
                    ' is nested inside this block, it also skips the period check.
                    If Val(MaxBalanceID) <> 0 Then
                        ' Net plus current balance must not exceed the maximum. With net 700,
                        ' balance 500 and maximum 1000, the total is 1200, so the save is refused
                        ' and the message shows the excess of 200.
                        If (Val(Clsmain.GetDisNo(TxtNet.Text))) + (Val(Clsmain.GetDisNo(LblCustomerBalance.Text))) > Val(MaxBalanceID) Then
                            MessageBox.Show(Clsmain.GetMsg("CreditDebit") & vbNewLine & Clsmain.GetMsg("CreditDebitAmount") & " = " & (Val(Clsmain.GetDisNo(TxtNet.Text))) + (Val(Clsmain.GetDisNo(LblCustomerBalance.Text))) - Val(MaxBalanceID) & "", Clsmain.GetMsg("HeaderRepN"))
                            Exit Sub
                        End If
                        ' A "0" start date means there is no earliest date to measure from, so the
                        ' period check is skipped.
                        If FromDate = "0" Then
                        Else
                            If PerID <> 0 Then
                                ' The invoice date may be at most PerID days after FromDate. With
                                ' PerID = 30, any invoice dated day 31 or later is refused, and
                                ' the message shows the last allowed date.
                                If CDate(DTInvoice.Text) > DateAdd("d", Val(PerID), FromDate) And Me.CmbTypeInvoice.SelectedIndex = 1 Then
                                    MessageBox.Show(Clsmain.GetMsg("CreditPeriodLimit") & vbNewLine & Clsmain.GetMsg("CreditPeriod") & "=" & DateAdd("d", Val(PerID), FromDate), Clsmain.GetMsg("CreditPeriod"))
                                    Exit Sub
                                End If
                            End If
                        End If
                    End If
                End If
                SaveRecord()
            Else
                MessageBox.Show(Clsmain.GetMsg("ENTREITEMN"), Clsmain.GetMsg("HeaderRepN"))
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills the period and maximum-balance labels that the save check reads. If no account row
    ''' exists, both are set to "0", which turns both credit checks off. If no customer is selected,
    ''' the labels keep their previous values. Any exception is swallowed and sets both to "0".
    ''' </summary>
    Function MaxBalanceCustomers()
        Dim MyCommand As SqlCommand
        Dim MyConnection As SqlConnection
        Dim MyDataReader As SqlDataReader
        Try
            ' With no customer selected, nothing is queried and the locals stay Nothing. The
            ' Nothing checks in Finally let cleanup run safely in that case.
            If CmbNameCustomers.SelectedValue <> 0 Then
                MyConnection = New SqlConnection
                MyConnection.ConnectionString = ModPointOfSales.SqlConstring
                MyCommand = New SqlCommand
                MyCommand.Connection = MyConnection
                If MyConnection.State = ConnectionState.Closed Then
                    MyConnection.Open()
                End If
                ' The account id comes from Clsmain.GetEnter4 for the selected customer. It passes
                ' through Val, so a non-numeric result becomes 0.
                MyCommand.CommandText = "SELECT AccPeriod,MaxBalance FROM TreeAccount WHERE  AccID= '" & Val(Clsmain.GetEnter4("ProviderCustomers", "AccID", "ProviderCustomerID", CmbNameCustomers.SelectedValue)) & "' "
                MyDataReader = MyCommand.ExecuteReader
                If MyDataReader.Read Then
                    Me.TsPeriodCustomer.Text = Val(MyDataReader.Item("AccPeriod").ToString)
                    ' The maximum balance is rounded to two decimals before the save check
                    ' compares it.
                    Me.TsMaxCreditCustomers.Text = Math.Round(Val(MyDataReader.Item("MaxBalance").ToString), 2)
                Else
                    Me.TsPeriodCustomer.Text = "0"
                    Me.TsMaxCreditCustomers.Text = "0"
                End If
            End If
        Catch ex As Exception
            Me.TsPeriodCustomer.Text = "0"
            Me.TsMaxCreditCustomers.Text = "0"
        Finally
            If MyCommand IsNot Nothing Then MyCommand.Dispose()
            If MyDataReader IsNot Nothing Then MyDataReader.Close()
            If MyConnection IsNot Nothing Then MyConnection.Close()
        End Try
    End Function
    ''' <summary>
    ''' For an index other than 0 or 1, no branch returns, so the function yields Nothing.
    ''' </summary>
    Function GETPERCENTINVOICEUSER()
        If CmbTypeInvoice.SelectedIndex = 0 Then
            Return Clsmain.DiscountUser(UserLoginID, "DiscountCash", 0)
        ElseIf CmbTypeInvoice.SelectedIndex = 1 Then
            Return Clsmain.DiscountUser(UserLoginID, "DiscountCredit", 1)
        End If
    End Function
    Private Sub DELETERECORDmESSGE()
        Dim IDReturnMovedt As String
        Dim IDReceivedt As String
        IDReturnMovedt = GetReturnNo()
        IDReceivedt = GetReceiNo()
        Dim Result As String
        Dim frmpas As FrmConfimPasswordPIN
        ' Nothing happens while the delete button is disabled. A blank TxtID only produces the
        ' select-document message.
        If Me.BtnDelete.Enabled = True Then
            If TxtID.Text <> "" Then
                ' The default button is the second one, No, so pressing Enter cancels the delete.
                Result = MessageBox.Show(Clsmain.GetMsg("DeleteDocN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign)
                If Result = System.Windows.Forms.DialogResult.Yes Then
                    ' Deletion is blocked while this invoice has any expense amount (amount plus
                    ' tax) recorded under type 9 in this branch.
                    If Clsmain.MaxAccount("Select sum(Amount+TaxAmountExp) As D from ExpensesPurchase_Sales where InvoiceID=" & Val(TxtID.Text) & " and BranchID=" & BranchID & " and TypeFrm=9") = 0 Then
                        ' Users without permission 581 must pass the PIN dialog. A P value of 0
                        ' from that dialog cancels the delete.
                        If ClsPer.HasPermission(PermissionString, 581) = False Then
                            frmpas = New FrmConfimPasswordPIN
                            frmpas.ShowDialog()
                            If frmpas.P = 0 Then
                                Exit Sub
                            End If
                        End If
                        DeleteRecord()
                    Else
                        MessageBox.Show(Clsmain.GetMsg("SelectExpee"), Clsmain.GetMsg("HeaderRepN"))
                    End If
                Else
                    Exit Sub
                End If
            Else
                MessageBox.Show(Clsmain.GetMsg("SelectDeleteDocN"), Clsmain.GetMsg("HeaderRepN"))
            End If
        End If
    End Sub
    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        DELETERECORDmESSGE()
    End Sub
    Private Sub DeleteRecord()
        Dim IDMovedt As String
        ' The journal move is looked up before the transaction opens, using document number,
        ' branch, financial period and type 9. It is still needed after commit for the balance
        ' update.
        IDMovedt = Clsmain.GetEnter10("ViewMovementsEntry", "MoveID", "DocNo", TxtInvoiceNo.Text, "BranchID", BranchID, "FinancialID", FinancialID, "GaneralType", 9).ToString
        Dim MyConnection As New SqlConnection
        MyConnection.ConnectionString = ModPointOfSales.SqlConstring
        If MyConnection.State = ConnectionState.Closed Then
            MyConnection.Open()
        End If
        Dim MyCommand As New SqlCommand
        MyCommand.Connection = MyConnection
        Dim MyTransaction As SqlTransaction
        ' The invoice delete and journal deletes share this transaction, so a failure in any of
        ' them rolls back all of them.
        MyTransaction = MyConnection.BeginTransaction
        MyCommand.Transaction = MyTransaction
        MyCommand.CommandType = CommandType.StoredProcedure
        Dim n As Integer
        Try
            MyCommand.Parameters.Clear()
            MyCommand.CommandText = "Delete_AllInvioces"
            MyCommand.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
            MyCommand.Parameters(0).Value = CInt(TxtID.Text)
            n = MyCommand.ExecuteNonQuery
            If IDMovedt <> "" Then
                ' A GetCountGaid result of "0" removes the whole journal move. Any other result
                ' removes only this document's detail lines, leaving the rest of the move in
                ' place.
                If Clsmain.GetCountGaid(IDMovedt, BranchID, FinancialID, TxtInvoiceNo.Text, 9) = "0" Then
                    MyCommand.Parameters.Clear()
                    MyCommand.CommandText = "Delete_MoveGaid"
                    MyCommand.Parameters.Add("@MoveID", SqlDbType.Int).Direction = ParameterDirection.Input
                    MyCommand.Parameters(0).Value = CInt(IDMovedt)
                    n = MyCommand.ExecuteNonQuery
                Else
                    MyCommand.Parameters.Clear()
                    MyCommand.CommandText = "Delete_MoveGaidDetail"
                    MyCommand.Parameters.Add("@MoveID", SqlDbType.Int).Direction = ParameterDirection.Input
                    MyCommand.Parameters.Add("@DocNo ", SqlDbType.Int).Direction = ParameterDirection.Input
                    MyCommand.Parameters.Add("@GT ", SqlDbType.Int).Direction = ParameterDirection.Input
                    MyCommand.Parameters(0).Value = CInt(IDMovedt)
                    MyCommand.Parameters(1).Value = TxtInvoiceNo.Text
                    MyCommand.Parameters(2).Value = 9
                    n = MyCommand.ExecuteNonQuery
                End If
            End If

            ' Everything after Commit runs outside the transaction. Logging, the list refresh and
            ' moving to the last record can fail without undoing the delete.
            MyTransaction.Commit()
            Clsmain.UPDATERECORDGAIDDEBITORCREDIT(IDMovedt)
            Clsmain.SaveAllTransferDoc("حذف فاتورة مبيعات", 16, 2, TxtInvoiceNo.Text, BranchID, Clsmain.GetDisNo(TxtNet.Text), 0, DGVINVOICE.Rows.Count, 0, DTInvoice.Text, "")
            Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", "9", LisNo, "", PermissionString)
            BTNLASTRECORD()
            Beep()
        Catch ex As Exception
            ' After Commit, the transaction's Connection is Nothing. An error in the post-commit
            ' steps therefore only shows its message, with no rollback attempt.
            If MyTransaction.Connection IsNot Nothing Then MyTransaction.Rollback()
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
        MyCommand.Dispose()
        MyConnection.Close()

    End Sub
End Class
