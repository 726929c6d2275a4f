<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmTakeImage
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PBImage = New System.Windows.Forms.PictureBox
        Me.BtnBrowse = New System.Windows.Forms.Button
        Me.BtnOk = New System.Windows.Forms.Button
        Me.BtnExit = New System.Windows.Forms.Button
        CType(Me.PBImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PBImage
        '
        Me.PBImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PBImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PBImage.Location = New System.Drawing.Point(12, 12)
        Me.PBImage.Name = "PBImage"
        Me.PBImage.Size = New System.Drawing.Size(400, 300)
        Me.PBImage.TabIndex = 0
        '
        'BtnBrowse
        '
        Me.BtnBrowse.Location = New System.Drawing.Point(12, 320)
        Me.BtnBrowse.Name = "BtnBrowse"
        Me.BtnBrowse.Size = New System.Drawing.Size(90, 28)
        Me.BtnBrowse.TabIndex = 1
        Me.BtnBrowse.Text = "..."
        '
        'BtnOk
        '
        Me.BtnOk.Location = New System.Drawing.Point(108, 320)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(90, 28)
        Me.BtnOk.TabIndex = 2
        Me.BtnOk.Text = "OK"
        '
        'BtnExit
        '
        Me.BtnExit.Location = New System.Drawing.Point(204, 320)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(90, 28)
        Me.BtnExit.TabIndex = 3
        Me.BtnExit.Text = "Exit"
        '
        'FrmTakeImage
        '
        Me.ClientSize = New System.Drawing.Size(424, 360)
        Me.Controls.Add(Me.PBImage)
        Me.Controls.Add(Me.BtnBrowse)
        Me.Controls.Add(Me.BtnOk)
        Me.Controls.Add(Me.BtnExit)
        Me.Name = "FrmTakeImage"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "صورة الصنف"
        CType(Me.PBImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents PBImage As System.Windows.Forms.PictureBox
    Friend WithEvents BtnBrowse As System.Windows.Forms.Button
    Friend WithEvents BtnOk As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
End Class
