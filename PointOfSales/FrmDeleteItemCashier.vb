''' <summary>
''' Supervisor approval for a cashier without the delete permission: the password kept in
''' SettingSystem.PassWordUser sets DeleteDone to "1"; closing without it leaves DeleteDone empty.
''' </summary>
Public Class FrmDeleteItemCashier

    Private Sub FrmDeleteItemCashier_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        DeleteDone = ""
    End Sub

    Private Sub BtnOk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnOk.Click
        If New Classes.ClsClasses().SupervisorPassword(TxtPassword.Text) Then
            DeleteDone = "1"
            Me.Close()
        Else
            TxtPassword.Clear()
            TxtPassword.Focus()
        End If
    End Sub

    Private Sub TxtPassword_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TxtPassword.KeyUp
        If e.KeyCode = Keys.Enter Then BtnOk.PerformClick()
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub
End Class
