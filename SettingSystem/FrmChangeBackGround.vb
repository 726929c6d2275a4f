''' <summary>
''' Lets the user choose a background image, previews it in PBImage, copies the file into an Images
''' folder under the startup path and saves the copy's full path as the "BG" value under the
''' application name. On load, the stored "BG" value is read back into the preview. Clicking the
''' preview opens the picker, and the default button puts back the built-in resource image. Enter
''' acts like Tab except on buttons, and Escape closes the form.
''' </summary>
Public Class FrmChangeBackGround
    Private Clsmain As New Classes.ClsClasses
    Private Sub FrmChangeBackGround_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Any failure here, such as a missing or unreadable file, is swallowed, so the preview
            ' stays as it was.
            PBImage.Image = Image.FromFile(Clsmain.GetRegValue(Clsmain.GetApplicationName, "BG"))
        Catch Ex As Exception

        End Try
    End Sub
  
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
            ' Enter on a button still clicks it.
            If Not TypeOf ActiveControl Is Button Then Return True
        End If
        If keyData = Keys.Escape Then
            Me.Close()
            Return True
        End If
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function
 
    Sub ChangeBachground()
        Try
            Dim Str, FileShortName, ShortFileName As String
           
            Str = "" : FileShortName = "" : ShortFileName = ""

            OpenFileDialog1.Filter = "JPEGFILES(*.jpg)|*.jpg |ALLFILES(*.*)|*.*"
            With OpenFileDialog1
                .FilterIndex = 1
                .Title = "SelectIamge"
                ' Cancelling returns before anything is copied or saved.
                If .ShowDialog() <> DialogResult.OK Then Exit Sub
                If Len(.FileName) > 0 Then
                    Dim OldImage As Image = PBImage.Image
                    PBImage.Image = Image.FromFile(OpenFileDialog1.FileName)
                    ' The old image is disposed only after the swap, so PBImage never holds a
                    ' disposed image.
                    If OldImage IsNot Nothing Then OldImage.Dispose()
                End If
          
            End With
            ' CopyFile needs the target folder to exist, so it is created first when missing.
            If System.IO.Directory.Exists(Application.StartupPath & "\" & "Images") Then

            Else
                System.IO.Directory.CreateDirectory(Application.StartupPath & "\" & "Images")
            End If

            ' The trailing separator makes CopyFile treat this as a folder, which must already exist;
            ' True overwrites a file of the same name.
            Str = IO.Path.Combine(Application.StartupPath, "Images") & IO.Path.DirectorySeparatorChar
            With New Scripting.FileSystemObject
                .CopyFile(OpenFileDialog1.FileName, Str, True)
            End With


            ' Splitting on the separators and keeping the last piece gives the bare file name, e.g.
            ' "C:\Pics\sky.jpg" gives "sky.jpg".
            Dim AR As Array = OpenFileDialog1.FileName.Split("\"c, IO.Path.DirectorySeparatorChar)
            For i As Integer = 0 To AR.Length - 1
                ' Only the last piece survives the loop.
                ShortFileName = AR(i)
            Next
            FileShortName = "\" & "Images" & "\" & ShortFileName
            ShortFileName = Str & ShortFileName

            ' The copy's path is stored, not the original's, e.g. the startup path plus
            ' "\Images\sky.jpg".
            Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName, "BG", ShortFileName)


        Catch Ex As Exception
            MsgBox(Ex.Message)
        End Try
    End Sub

    Private Sub BtnDefualt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDefualt.Click
        Try
            PBImage.Image = My.Resources.BgroundIn
            Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName, "BG", "")
        Catch Ex As Exception

        End Try
    End Sub

    Private Sub PBImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PBImage.Click
        ChangeBachground()
    End Sub
End Class
