<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmChangeBackGround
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmChangeBackGround))
        Me.BtnDefualt = New System.Windows.Forms.Button
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.PBImage = New System.Windows.Forms.PictureBox
        CType(Me.PBImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtnDefualt
        '
        resources.ApplyResources(Me.BtnDefualt, "BtnDefualt")
        Me.BtnDefualt.Name = "BtnDefualt"
        Me.BtnDefualt.UseVisualStyleBackColor = True
        '
        'PBImage
        '
        Me.PBImage.BackColor = System.Drawing.Color.White
        Me.PBImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PBImage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PBImage.Image = My.Resources.Resources.BgroundIn
        resources.ApplyResources(Me.PBImage, "PBImage")
        Me.PBImage.Name = "PBImage"
        Me.PBImage.TabStop = False
        '
        'FrmChangeBackGround
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Controls.Add(Me.PBImage)
        Me.Controls.Add(Me.BtnDefualt)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmChangeBackGround"
        CType(Me.PBImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnDefualt As System.Windows.Forms.Button
    Friend WithEvents PBImage As System.Windows.Forms.PictureBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
