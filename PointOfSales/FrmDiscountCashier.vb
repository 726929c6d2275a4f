''' <summary>
''' Discount percentage for a cashier whose discount box is locked. Up to the user's own limit for
''' the invoice type (TypeIn: 0 cash, 1 credit) it is taken as entered; above it the supervisor
''' password of SettingSystem.PassWordUser is needed. DisPer stays "0" when nothing is approved.
''' </summary>
Public Class FrmDiscountCashier
    Dim Clsmain As New Classes.ClsClasses
    Public TypeIn As Integer = 0
    Public DisPer As String = "0"

    Private Sub BtnOk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnOk.Click
        Dim Limit As String
        If TypeIn = 0 Then
            Limit = Clsmain.DiscountUser(UserLoginID, "DiscountCash", 0)
        Else
            Limit = Clsmain.DiscountUser(UserLoginID, "DiscountCredit", 1)
        End If
        If Val(TxtDiscount.Text) > Val(Limit) Then
            If Not Clsmain.SupervisorPassword(TxtPassword.Text) Then
                MessageBox.Show(Clsmain.GetMsg("DiscountNoN") & Val(Limit), Clsmain.GetMsg("HeaderRepN"))
                TxtPassword.Focus()
                Exit Sub
            End If
        End If
        DisPer = Val(TxtDiscount.Text).ToString
        Me.Close()
    End Sub

    Private Sub Txt_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TxtDiscount.KeyUp, TxtPassword.KeyUp
        If e.KeyCode = Keys.Enter Then BtnOk.PerformClick()
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub
End Class
