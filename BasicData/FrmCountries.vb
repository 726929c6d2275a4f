Imports System.Data.SqlClient
''' <summary>
''' The countries list: adds a country and hands the chosen one back in COID ("" when none).
''' </summary>
Public Class FrmCountries
    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Set only by BtnOk_Click; the opener reads it after ShowDialog returns.
    ''' </summary>
    Public COID As String = ""

    Private Sub FrmCountries_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only en-Us switches to left-to-right; any other language keeps the form's designed
        ' layout.
        If currentLanguage = "en-Us" Then Me.RightToLeft = Windows.Forms.RightToLeft.No
        FillGrid()
    End Sub

    Sub FillGrid()
        Try
            ' Ordering by CountryID puts the highest ID last, which BtnAdd_Click relies on to
            ' select the new row. Load errors are swallowed and the grid keeps its old data.
            Dim Ad As New SqlDataAdapter("Select CountryID,CConNameArb,CConNameEng from Country Order By CountryID", SqlConstring)
            Dim T As New DataTable
            Ad.Fill(T)
            DGV.DataSource = T
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdd.Click
        If TxtNameArb.Text.Trim = "" Then MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN")) : TxtNameArb.Focus() : Exit Sub
        Try
            Using cn As New SqlConnection(SqlConstring)
                cn.Open()
                ' The new ID is the current maximum plus one. On an empty table ISNULL gives 0, so
                ' the first country gets ID 1; with IDs 1 to 7 the next is 8.
                Dim cmd As New SqlCommand("Insert Into Country (CountryID,CConNameArb,CConNameEng) Select ISNULL(Max(CountryID),0)+1,@NameArb,@NameEng from Country", cn)
                cmd.Parameters.AddWithValue("@NameArb", TxtNameArb.Text.Trim)
                ' A blank English name falls back to the Arabic name.
                cmd.Parameters.AddWithValue("@NameEng", If(TxtNameEng.Text.Trim = "", TxtNameArb.Text.Trim, TxtNameEng.Text.Trim))
                cmd.ExecuteNonQuery()
            End Using
            TxtNameArb.Text = "" : TxtNameEng.Text = ""
            FillGrid()
            ' Thanks to the ordering in FillGrid, the last row holds the country just inserted.
            If DGV.Rows.Count > 0 Then DGV.CurrentCell = DGV.Rows(DGV.Rows.Count - 1).Cells(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        ' Cell 0 is CountryID. With no current row COID stays unchanged and the form closes
        ' without a choice.
        If DGV.CurrentRow IsNot Nothing Then COID = DGV.CurrentRow.Cells(0).Value.ToString
        Me.Close()
    End Sub

    Private Sub DGV_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
        ' RowIndex -1 is the header row, so double-clicking a header does not pick a country.
        If e.RowIndex >= 0 Then BtnOk_Click(sender, e)
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
End Class
