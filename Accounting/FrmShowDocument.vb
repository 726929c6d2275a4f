Imports System.Data.SqlClient
''' <summary>
''' Shows the rows of one document or record, read from the database, in a grid. The forms that
''' show one document inherit it and give their query.
''' </summary>
Public Class FrmShowDocument
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Fills the grid from Sql, whose parameters @p0, @p1, ... take Values in order, and returns
    ''' the number of rows.
    ''' </summary>
    Protected Function ShowRows(ByVal Sql As String, ByVal ParamArray Values() As Object) As Integer
        Dim Tb As New DataTable
        Try
            Using Ad As New SqlDataAdapter(Sql, SqlConstring)
                For i As Integer = 0 To Values.Length - 1
                    Ad.SelectCommand.Parameters.AddWithValue("@p" & i, Values(i))
                Next
                Ad.Fill(Tb)
            End Using
        Catch ex As Exception
        End Try
        DGVINVOICE.DataSource = Tb
        Return Tb.Rows.Count
    End Function
End Class
