Imports System.Data.SqlClient
''' <summary>
''' Payment split of a sales invoice: the booking payment dialog, reading the invoice's own saved
''' payment row (FrmValue 1) when it is opened on a saved invoice.
''' </summary>
Public Class FrmPaymentInvoice
    Inherits FrmPaymentInvoiceBooking
    Public BookIDP As String = "0"

    Private Sub FrmPaymentInvoice_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ' With no invoice code there is no saved payment row to look up, so the fields keep the
        ' values they had when the form opened.
        If InvoiceNoP.ToString = "" Then Exit Sub
        ' Any failure while connecting or reading is swallowed, so the form still opens, with
        ' whatever fields were filled before the error.
        Try
            Using Cn As New SqlConnection(SqlConstring)
                Cn.Open()
                Dim Cmd As New SqlCommand("Select * from AllInvoicesDetailsPayment where BranchID=@BranchID and FinancialID=@FinancialID and InvoiceCode=@InvoiceCode and FrmValue=1", Cn)
                Cmd.Parameters.AddWithValue("@BranchID", BranchID)
                Cmd.Parameters.AddWithValue("@FinancialID", FinancialID)
                Cmd.Parameters.AddWithValue("@InvoiceCode", InvoiceNoP)
                Using Rd As SqlDataReader = Cmd.ExecuteReader
                    ' Only the first matching row is read.
                    If Rd.Read Then
                        ' Val turns an empty or non-numeric value into 0 before rounding to two
                        ' places, e.g. 10.126 gives 10.13.
                        TxtAmoutBank.Text = Math.Round(Val(Rd("AmountVBank").ToString), 2)
                        TxtAmountCash.Text = Math.Round(Val(Rd("AmountCash").ToString), 2)
                        TxtCommAmount.Text = Math.Round(Val(Rd("ComissCard").ToString), 2)
                        TxtCashNotes.Text = Rd("AmountCashNote").ToString
                        TxtVisaNote.Text = Rd("AmountVBankNote").ToString
                        ' An empty id becomes 0.
                        ListTypeCard.SelectedValue = CInt(Val(Rd("BankCardTypeID").ToString))
                        ListFund.SelectedValue = CInt(Val(Rd("AccCheckID").ToString))
                        ' Called only after every field is filled, so PaymnetAmount works from the
                        ' saved values.
                        PaymnetAmount()
                    End If
                End Using
            End Using
        Catch ex As Exception
        End Try
    End Sub
End Class
