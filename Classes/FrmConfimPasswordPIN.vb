''' <summary>
''' Supervisor approval: P is 1 once the password kept in SettingSystem.PassWordUser is entered,
''' and stays 0 when the dialog is closed without it.
''' </summary>
Public Class FrmConfimPasswordPIN
    Inherits Form
    Public P As Integer = 0
    Private WithEvents TxtPassword As New TextBox With {.UseSystemPasswordChar = True, .Location = New Point(12, 12), .Width = 200}
    Private WithEvents BtnOk As New Button With {.Text = "OK", .Location = New Point(218, 10)}

    Public Sub New()
        Text = "PIN"
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        StartPosition = FormStartPosition.CenterParent
        ClientSize = New Size(305, 46)
        Controls.AddRange({TxtPassword, BtnOk})
        AcceptButton = BtnOk
    End Sub

    Private Sub BtnOk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnOk.Click
        If New ClsClasses().SupervisorPassword(TxtPassword.Text) Then
            P = 1
            Close()
        Else
            TxtPassword.Clear()
            TxtPassword.Focus()
        End If
    End Sub
End Class
