Imports System.Data.SqlClient
''' <summary>
''' Lists the stock documents of one kind (CmbTypeEdit picks the FrmValue) of this branch and
''' year; a double click opens the document in its own form.
''' </summary>
Public Class FrmStockDocumentsList
    ''' <summary>
    ''' Maps the CmbTypeEdit index to a FrmValue, so derived forms fill it in the same order as
    ''' their combo items.
    ''' </summary>
    Protected TypeValues As Integer() = {}

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Called on double click with the combo index and the row's InvoiceID. The base version does
    ''' nothing, so a form that does not override it opens nothing.
    ''' </summary>
    Protected Overridable Sub OpenDocument(ByVal TypeIndex As Integer, ByVal DocNo As String)
    End Sub

    Private Sub BtnShow_Click(sender As Object, e As EventArgs) Handles BtnShow.Click
        ' With no type picked there is nothing to query, as when Shown fires before any selection.
        If CmbTypeEdit.SelectedIndex < 0 Then Return
        Dim Ad As New SqlDataAdapter("Select InvoiceID,DateGr,NetInv,Note from AllInvoices where FrmValue=@FrmValue and BranchID=@BranchID and FinancialID=@FinancialID Order By InvoiceCode", SqlConstring)
        Ad.SelectCommand.Parameters.AddWithValue("@FrmValue", TypeValues(CmbTypeEdit.SelectedIndex))
        Ad.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
        Ad.SelectCommand.Parameters.AddWithValue("@FinancialID", FinancialID)
        Dim Tb As New DataTable
        Ad.Fill(Tb)
        DGVINVOICE.DataSource = Tb
    End Sub

    Private Sub FrmStockDocumentsList_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Loads the list once on show. With no type selected, the click returns without querying.
        BtnShow.PerformClick()
    End Sub

    Private Sub DGVINVOICE_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        If DGVINVOICE.CurrentRow Is Nothing Then Return
        ' The index passed is the combo's current selection, not necessarily the one used when the
        ' list was loaded.
        OpenDocument(CmbTypeEdit.SelectedIndex, DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString)
    End Sub
End Class
