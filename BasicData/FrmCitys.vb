Imports System.Data.SqlClient
''' <summary>
''' The cities of a country: adds a city and hands the chosen one back in CIID ("" when none).
''' </summary>
Public Class FrmCitys
    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Set only by OK or a row double-click. Closing without choosing a row leaves it "".
    ''' </summary>
    Public CIID As String = ""

    Private Sub FrmCitys_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' English switches the form to left-to-right and lists English country names; any other
        ' language lists Arabic names.
        If currentLanguage = "en-Us" Then
            Me.RightToLeft = Windows.Forms.RightToLeft.No
            Clsmain.FILLCOMBOBOX4("Country", "CConNameEng", "CountryID", CmbCountry)
        Else
            Clsmain.FILLCOMBOBOX4("Country", "CConNameArb", "CountryID", CmbCountry)
        End If
        ' Runs after the combo is filled, so the grid shows the cities of the initially selected
        ' country.
        FillGrid()
    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires only when the user picks a country, so the grid reloads here
    ''' and not on programmatic changes.
    ''' </summary>
    Private Sub CmbCountry_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbCountry.SelectionChangeCommitted
        FillGrid()
    End Sub

    Sub FillGrid()
        Try
            Dim Ad As New SqlDataAdapter("Select CityID,CityNameArb,CityNameEng from Cities where CountryID=@CountryID Order By CityID", SqlConstring)
            ' Appending "" turns a missing selection into "", which Val reads as 0. A failed query
            ' is swallowed and the grid keeps its previous rows.
            Ad.SelectCommand.Parameters.AddWithValue("@CountryID", Val(CmbCountry.SelectedValue & ""))
            Dim T As New DataTable
            Ad.Fill(T)
            DGV.DataSource = T
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdd.Click
        If CmbCountry.SelectedValue Is Nothing Then CmbCountry.Focus() : Exit Sub
        If TxtNameArb.Text.Trim = "" Then MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN")) : TxtNameArb.Focus() : Exit Sub
        Try
            Using cn As New SqlConnection(SqlConstring)
                cn.Open()
                ' The new CityID is the highest CityID over all countries plus one, computed
                ' inside the insert. With a maximum of 41 it becomes 42, and an empty table gives
                ' 1.
                Dim cmd As New SqlCommand("Insert Into Cities (CityID,CityNameArb,CityNameEng,CountryID) Select ISNULL(Max(CityID),0)+1,@NameArb,@NameEng,@CountryID from Cities", cn)
                cmd.Parameters.AddWithValue("@NameArb", TxtNameArb.Text.Trim)
                ' An empty English name stores the Arabic name in both columns.
                cmd.Parameters.AddWithValue("@NameEng", If(TxtNameEng.Text.Trim = "", TxtNameArb.Text.Trim, TxtNameEng.Text.Trim))
                cmd.Parameters.AddWithValue("@CountryID", Val(CmbCountry.SelectedValue & ""))
                cmd.ExecuteNonQuery()
            End Using
            TxtNameArb.Text = "" : TxtNameEng.Text = ""
            FillGrid()
            ' Rows are ordered by CityID, so the last row is the new city and becomes current.
            If DGV.Rows.Count > 0 Then DGV.CurrentCell = DGV.Rows(DGV.Rows.Count - 1).Cells(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        ' Cells(0) is CityID, the first column of the query.
        If DGV.CurrentRow IsNot Nothing Then CIID = DGV.CurrentRow.Cells(0).Value.ToString
        Me.Close()
    End Sub

    Private Sub DGV_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
        ' RowIndex -1 is the header row, so only a double-click on a data row acts as OK.
        If e.RowIndex >= 0 Then BtnOk_Click(sender, e)
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
End Class
