Imports System.Data.SqlClient
''' <summary>
''' Gives the chosen branch a balance row, in this year, for every account of the chart that it
''' lacks.
''' </summary>
Public Class FrmTreeAccountCopyBranch
    Dim Clsmain As New Classes.ClsClasses

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The name column is chosen by language and aliased BWName, so DisplayMember stays the same
    ''' for both languages, and only BWType 0 rows are listed. A failed query is swallowed and
    ''' leaves the list empty.
    ''' </summary>
    Private Sub FrmTreeAccountCopyBranch_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim Tb As New DataTable
        Try
            Using Ad As New SqlDataAdapter("SELECT BWCode," & If(currentLanguage = "en-Us", "BWBrWaNameEng", "BWBrWaName") & " as BWName FROM BranchsAndWarehouse where BWType=0", SqlConstring)
                Ad.Fill(Tb)
            End Using
        Catch ex As Exception
        End Try
        ' DisplayMember and ValueMember are set before DataSource, so SelectedValue gives BWCode
        ' from the start.
        CmbBranchName.DisplayMember = "BWName"
        CmbBranchName.ValueMember = "BWCode"
        CmbBranchName.DataSource = Tb
    End Sub

    Private Sub BtnCopy_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnCopy.Click
        ' With no branch selected, for example an empty list, nothing is copied.
        If CmbBranchName.SelectedValue Is Nothing Then Exit Sub
        Dim Br As String = CmbBranchName.SelectedValue.ToString
        Dim Tb As New DataTable
        ' Only accounts with no AccountBalance row for this branch and year are read. A second run
        ' adds just what is still missing, so a run that finds nothing shows 0.
        Using Ad As New SqlDataAdapter("Select AccID,MainAccountNo from TreeAccount where AccID <>'0' and AccID not in (Select AccID from AccountBalance where BranchID=@p0 and FinancialID=@p1)", SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@p0", Br)
            Ad.SelectCommand.Parameters.AddWithValue("@p1", FinancialID)
            Ad.Fill(Tb)
        End Using
        For Each R As DataRow In Tb.Rows
            Clsmain.SAVERECORDBALANCE(R("AccID").ToString, FinancialID, Br, R("MainAccountNo").ToString)
        Next
        ' Shows how many accounts were found and passed to SAVERECORDBALANCE.
        MessageBox.Show(Tb.Rows.Count.ToString, Me.Text)
        Me.Close()
    End Sub
End Class
