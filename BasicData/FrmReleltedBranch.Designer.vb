<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmReleltedBranch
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmReleltedBranch))
        Me.CKBWareHouse = New System.Windows.Forms.CheckedListBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.LisBSearch = New System.Windows.Forms.ListBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'CKBWareHouse
        '
        resources.ApplyResources(Me.CKBWareHouse, "CKBWareHouse")
        Me.CKBWareHouse.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CKBWareHouse.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CKBWareHouse.FormattingEnabled = True
        Me.CKBWareHouse.Name = "CKBWareHouse"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Name = "Label2"
        '
        'LisBSearch
        '
        resources.ApplyResources(Me.LisBSearch, "LisBSearch")
        Me.LisBSearch.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LisBSearch.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LisBSearch.FormattingEnabled = True
        Me.LisBSearch.Name = "LisBSearch"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Name = "Label7"
        '
        'FrmReleltedBranch
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Controls.Add(Me.CKBWareHouse)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.LisBSearch)
        Me.Controls.Add(Me.Label7)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.Name = "FrmReleltedBranch"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CKBWareHouse As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LisBSearch As System.Windows.Forms.ListBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
End Class
