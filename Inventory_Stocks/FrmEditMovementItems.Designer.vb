<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEditMovementItems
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
      Me.components = New System.ComponentModel.Container()
      Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmEditMovementItems))
      Me.PictureBox2 = New System.Windows.Forms.PictureBox()
      Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
      Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
      CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.SuspendLayout()
      '
      'PictureBox2
      '
      resources.ApplyResources(Me.PictureBox2, "PictureBox2")
      Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
      Me.PictureBox2.Image = My.Resources.Resources.loading31
      Me.PictureBox2.Name = "PictureBox2"
      Me.PictureBox2.TabStop = False
      '
      'Timer1
      '
      Me.Timer1.Interval = 1000
      '
      'BackgroundWorker1
      '
      Me.BackgroundWorker1.WorkerReportsProgress = True
      Me.BackgroundWorker1.WorkerSupportsCancellation = True
      '
      'FrmEditMovementItems
      '
      resources.ApplyResources(Me, "$this")
      Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
      Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
      Me.ControlBox = False
      Me.Controls.Add(Me.PictureBox2)
      Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
      Me.MaximizeBox = False
      Me.MinimizeBox = False
      Me.Name = "FrmEditMovementItems"
      CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
      Me.ResumeLayout(False)

   End Sub
   Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
   Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
End Class
