<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDisplayCustomer
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmDisplayCustomer))
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.rdoTRSXonXoff = New System.Windows.Forms.RadioButton
        Me.rdoRTS = New System.Windows.Forms.RadioButton
        Me.rdoXoXoff = New System.Windows.Forms.RadioButton
        Me.rdoHandShakingNone = New System.Windows.Forms.RadioButton
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.rdoStopNone = New System.Windows.Forms.RadioButton
        Me.rdo2 = New System.Windows.Forms.RadioButton
        Me.rd1Point5 = New System.Windows.Forms.RadioButton
        Me.rdo1 = New System.Windows.Forms.RadioButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.rdo8 = New System.Windows.Forms.RadioButton
        Me.rdo7 = New System.Windows.Forms.RadioButton
        Me.rdo6 = New System.Windows.Forms.RadioButton
        Me.rdo5 = New System.Windows.Forms.RadioButton
        Me.rdo4 = New System.Windows.Forms.RadioButton
        Me.rdoSpace = New System.Windows.Forms.RadioButton
        Me.rdoMark = New System.Windows.Forms.RadioButton
        Me.rdoNonePartiy = New System.Windows.Forms.RadioButton
        Me.rdoEven = New System.Windows.Forms.RadioButton
        Me.rdoOdd = New System.Windows.Forms.RadioButton
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.txtHeader = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.BtnExit = New System.Windows.Forms.Button
        Me.BtnSave = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.rdoTRSXonXoff)
        Me.GroupBox4.Controls.Add(Me.rdoRTS)
        Me.GroupBox4.Controls.Add(Me.rdoXoXoff)
        Me.GroupBox4.Controls.Add(Me.rdoHandShakingNone)
        resources.ApplyResources(Me.GroupBox4, "GroupBox4")
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.TabStop = False
        '
        'rdoTRSXonXoff
        '
        resources.ApplyResources(Me.rdoTRSXonXoff, "rdoTRSXonXoff")
        Me.rdoTRSXonXoff.Name = "rdoTRSXonXoff"
        Me.rdoTRSXonXoff.TabStop = True
        Me.rdoTRSXonXoff.UseVisualStyleBackColor = True
        '
        'rdoRTS
        '
        resources.ApplyResources(Me.rdoRTS, "rdoRTS")
        Me.rdoRTS.Name = "rdoRTS"
        Me.rdoRTS.TabStop = True
        Me.rdoRTS.UseVisualStyleBackColor = True
        '
        'rdoXoXoff
        '
        resources.ApplyResources(Me.rdoXoXoff, "rdoXoXoff")
        Me.rdoXoXoff.Name = "rdoXoXoff"
        Me.rdoXoXoff.TabStop = True
        Me.rdoXoXoff.UseVisualStyleBackColor = True
        '
        'rdoHandShakingNone
        '
        resources.ApplyResources(Me.rdoHandShakingNone, "rdoHandShakingNone")
        Me.rdoHandShakingNone.Checked = True
        Me.rdoHandShakingNone.Name = "rdoHandShakingNone"
        Me.rdoHandShakingNone.TabStop = True
        Me.rdoHandShakingNone.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.rdoStopNone)
        Me.GroupBox3.Controls.Add(Me.rdo2)
        Me.GroupBox3.Controls.Add(Me.rd1Point5)
        Me.GroupBox3.Controls.Add(Me.rdo1)
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        '
        'rdoStopNone
        '
        resources.ApplyResources(Me.rdoStopNone, "rdoStopNone")
        Me.rdoStopNone.Name = "rdoStopNone"
        Me.rdoStopNone.TabStop = True
        Me.rdoStopNone.UseVisualStyleBackColor = True
        '
        'rdo2
        '
        resources.ApplyResources(Me.rdo2, "rdo2")
        Me.rdo2.Name = "rdo2"
        Me.rdo2.TabStop = True
        Me.rdo2.UseVisualStyleBackColor = True
        '
        'rd1Point5
        '
        resources.ApplyResources(Me.rd1Point5, "rd1Point5")
        Me.rd1Point5.Name = "rd1Point5"
        Me.rd1Point5.TabStop = True
        Me.rd1Point5.UseVisualStyleBackColor = True
        '
        'rdo1
        '
        resources.ApplyResources(Me.rdo1, "rdo1")
        Me.rdo1.Checked = True
        Me.rdo1.Name = "rdo1"
        Me.rdo1.TabStop = True
        Me.rdo1.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rdo8)
        Me.GroupBox2.Controls.Add(Me.rdo7)
        Me.GroupBox2.Controls.Add(Me.rdo6)
        Me.GroupBox2.Controls.Add(Me.rdo5)
        Me.GroupBox2.Controls.Add(Me.rdo4)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'rdo8
        '
        resources.ApplyResources(Me.rdo8, "rdo8")
        Me.rdo8.Checked = True
        Me.rdo8.Name = "rdo8"
        Me.rdo8.TabStop = True
        Me.rdo8.UseVisualStyleBackColor = True
        '
        'rdo7
        '
        resources.ApplyResources(Me.rdo7, "rdo7")
        Me.rdo7.Name = "rdo7"
        Me.rdo7.TabStop = True
        Me.rdo7.UseVisualStyleBackColor = True
        '
        'rdo6
        '
        resources.ApplyResources(Me.rdo6, "rdo6")
        Me.rdo6.Name = "rdo6"
        Me.rdo6.TabStop = True
        Me.rdo6.UseVisualStyleBackColor = True
        '
        'rdo5
        '
        resources.ApplyResources(Me.rdo5, "rdo5")
        Me.rdo5.Name = "rdo5"
        Me.rdo5.TabStop = True
        Me.rdo5.UseVisualStyleBackColor = True
        '
        'rdo4
        '
        resources.ApplyResources(Me.rdo4, "rdo4")
        Me.rdo4.Name = "rdo4"
        Me.rdo4.TabStop = True
        Me.rdo4.UseVisualStyleBackColor = True
        '
        'rdoSpace
        '
        Me.rdoSpace.BackColor = System.Drawing.Color.LightGray
        resources.ApplyResources(Me.rdoSpace, "rdoSpace")
        Me.rdoSpace.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.rdoSpace.Name = "rdoSpace"
        Me.rdoSpace.UseVisualStyleBackColor = False
        '
        'rdoMark
        '
        Me.rdoMark.BackColor = System.Drawing.Color.LightGray
        resources.ApplyResources(Me.rdoMark, "rdoMark")
        Me.rdoMark.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.rdoMark.Name = "rdoMark"
        Me.rdoMark.UseVisualStyleBackColor = False
        '
        'rdoNonePartiy
        '
        Me.rdoNonePartiy.BackColor = System.Drawing.Color.LightGray
        Me.rdoNonePartiy.Checked = True
        resources.ApplyResources(Me.rdoNonePartiy, "rdoNonePartiy")
        Me.rdoNonePartiy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.rdoNonePartiy.Name = "rdoNonePartiy"
        Me.rdoNonePartiy.TabStop = True
        Me.rdoNonePartiy.UseVisualStyleBackColor = False
        '
        'rdoEven
        '
        Me.rdoEven.BackColor = System.Drawing.Color.LightGray
        resources.ApplyResources(Me.rdoEven, "rdoEven")
        Me.rdoEven.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.rdoEven.Name = "rdoEven"
        Me.rdoEven.UseVisualStyleBackColor = False
        '
        'rdoOdd
        '
        Me.rdoOdd.BackColor = System.Drawing.Color.LightGray
        resources.ApplyResources(Me.rdoOdd, "rdoOdd")
        Me.rdoOdd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.rdoOdd.Name = "rdoOdd"
        Me.rdoOdd.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'ComboBox2
        '
        Me.ComboBox2.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.ComboBox2, "ComboBox2")
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Items.AddRange(New Object() {resources.GetString("ComboBox2.Items"), resources.GetString("ComboBox2.Items1"), resources.GetString("ComboBox2.Items2"), resources.GetString("ComboBox2.Items3"), resources.GetString("ComboBox2.Items4"), resources.GetString("ComboBox2.Items5"), resources.GetString("ComboBox2.Items6"), resources.GetString("ComboBox2.Items7")})
        Me.ComboBox2.Name = "ComboBox2"
        '
        'ComboBox1
        '
        Me.ComboBox1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.ComboBox1, "ComboBox1")
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {resources.GetString("ComboBox1.Items"), resources.GetString("ComboBox1.Items1"), resources.GetString("ComboBox1.Items2"), resources.GetString("ComboBox1.Items3"), resources.GetString("ComboBox1.Items4"), resources.GetString("ComboBox1.Items5"), resources.GetString("ComboBox1.Items6"), resources.GetString("ComboBox1.Items7")})
        Me.ComboBox1.Name = "ComboBox1"
        '
        'txtHeader
        '
        Me.txtHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtHeader, "txtHeader")
        Me.txtHeader.ForeColor = System.Drawing.Color.Navy
        Me.txtHeader.Name = "txtHeader"
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Name = "Label1"
        '
        'BtnExit
        '
        Me.BtnExit.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.BtnExit, "BtnExit")
        Me.BtnExit.ForeColor = System.Drawing.Color.Black
        Me.BtnExit.Image = My.Resources.Resources.Exit_32x32
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'BtnSave
        '
        Me.BtnSave.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.BtnSave, "BtnSave")
        Me.BtnSave.ForeColor = System.Drawing.Color.Black
        Me.BtnSave.Image = My.Resources.Resources.save_32x32
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'FrmDisplayCustomer
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.rdoSpace)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.rdoMark)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.rdoEven)
        Me.Controls.Add(Me.rdoNonePartiy)
        Me.Controls.Add(Me.rdoOdd)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ComboBox2)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.txtHeader)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmDisplayCustomer"
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents rdoTRSXonXoff As System.Windows.Forms.RadioButton
    Friend WithEvents rdoRTS As System.Windows.Forms.RadioButton
    Friend WithEvents rdoXoXoff As System.Windows.Forms.RadioButton
    Friend WithEvents rdoHandShakingNone As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents rdoStopNone As System.Windows.Forms.RadioButton
    Friend WithEvents rdo2 As System.Windows.Forms.RadioButton
    Friend WithEvents rd1Point5 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo1 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rdo8 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo7 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo6 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo5 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo4 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoSpace As System.Windows.Forms.RadioButton
    Friend WithEvents rdoMark As System.Windows.Forms.RadioButton
    Friend WithEvents rdoNonePartiy As System.Windows.Forms.RadioButton
    Friend WithEvents rdoEven As System.Windows.Forms.RadioButton
    Friend WithEvents rdoOdd As System.Windows.Forms.RadioButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents txtHeader As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
