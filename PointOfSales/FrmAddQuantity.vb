''' <summary>
''' Asks the cashier for one number and hands it back in QtyNo: the quantity of the current line
''' (Ty 0) or its net amount (Ty 1). Escape or an empty box leaves QtyNo at "0".
''' </summary>
Public Class FrmAddQuantity
    Public Ty As Integer = 0

    Private Sub FrmAddQuantity_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        QtyNo = "0"
        If Ty = 1 Then LblTitle.Text = "Net" Else LblTitle.Text = "Quantity"
    End Sub

    Private Sub BtnOk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnOk.Click
        QtyNo = Val(TxtQty.Text).ToString
        Me.Close()
    End Sub

    Private Sub TxtQty_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TxtQty.KeyUp
        If e.KeyCode = Keys.Enter Then BtnOk.PerformClick()
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub
End Class
