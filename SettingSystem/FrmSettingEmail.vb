' Edits the SettingEmailInvoice table: Arabic and English detail text plus an optional background
' image. On load, ShowDataEmail fills the two text boxes from the first row it reads, then
' SHOWPHOTO puts that image into PCBLog. OpenFileDialog1.FileName is shared state between the
' picker, the clear actions and the save: "" means no image was picked, "-1" means the image
' should be cleared, and any other value is a path that is read from disk on save. SAVERECORD
' inserts a row with ID 1 when the ID lookup returns an empty string and otherwise updates that
' row; the form closes only after a row is written.
Imports System.Data.SqlClient
Imports System.IO
Imports Scripting
Imports System.Globalization
Public Class FrmSettingEmail
    Dim Clsmain As New Classes.ClsClasses
    Dim BasicData As New BasicData.ClsBasicData
    ''' <summary>
    ''' ShowDataEmail shows its own errors; this handler silently drops anything that still escapes.
    ''' </summary>
    Private Sub FrmSettingEmail_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ShowDataEmail()
        Catch ex As Exception

        End Try
    End Sub
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Enter moves focus like Tab. Other keys go on to normal processing.
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
            ' Enter on a button still clicks it.
            If Not TypeOf ActiveControl Is Button Then Return True
        End If
        ' F8 marks the image for clearing, the same as BtnClear; saving then writes a null
        ' BGImage.
        If keyData = Keys.F8 Then
            OpenFileDialog1.FileName = "-1"
            PCBLog.Image = Nothing
        End If
        ' F5 saves only while BtnSave is enabled, so a disabled button also disables the shortcut;
        ' the key is still passed on to base processing below.
        If keyData = Keys.F5 Then
            If BtnSave.Enabled = True Then
                BTNSAVEANDUPDATERECORD()
            Else

            End If
        End If
        If keyData = Keys.Escape Then
            If BtnExit.Enabled = True Then
                Me.Close()

            Else

            End If
        End If
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    Private Sub BTNSAVEANDUPDATERECORD()

        Call SAVERECORD()
    End Sub
    ''' <summary>
    ''' Opens its own connection for each save. The outer Try drops errors from the ID lookup or
    ''' from opening the connection without any message, while the inner Try shows errors from
    ''' building or running the command.
    ''' </summary>
    Private Sub SAVERECORD()
        Try
            Dim GetIdFromQuery As String = Clsmain.GetEnter2("SettingEmailInvoice", "ID")
            Dim cmd As New SqlCommand
            Dim CNN As New SqlConnection
            Dim rowAffected As Integer
            CNN.ConnectionString = SqlConstring
            CNN.Open()
            cmd.Connection = CNN
            cmd.CommandType = CommandType.Text
            Try
                cmd.Parameters.Clear()
                ' An empty lookup result means there is no row yet, so a row is created with the
                ' fixed ID 1.
                If GetIdFromQuery = "" Then
                    cmd.CommandText = "INSERT INTO SettingEmailInvoice (ID,DetailArb,DetailEng,BGImage)VALUES(@ID,@DetailArb,@DetailEng,@BGImage)"

                    cmd.Parameters.Add("@ID", SqlDbType.Int).Direction = ParameterDirection.Input
                    cmd.Parameters.Add("@DetailArb", SqlDbType.NText).Direction = ParameterDirection.Input
                    cmd.Parameters.Add("@DetailEng", SqlDbType.NText).Direction = ParameterDirection.Input
                    cmd.Parameters.Add("@BGImage", SqlDbType.Image).Direction = ParameterDirection.Input

                    cmd.Parameters(0).Value = 1
                    cmd.Parameters(1).Value = TxtNameArb.Text
                    cmd.Parameters(2).Value = TxtNameEng.Text

                    ' Three image cases: no pick ("") and clear ("-1") both store null, and any
                    ' other value is read from disk as the new image.
                    If OpenFileDialog1.FileName <> "" Then
                        If OpenFileDialog1.FileName <> "-1" Then
                            Dim FS As New System.IO.FileStream(OpenFileDialog1.FileName, System.IO.FileMode.Open, System.IO.FileAccess.Read)
                            Dim BR As New System.IO.BinaryReader(FS)
                            Try
                                ' VB array bounds are inclusive, so an upper bound of Length - 1
                                ' gives exactly Length bytes; for example, a 2048-byte file gives
                                ' indices 0 to 2047.
                                Dim Imgdata() As Byte = New Byte(CInt(FS.Length - 1)) {}
                                BR.Read(Imgdata, 0, CInt(FS.Length))
                                cmd.Parameters(3).Value = Imgdata
                            Finally
                                BR.Close()
                            End Try
                        Else
                            cmd.Parameters(3).Value = DBNull.Value
                        End If
                    Else
                        cmd.Parameters(3).Value = DBNull.Value
                    End If
                    rowAffected = cmd.ExecuteNonQuery
                Else

                    ' In the update branch, an empty FileName means no image was picked since
                    ' load, so the shorter UPDATE below leaves BGImage unchanged; "-1" writes
                    ' null, and a path replaces the image.
                    If OpenFileDialog1.FileName <> "" Then
                        cmd.CommandText = "UPDATE SettingEmailInvoice SET DetailArb=@DetailArb,DetailEng=@DetailEng,BGImage=@BGImage WHERE  ID=@ID"


                        cmd.Parameters.Add("@ID", SqlDbType.Int).Direction = ParameterDirection.Input

                        cmd.Parameters.Add("@DetailArb", SqlDbType.NText).Direction = ParameterDirection.Input
                        cmd.Parameters.Add("@DetailEng", SqlDbType.NText).Direction = ParameterDirection.Input
                        cmd.Parameters.Add("@BGImage", SqlDbType.Image).Direction = ParameterDirection.Input
                        ' The ID from the lookup is used as the WHERE key, so only the existing
                        ' row changes.
                        cmd.Parameters(0).Value = GetIdFromQuery
                        cmd.Parameters(1).Value = TxtNameArb.Text
                        cmd.Parameters(2).Value = TxtNameEng.Text
                        If OpenFileDialog1.FileName <> "-1" Then
                            Dim FS2 As New System.IO.FileStream(OpenFileDialog1.FileName, System.IO.FileMode.Open, System.IO.FileAccess.Read)
                            Dim BR2 As New System.IO.BinaryReader(FS2)
                            Try
                                Dim imgData2() As Byte = New Byte(CInt(FS2.Length - 1)) {}
                                BR2.Read(imgData2, 0, CInt(FS2.Length))
                                cmd.Parameters(3).Value = imgData2
                            Finally
                                BR2.Close()
                            End Try
                        Else

                            cmd.Parameters(3).Value = DBNull.Value
                        End If

                        rowAffected = cmd.ExecuteNonQuery
                    Else
                        ' This statement does not touch BGImage, so the stored image survives
                        ' edits to the text only.
                        cmd.CommandText = "UPDATE SettingEmailInvoice SET DetailArb=@DetailArb,DetailEng=@DetailEng WHERE  ID=@ID"


                        cmd.Parameters.Add("@ID", SqlDbType.Int).Direction = ParameterDirection.Input

                        cmd.Parameters.Add("@DetailArb", SqlDbType.NText).Direction = ParameterDirection.Input
                        cmd.Parameters.Add("@DetailEng", SqlDbType.NText).Direction = ParameterDirection.Input
                        cmd.Parameters(0).Value = GetIdFromQuery
                        cmd.Parameters(1).Value = TxtNameArb.Text
                        cmd.Parameters(2).Value = TxtNameEng.Text
                        rowAffected = cmd.ExecuteNonQuery
                    End If

                End If
                ' The form closes only when a row was written; any failure leaves it open and shows
                ' the error.
                If rowAffected > 0 Then
                    Me.Close()
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try

            ' This is reached even when the command fails, because the inner Catch handles the
            ' error, so the command and the connection are released either way.
            cmd.Dispose()
            CNN.Close()
        Catch ex As Exception

        End Try


    End Sub
    ''' <summary>
    ''' ExecuteScalar returns the first column of the first row. Called only from ShowDataEmail;
    ''' a missing row or a null image clears the preview.
    ''' </summary>
    Private Sub SHOWPHOTO()
        Dim cn As New System.Data.SqlClient.SqlConnection
        cn.ConnectionString = SqlConstring
        Dim sql As String = "SELECT BGImage FROM SettingEmailInvoice"
        If cn.State = ConnectionState.Open Then cn.Close()
        cn.Open()
        Try
            Dim cmd As New SqlClient.SqlCommand(sql, cn)
            Dim MyData() As Byte
            ' TryCast gives Nothing both when no row exists and when BGImage is DBNull, and both
            ' cases clear the preview below.
            MyData = TryCast(cmd.ExecuteScalar, Byte())
            If MyData IsNot Nothing AndAlso MyData.Length > 0 Then
                Dim ms As New System.IO.MemoryStream(MyData, True)
                ms.Write(MyData, 0, MyData.Length)
                ms.Position = 0
                ' GDI+ needs a Bitmap's source stream to stay open for the Bitmap's lifetime, so
                ' the image is copied into a new Bitmap before the stream is closed.
                Using src As New System.Drawing.Bitmap(ms)
                    PCBLog.Image = New System.Drawing.Bitmap(src)
                End Using
                ms.Close()
            Else
                PCBLog.Image = Nothing
            End If
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click

        Call BTNSAVEANDUPDATERECORD()
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click

        Me.Close()
    End Sub

    ''' <summary>
    ''' Reads only the first row returned and declares no return value; callers use it only for its
    ''' side effects on the form.
    ''' </summary>
    Function ShowDataEmail()
        Dim cnString = New SqlConnection
        Try

            cnString.ConnectionString = SqlConstring
            Dim cmdstring = New SqlCommand
            cmdstring.Connection = cnString
            cnString.Open()
            cmdstring.CommandText = "select * from SettingEmailInvoice"


            Dim _reader = cmdstring.ExecuteReader
            If (_reader.Read) Then
                Me.TxtNameArb.Text = _reader.Item("DetailArb").ToString
                Me.TxtNameEng.Text = _reader.Item("DetailEng").ToString
            End If
            _reader.Close()
            cnString.Close()
            ' SHOWPHOTO opens a separate connection after this one is closed; any exception it
            ' raises is shown by the Catch below.
            SHOWPHOTO()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            ' Closing again is harmless when the connection is already closed, and it covers the
            ' path where Open or the reader failed.
            cnString.Close()
        End Try

    End Function

    ''' <summary>
    ''' Picks an image, previews it, copies it into an Images folder under the startup path, and
    ''' leaves the relative path in TxtImageLog. FileName stays set so that SAVERECORD reads the
    ''' original file.
    ''' </summary>
    Private Sub PCBLog_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PCBLog.Click
        Try
            Dim imgpath As String = ""
            With OpenFileDialog1
                .Filter = "JPEGFILES(*.jpg)|*.jpg |ALLFILES(*.*)|*.*"
                .FilterIndex = 1
                .Title = Clsmain.GetMsg("SelectImageN")
                ' Cancelling leaves FileName unchanged, so an earlier pick or clear still applies
                ' on save.
                If .ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
                If Len(.FileName) > 0 Then
                    PCBLog.Image = LoadImageCopy(OpenFileDialog1.FileName)
                    TxtImageLog.Text = OpenFileDialog1.FileName
                End If

                If Directory.Exists(Application.StartupPath & "\Images") Then
                Else
                    Directory.CreateDirectory(Application.StartupPath & "\Images")
                End If
                Dim NewFolder As String = Application.StartupPath & "\Images\"
                Dim fso As New FileSystemObjectClass
                ' The file is copied into the folder under its own name; True overwrites an
                ' existing file with that name.
                fso.CopyFile(TxtImageLog.Text, NewFolder, True)
                fso = Nothing
                ' The loop keeps the last segment of the path, which is the file name. For
                ' example, C:\pics\logo.jpg gives logo.jpg and an imgpath of \Images\logo.jpg.
                Dim strFolderArray() As String = TxtImageLog.Text.Split("\")
                Dim x As Integer
                Dim str As String = ""
                For x = 0 To strFolderArray.Length - 1
                    str = strFolderArray(x)
                Next
                TxtImageLog.Text = str
                imgpath = "\Images\" & str

                If System.IO.File.Exists(Application.StartupPath & "\Images\" & TxtImageLog.Text) Then
                    PCBLog.Image = LoadImageCopy(NewFolder & TxtImageLog.Text)
                End If
                Dim lfile As New IO.FileInfo(.FileName)
                ' Files over 1,048,576 bytes are rejected by clearing the preview and setting
                ' FileName to "". On save, an insert then stores null and an update keeps the
                ' existing image, but the copy already made in Images stays on disk.
                If lfile.Length > 1024 * 1024 Then
                    PCBLog.Image = Nothing
                    .FileName = ""
                    MessageBox.Show(Clsmain.GetMsg("SelectImage"), Clsmain.GetMsg("HeaderRep"))
                End If

                str = NewFolder & str
                TxtImageLog.Text = imgpath
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The image is copied into a new Bitmap so that both Usings can dispose the stream and the
    ''' file is not locked. This lets the Images copy be overwritten on a later pick.
    ''' </summary>
    Private Function LoadImageCopy(ByVal path As String) As System.Drawing.Image
        Using fs As New System.IO.FileStream(path, System.IO.FileMode.Open, System.IO.FileAccess.Read)
            Using img As System.Drawing.Image = System.Drawing.Image.FromStream(fs)
                Return New System.Drawing.Bitmap(img)
            End Using
        End Using
    End Function
    ''' <summary>
    ''' Switches the system input language to the one for the given culture name. Callers wrap it in
    ''' Try, so an unknown culture or a missing input language is ignored.
    ''' </summary>
    Sub SetKeyboardLanguage(ByVal culName As String)
        Dim ci As CultureInfo = New CultureInfo(culName)
        Dim lang As InputLanguage = InputLanguage.FromCulture(ci)
        InputLanguage.CurrentInputLanguage = lang
    End Sub
    Private Sub TxtNameArb_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtNameArb.GotFocus
        Try
            ' Focusing the Arabic field switches the keyboard to Arabic; a failure leaves the
            ' current layout in place.
            SetKeyboardLanguage("ar-SA")
        Catch ex As Exception

        End Try

    End Sub

    Private Sub TxtNameEng_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtNameEng.GotFocus
        Try
            ' Focusing the English field switches the keyboard back to English.
            SetKeyboardLanguage("en")
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Marks the image for clearing, the same as F8; nothing is written until the next save.
    ''' </summary>
    Private Sub BtnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClear.Click
        OpenFileDialog1.FileName = "-1"
        PCBLog.Image = Nothing
    End Sub

    Private Sub TxtNameArb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtNameArb.TextChanged

    End Sub
End Class
