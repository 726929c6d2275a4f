' Edits a welcome message and serial-port settings (port, speed, parity, data bits, stop bits,
' handshaking) that are kept as per-application stored values. Load reads each value and restores
' the text box, combo boxes and radio buttons. Save writes them back and closes the form. Each
' radio button's Name is itself the stored value, so loading checks the button whose name matches
' and saving stores the checked button's name. Errors in either step are silently swallowed.
Imports Classes
Public Class FrmDisplayCustomer

    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' These hold radio button names from Load until BtnSave_Click, so a group with no checked
    ''' button writes back the value that was loaded.
    ''' </summary>
    Dim ParityNo As String
    Dim DataBit As String
    Dim StopBit As String
    Dim HandShaking As String
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        Try
            Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName, "ZMSGWelcome", txtHeader.Text.Trim)
            Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName, "ZPortNo", ComboBox1.Text.Trim)
            Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName, "ZSpeed", ComboBox2.Text.Trim)
            For Each Ctrl As Control In GroupBox2.Controls
                ' Every control in the group must be a RadioButton. Any other type makes CType
                ' throw, and the empty Catch then skips all later writes.
                Dim Rdo As RadioButton = CType(Ctrl, RadioButton)
                If Rdo.Checked = True Then DataBit = Rdo.Name
            Next
            For Each Ctrl As Control In GroupBox3.Controls
                Dim Rdo As RadioButton = CType(Ctrl, RadioButton)
                If Rdo.Checked = True Then StopBit = Rdo.Name
            Next

            For Each Ctrl As Control In GroupBox4.Controls
                Dim Rdo As RadioButton = CType(Ctrl, RadioButton)
                If Rdo.Checked = True Then HandShaking = Rdo.Name
            Next
            ' Parity buttons are listed by name rather than read from a container.
            For Each Rdo As RadioButton In {rdoNonePartiy, rdoOdd, rdoEven, rdoMark, rdoSpace}
                If Rdo.Checked = True Then ParityNo = Rdo.Name
            Next
            Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName, "ZParityNo", ParityNo)
            Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName, "ZDataBit", DataBit)
            Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName, "ZStopBit", StopBit)
            Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName, "ZHandShaking", HandShaking)
        Catch ex As Exception
        End Try
        ' This runs after the Catch, so the form closes even when saving stopped part-way.
        Me.Close()
    End Sub
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Enter sends a Tab, so it moves focus to the next control.
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
            ' Enter on a button still clicks it.
            If Not TypeOf ActiveControl Is Button Then Return True
        End If
        ' Other keys go on to normal processing.
        If keyData = Keys.Escape Then
            ' Nothing is saved here, so Escape discards any edits.
            Me.Close()
            Return True
        End If
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub FrmDisplayCustomer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            txtHeader.Text = Clsmain.GetRegValue(Clsmain.GetApplicationName, "ZMSGWelcome")
            ComboBox1.Text = Clsmain.GetRegValue(Clsmain.GetApplicationName, "ZPortNo")
            ComboBox2.Text = Clsmain.GetRegValue(Clsmain.GetApplicationName, "ZSpeed")
            ParityNo = Clsmain.GetRegValue(Clsmain.GetApplicationName, "ZParityNo")
            DataBit = Clsmain.GetRegValue(Clsmain.GetApplicationName, "ZDataBit")
            StopBit = Clsmain.GetRegValue(Clsmain.GetApplicationName, "ZStopBit")
            HandShaking = Clsmain.GetRegValue(Clsmain.GetApplicationName, "ZHandShaking")

            For Each Ctrl As Control In GroupBox2.Controls
                Dim Rdo As RadioButton = CType(Ctrl, RadioButton)
                ' Both sides are trimmed, so stray spaces in the stored value still match. If no
                ' name matches, this loop checks nothing and the group keeps its designer default.
                If Rdo.Name.Trim = DataBit.Trim Then
                    Rdo.Checked = True
                End If
            Next

            For Each Ctrl As Control In GroupBox3.Controls
                Dim Rdo As RadioButton = CType(Ctrl, RadioButton)
                If Rdo.Name.Trim = StopBit.Trim Then
                    Rdo.Checked = True
                End If
            Next
            For Each Ctrl As Control In GroupBox4.Controls
                Dim Rdo As RadioButton = CType(Ctrl, RadioButton)
                If Rdo.Name.Trim = HandShaking.Trim Then
                    Rdo.Checked = True
                End If
            Next
            For Each Rdo As RadioButton In {rdoNonePartiy, rdoOdd, rdoEven, rdoMark, rdoSpace}
                If Rdo.Name.Trim = ParityNo.Trim Then Rdo.Checked = True
            Next
        Catch ex As Exception
        End Try


    End Sub

    Private Sub FrmDisplayCustomer_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Focus is set in Shown rather than Load because a control cannot take focus before the
        ' form is visible.
        txtHeader.Focus()
    End Sub
End Class
