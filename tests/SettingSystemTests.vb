Imports Xunit

''' <summary>
''' The setting jobs through their own forms: each test opens the form as the main window does,
''' fills its controls, saves and opens the form again to see the values loaded back. The settings
''' row and the e-mail texts are put back as they were.
''' </summary>
Public Class SettingSystemTests
    Inherits JobTest

    Private ReadOnly Clsmain As New Classes.ClsClasses
    ''' <summary>The picture the file dialog hands back when a test picks one.</summary>
    Private Picked As String
    ''' <summary>The ticks the file dialog has been open.</summary>
    Private DialogTicks As Integer
    ''' <summary>Whether the file dialog is answered with Cancel.</summary>
    Private PickCancelled As Boolean

    Public Overrides Sub Dispose()
        MyBase.Dispose()
        Exec("UPDATE SettingSystem SET TypeCardNo=@P0,StatsCardNo=@P0,DisPercent=@P0,MinAmount=@P0,DisPoint=@P0,CashierUnder=@P1,SendSMSCusto=@P0,LetterPoint=@P1,TypePayPoint=@P0,PassWordUser=@P1", 0, "")
        Exec("DELETE FROM SettingEmailInvoice WHERE ID=@P0", 1)
    End Sub

    ''' <summary>Answers the file dialog with the picture in Picked, through its Open button as a user picks it.</summary>
    Protected Overrides Sub AnswerForm(F As Form)
        If F.GetType().Name.Contains("Dialog") AndAlso Picked IsNot Nothing Then
            ' Mono closes a file dialog whose DialogResult is set as cancelled, and hangs when it closes
            ' before its thread has made the folder's thumbnails: Open is pressed after about a second.
            DialogTicks += 1
            If DialogTicks Mod 20 = 0 Then CType(If(PickCancelled, F.CancelButton, F.AcceptButton), Button).PerformClick()
        End If
    End Sub

    ''' <summary>Raises a control's event as the user's click on it or leaving it does.</summary>
    Private Shared Sub Raise(Ctl As Control, Method As String)
        GetType(Control).GetMethod(Method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Ctl, {EventArgs.Empty})
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' A picture in a folder of its own, where the file dialog opens: Mono's dialog lists the folder on a
    ''' thread that ends the test run when the dialog closes first, as it may in a large folder.
    ''' </summary>
    Private Shared Function Picture(Name As String, Size As Integer) As String
        Dim P = IO.Path.Combine(IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), "ErpTestPictures")).FullName, Name)
        Using B As New Bitmap(Size, Size)
            B.Save(P, Imaging.ImageFormat.Jpeg)
        End Using
        Return P
    End Function

    <Fact>
    Public Sub BackgroundIsPickedSavedAndShownAgainThenReset()
        Picked = Picture("SettingBackground.jpg", 37)
        Dim F = Open(Of SettingSystem.FrmChangeBackGround)()
        F.OpenFileDialog1.FileName = Picked
        Raise(F.PBImage, "OnClick")
        Dim Copy = Clsmain.GetRegValue(Clsmain.GetApplicationName, "BG")
        Assert.True(IO.File.Exists(Copy), Copy)
        Assert.Equal(37, Open(Of SettingSystem.FrmChangeBackGround)().PBImage.Image.Width)
        ' Default: the setting is emptied and the built-in picture shows.
        Click(F, "BtnDefualt")
        Assert.Equal("", Clsmain.GetRegValue(Clsmain.GetApplicationName, "BG"))
        Assert.Equal(SettingSystem.My.Resources.BgroundIn.Width, Open(Of SettingSystem.FrmChangeBackGround)().PBImage.Image.Width)
        IO.File.Delete(Copy)
    End Sub

    <Fact>
    Public Sub DiscountCardSettingsAreSavedAndLoadedBack()
        Dim F = Open(Of SettingSystem.FrmDiscountCards)()
        F.DUTypeCard.SelectedIndex = 1
        F.TxtPer.Text = "7.5"
        F.TxtAmount.Text = "120.126"
        F.TxtPointNo.Text = "3"
        F.ChSMSSend.Checked = True
        F.TxtLetter.Text = "Points earned"
        F.TxtCloseOrder.Text = "Thank you"
        F.DuTypePayPoint.SelectedIndex = 2
        F.TxtPassword.Text = "4321"
        Click(F, "BtnSave")
        Assert.True(F.IsDisposed)
        Assert.Equal(7.5, CDbl(Scalar("SELECT DisPercent FROM SettingSystem")))
        Dim G = Open(Of SettingSystem.FrmDiscountCards)()
        Assert.Equal(1, G.DUTypeCard.SelectedIndex)
        Assert.Equal("7.5", G.TxtPer.Text)
        Assert.Equal("120.13", G.TxtAmount.Text)
        Assert.Equal("3", G.TxtPointNo.Text)
        Assert.True(G.ChSMSSend.Checked)
        Assert.Equal("Points earned", G.TxtLetter.Text)
        Assert.Equal("Thank you", G.TxtCloseOrder.Text)
        Assert.Equal(2, G.DuTypePayPoint.SelectedIndex)
        Assert.Equal("4321", G.TxtPassword.Text)
        ' A percentage over 100 is set back to 0 when the box is left.
        G.TxtPer.Text = "150"
        Raise(G.TxtPer, "OnLeave")
        Assert.Equal("0", G.TxtPer.Text)
    End Sub

    <Fact>
    Public Sub CustomerDisplaySettingsAreSavedAndLoadedBack()
        Dim F = Open(Of SettingSystem.FrmDisplayCustomer)()
        F.txtHeader.Text = "Welcome"
        F.ComboBox1.SelectedIndex = 1
        F.ComboBox2.SelectedIndex = 2
        F.rdoOdd.Checked = True
        F.rdo7.Checked = True
        F.rdo2.Checked = True
        F.rdoRTS.Checked = True
        Dim Port = F.ComboBox1.Text, Speed = F.ComboBox2.Text
        Click(F, "BtnSave")
        Assert.True(F.IsDisposed)
        Dim Reg = Function(Key As String) Clsmain.GetRegValue(Clsmain.GetApplicationName, Key)
        Assert.Equal({"Welcome", Port, Speed, "rdoOdd", "rdo7", "rdo2", "rdoRTS"},
                     {Reg("ZMSGWelcome"), Reg("ZPortNo"), Reg("ZSpeed"), Reg("ZParityNo"), Reg("ZDataBit"), Reg("ZStopBit"), Reg("ZHandShaking")})
        Dim G = Open(Of SettingSystem.FrmDisplayCustomer)()
        Assert.Equal("Welcome", G.txtHeader.Text)
        Assert.Equal(Port, G.ComboBox1.Text)
        Assert.Equal(Speed, G.ComboBox2.Text)
        Assert.True(G.rdoOdd.Checked AndAlso G.rdo7.Checked AndAlso G.rdo2.Checked AndAlso G.rdoRTS.Checked)
    End Sub

    <Fact>
    Public Sub InvoiceEmailTextsAndImageAreSavedAndLoadedBack()
        Exec("DELETE FROM SettingEmailInvoice WHERE ID=@P0", 1)
        Picked = Picture("SettingEmail.jpg", 21)
        Dim F = Open(Of SettingSystem.FrmSettingEmail)()
        F.TxtNameArb.Text = "Arabic text"
        F.TxtNameEng.Text = "English text"
        F.OpenFileDialog1.FileName = Picked
        Click(F, "BtnSave")
        Assert.True(F.IsDisposed)
        Dim Title = CType(Clsmain.GetEmailTritle(), Object())
        Assert.Equal({"Arabic text", "English text"}, {Title(1), Title(2)})
        Dim G = Open(Of SettingSystem.FrmSettingEmail)()
        Assert.Equal("English text", G.TxtNameEng.Text)
        Assert.Equal(21, G.PCBLog.Image.Width)
        ' Edit: new texts, the image cleared.
        G.TxtNameEng.Text = "Edited"
        Click(G, "BtnClear")
        Click(G, "BtnSave")
        Assert.True(G.IsDisposed)
        Assert.Equal(1, Count("SettingEmailInvoice"))
        Assert.Equal("Edited", CStr(Scalar("SELECT DetailEng FROM SettingEmailInvoice")))
        Assert.IsType(Of DBNull)(Scalar("SELECT BGImage FROM SettingEmailInvoice"))
        Assert.Null(Open(Of SettingSystem.FrmSettingEmail)().PCBLog.Image)
    End Sub

    <Fact>
    Public Sub CancelledBackgroundPickKeepsTheDefault()
        Picked = Picture("SettingBackground.jpg", 37)
        Dim F = Open(Of SettingSystem.FrmChangeBackGround)()
        F.OpenFileDialog1.FileName = Picked
        Raise(F.PBImage, "OnClick")
        Dim Copy = Clsmain.GetRegValue(Clsmain.GetApplicationName, "BG")
        Click(F, "BtnDefualt")
        ' The picture is clicked again and the dialog cancelled: the default stays.
        PickCancelled = True
        Raise(F.PBImage, "OnClick")
        Assert.Equal("", Clsmain.GetRegValue(Clsmain.GetApplicationName, "BG"))
        IO.File.Delete(Copy)
    End Sub

    <Fact>
    Public Sub EmailImageOverOneMegabyteIsNotStored()
        Exec("DELETE FROM SettingEmailInvoice WHERE ID=@P0", 1)
        Picked = IO.Path.Combine(IO.Path.GetDirectoryName(Picture("SettingEmail.jpg", 21)), "SettingEmailLarge.jpg")
        Using B As New Bitmap(600, 600)
            B.Save(Picked, Imaging.ImageFormat.Bmp)
        End Using
        Dim F = Open(Of SettingSystem.FrmSettingEmail)()
        F.OpenFileDialog1.FileName = Picked
        Raise(F.PCBLog, "OnClick")
        Click(F, "BtnSave")
        Assert.IsType(Of DBNull)(Scalar("SELECT BGImage FROM SettingEmailInvoice"))
        IO.File.Delete(IO.Path.Combine(Application.StartupPath, "Images", "SettingEmailLarge.jpg"))
        IO.File.Delete(Picked)
    End Sub
End Class
