<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSearchCustomerAll
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.TxtSearch = New System.Windows.Forms.TextBox
        Me.DGVINVOICE = New System.Windows.Forms.DataGridView
        Me.TxtSearch.Name = "TxtSearch"
        Me.DGVINVOICE.Name = "DGVINVOICE"
        Me.TxtSearch.Dock = System.Windows.Forms.DockStyle.Top
        Me.DGVINVOICE.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVINVOICE.ReadOnly = True
        Me.DGVINVOICE.AllowUserToAddRows = False
        Me.DGVINVOICE.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVINVOICE.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.ClientSize = New System.Drawing.Size(640, 400)
        Me.Controls.Add(Me.DGVINVOICE)
        Me.Controls.Add(Me.TxtSearch)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Customers"
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub

    Friend WithEvents TxtSearch As System.Windows.Forms.TextBox
    Friend WithEvents DGVINVOICE As System.Windows.Forms.DataGridView
End Class
