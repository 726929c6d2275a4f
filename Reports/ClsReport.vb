Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Sets the report that the next report form (FrmMainReport) shows: its layout path and data.
''' </summary>
Public Class ClsReport
    Friend Shared PendingReport As ReportDocument
    Friend Shared PendingTable As String = ""
    Friend Shared PendingText As String = ""

    ''' <summary>
    ''' StrSql is a SELECT that fills the table TableName of DS when that table has no rows yet;
    ''' any other text is kept as the report's selection text. DS is a DataSet or a DataTable.
    ''' </summary>
    Public Sub SetvaluesForReport(ByVal StrSql As String, ByVal DS As Object, ByVal ReportPath As String, ByVal TableName As String)
        Dim Ds1 As DataSet = TryCast(DS, DataSet)
        If Ds1 IsNot Nothing AndAlso (StrSql & "").TrimStart().StartsWith("select", StringComparison.OrdinalIgnoreCase) Then
            If Not Ds1.Tables.Contains(TableName) OrElse Ds1.Tables(TableName).Rows.Count = 0 Then
                Using Da As New SqlDataAdapter(StrSql, SqlConstring)
                    Da.Fill(Ds1, TableName)
                End Using
            End If
        End If
        Dim Rpt As New ReportDocument
        Rpt.Load(ReportPath)
        Rpt.SetDataSource(DS)
        PendingReport = Rpt
        PendingTable = TableName
        PendingText = StrSql
    End Sub
End Class
