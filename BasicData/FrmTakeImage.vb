''' <summary>
''' Takes an item's picture for FrmItems and leaves its file in FileNameImage ("" when none). No
''' camera is driven here: the picture is taken from a file.
''' </summary>
Public Class FrmTakeImage
    Dim FileR As String = ""

    Private Sub FrmTakeImage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If currentLanguage = "en-Us" Then Me.RightToLeft = Windows.Forms.RightToLeft.No
        FileNameImage = ""
    End Sub

    Private Sub BtnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrowse.Click
        Dim Op As New OpenFileDialog
        Op.Filter = "Images|*.jpg;*.jpeg;*.png;*.bmp;*.gif"
        If Op.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        FileR = Op.FileName
        PBImage.ImageLocation = FileR
    End Sub

    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        FileNameImage = FileR
        Me.Close()
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
End Class
