' Recalculates a cashier's return-sales invoice totals from the rows of DGVINVOICE into the form's
' text boxes, saves the invoice, and deletes a saved invoice. Saving stamps the current time and
' date, then calls SaveRecord only when Validations passes and the grid has rows. Deleting uses
' TxtID, TxtInvoiceNo, BranchID and FinancialID to remove the invoice and any linked journal
' movement in one transaction.
Imports System.Data.SqlClient
Partial Public Class FrmReturnSalesInvoicesCashier
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each running sum lives in its text box as text and is re-read with Val on every row, so all
    ''' boxes are reset to "0" first.
    ''' </summary>
    Private Sub SUMTotal()

        TxtTotals.Text = "0"
        TxtDiscountAmount.Text = "0"
        TxtTaxTotal.Text = "0"
        TxtNet.Text = "0"
        TxtQtyTotal.Text = "0"
        TxtVat0.Text = "0"
        TxtVat1.Text = "0"
        Dim TotalAcount As String = "0"
        Dim TotalAcount1 As String = "0"
        For Each Rows As DataGridViewRow In DGVINVOICE.Rows
            TxtTotals.Text = Val(Rows.Cells("Quantity").Value) * Val(Rows.Cells("Price").Value) + Val(TxtTotals.Text)
            TxtDiscountAmount.Text = Val(Rows.Cells("DiscountDetails").Value) + Val(TxtDiscountAmount.Text)
            TxtTaxTotal.Text = Val(Rows.Cells("TaxDetails").Value) + Val(TxtTaxTotal.Text)
            TxtNet.Text = Val(Rows.Cells("NetDetails").Value) + Val(TxtNet.Text)
            TxtQtyTotal.Text = Val(Rows.Cells("Quantity").Value) + Val(TxtQtyTotal.Text)
            ' Rows whose StatsTax is 0 add their gross to TxtVat0 and the rest to TxtVat1;
            ' TotalAcount1 keeps the taxable gross less row discounts, which is the base for the
            ' tax percentage.
            If Val(Rows.Cells("StatsTax").Value) = 0 Then

                TotalAcount = Val(TotalAcount) + Val(Rows.Cells("Quantity").Value) * Val(Rows.Cells("Price").Value) - Val(Rows.Cells("DiscountDetails").Value)
                TxtVat0.Text = Val(TxtVat0.Text) + Val(Rows.Cells("Quantity").Value) * Val(Rows.Cells("Price").Value)
            Else

                TotalAcount1 = Val(TotalAcount1) + Val(Rows.Cells("Quantity").Value) * Val(Rows.Cells("Price").Value) - Val(Rows.Cells("DiscountDetails").Value)
                TxtVat1.Text = Val(TxtVat1.Text) + Val(Rows.Cells("Quantity").Value) * Val(Rows.Cells("Price").Value)
            End If
        Next
        ' The zero check keeps an empty or zero-priced grid from dividing by zero. Example: totals
        ' 200 and discount 10 give 5 percent.
        If Val(TxtTotals.Text) = 0 Then
            TxtDiscountPer.Text = 0
        Else
            TxtDiscountPer.Text = Math.Round(Val(TxtDiscountAmount.Text) * 100 / Val(TxtTotals.Text), 2)
        End If
        ' Example: a taxable gross of 100 with a discount of 10 gives a base of 90, and a tax of
        ' 13.5 gives 15.0, rounded to one decimal.
        If Val(TotalAcount1) = 0 Then
            TxtTaxPer.Text = 0
        Else
            TxtTaxPer.Text = Math.Round(Val(TxtTaxTotal.Text) * 100 / Val(TotalAcount1), 1)

        End If
        ' The display formatting comes last because both percentages above read the unformatted
        ' sums.
        TxtQtyTotal.Text = Clsmain.GetDis(CStr(Math.Round(Val(TxtQtyTotal.Text), 2)))
        TxtTotals.Text = Clsmain.GetDis(CStr(Math.Round(Val(TxtTotals.Text), 2)))
        TxtDiscountAmount.Text = Math.Round(Val(TxtDiscountAmount.Text), 2)
        TxtTaxTotal.Text = Clsmain.GetDis(CStr(Math.Round(Val(TxtTaxTotal.Text), 2)))
        TxtNet.Text = Clsmain.GetDis(CStr(Math.Round(Val(TxtNet.Text), 2)))

    End Sub

    Private Sub BtnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()
    End Sub

    Private Sub BTNSAVEANDUPDATERECORD()
        ' The time and date are refreshed before validation, so the saved record carries the
        ' moment of saving.
        TxtTime.Text = Format(Now(), "HH:mm")
        DTInvoice.Text = Format(Now(), "yyyy/MM/dd")

        If Validations() = True Then
            If DGVINVOICE.Rows.Count > 0 Then
                SaveRecord()

            End If

        End If
    End Sub

    Private Sub DeleteRecord()

        Dim SqlCon As New SqlConnection
        SqlCon.ConnectionString = SqlConstring
        If SqlCon.State = ConnectionState.Closed Then
            SqlCon.Open()
        End If
        Dim SqlCmd As New SqlCommand
        SqlCmd.Connection = SqlCon

        ' Both stored procedures run on this transaction, so the invoice and its journal movement
        ' are removed together or not at all.
        Dim st As SqlTransaction = SqlCon.BeginTransaction
        SqlCmd.Transaction = st
        SqlCmd.CommandType = CommandType.StoredProcedure
        Dim X As Integer
        Try
            SqlCmd.Parameters.Clear()
            SqlCmd.CommandText = "Delete_AllInvioces"
            Dim Parameter1 As SqlParameter = SqlCmd.Parameters.Add("@InvoiceCode", SqlDbType.Int)
            Parameter1.Direction = ParameterDirection.Input
            SqlCmd.Parameters(0).Value = CInt(TxtID.Text)
            X = SqlCmd.ExecuteNonQuery

            ' The journal movement is looked up by document number, branch, financial year and
            ' type 10. The lookup runs again below to get the MoveID for the delete.
            If Clsmain.GetEnter10("ViewMovementsEntry", "MoveID", "DocNo", TxtInvoiceNo.Text, "BranchID", BranchID,
                               "FinancialID", FinancialID, "GaneralType", 10).ToString <> "" Then
                SqlCmd.Parameters.Clear()
                SqlCmd.CommandText = "Delete_MoveGaid"
                Dim Parameter2 As SqlParameter = SqlCmd.Parameters.Add("@MoveID", SqlDbType.Int)
                Parameter2.Direction = ParameterDirection.Input
                SqlCmd.Parameters(0).Value = CInt(Clsmain.GetEnter10("ViewMovementsEntry", "MoveID", "DocNo", TxtInvoiceNo.Text, "BranchID", BranchID,
                                   "FinancialID", FinancialID, "GaneralType", 10))
                X = SqlCmd.ExecuteNonQuery
            End If
            st.Commit()
            ' The deletion is logged only after the commit succeeds. Any exception before it rolls
            ' back with a message, no log and no beep.
            Clsmain.SaveAllTransfer("حذف فاتوره مردود المبيعات", 17, 2, TxtInvoiceNo.Text, BranchID)

            Beep()

        Catch ex As Exception
            ' After a commit, the transaction's Connection is Nothing. If the log call throws
            ' after the commit, no rollback is attempted and only the message appears.
            If st.Connection IsNot Nothing Then st.Rollback()
            MessageBox.Show(ex.Message, Clsmain.GetMsg("HeaderRepN"))
        End Try
        ' The catch does not rethrow, so the command and connection are released on both success
        ' and failure.
        SqlCmd.Dispose()
        SqlCon.Close()
    End Sub

End Class
