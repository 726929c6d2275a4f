Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

''' <summary>
''' Shows the report last set by ClsReport.SetvaluesForReport: its title, its parameters and the rows
''' of its table. The GetValue members pass the report type as "Per" and the values after it as
''' "Per1", "Per2", ...; the show/hide flag of the Hi members as "CO"; CopyNo as "CopyNo".
''' </summary>
Public Class FrmMainReport
    Inherits Form

    Public CopyNo As Integer
    Public Report As ReportDocument
    Public TableName As String
    Public SelectionText As String
    Friend WithEvents LblTitle As New Label With {.Dock = DockStyle.Top, .Height = 30, .TextAlign = ContentAlignment.MiddleCenter, .Font = New Font("Tahoma", 12, FontStyle.Bold)}
    Friend WithEvents LblParameters As New Label With {.Dock = DockStyle.Top, .Height = 40}
    Friend WithEvents DGVReport As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False}
    Friend WithEvents BtnExport As New Button With {.Dock = DockStyle.Bottom, .Height = 30, .Text = "Export / تصدير"}

    Public Sub New()
        Size = New Size(900, 600)
        Controls.AddRange({DGVReport, BtnExport, LblParameters, LblTitle})
    End Sub

    ''' <summary>
    ''' Takes the report last set by ClsReport, once: when the form gives its values or the window
    ''' is shown, so a form that creates the window before it sets its report shows its own.
    ''' </summary>
    Private Sub TakeReport()
        If Report IsNot Nothing Then Return
        Report = If(ClsReport.PendingReport, New ReportDocument)
        TableName = ClsReport.PendingTable
        SelectionText = ClsReport.PendingText
        Text = IO.Path.GetFileNameWithoutExtension(Report.FileName.Replace("\", "/"))
        DGVReport.DataSource = ReportTable()
    End Sub

    ''' <summary>The table named by the report's table name, else the first table of its data.</summary>
    Public Function ReportTable() As DataTable
        Dim Ds = TryCast(Report.DataSource, DataSet)
        If Ds Is Nothing Then Return TryCast(Report.DataSource, DataTable)
        If Ds.Tables.Contains(TableName) Then Return Ds.Tables(TableName)
        Return If(Ds.Tables.Count > 0, Ds.Tables(0), Nothing)
    End Function

    Private Sub SetValues(ByVal TypeR As Object, ByVal ParamArray Values() As Object)
        TakeReport()
        Report.SetParameterValue("Per", TypeR)
        For i As Integer = 0 To Values.Length - 1
            Report.SetParameterValue("Per" & (i + 1), Values(i))
        Next
        ShowParameters()
    End Sub

    Public Sub GetValue(ByVal TypeR As Object, Optional ByVal Title As Object = "")
        SetValues(TypeR, Title)
    End Sub

    Public Sub GetValue3(ByVal TypeR As Object, ByVal V1 As Object, ByVal V2 As Object)
        SetValues(TypeR, V1, V2)
    End Sub

    Public Sub GetValue5(ByVal TypeR As Object, ByVal V1 As Object, ByVal V2 As Object, ByVal V3 As Object, ByVal V4 As Object)
        SetValues(TypeR, V1, V2, V3, V4)
    End Sub

    Public Sub GetValueHi(ByVal TypeR As Object, ByVal V1 As Object, ByVal CO As Boolean)
        TakeReport()
        Report.SetParameterValue("CO", CO)
        SetValues(TypeR, V1)
    End Sub

    Public Sub GetValueHi5(ByVal TypeR As Object, ByVal V1 As Object, ByVal V2 As Object, ByVal V3 As Object, ByVal CO As Boolean, ByVal PerBal As Object)
        TakeReport()
        Report.SetParameterValue("CO", CO)
        Report.SetParameterValue("PerBal", PerBal)
        SetValues(TypeR, V1, V2, V3)
    End Sub

    Private Sub ShowParameters()
        If CopyNo > 0 Then Report.SetParameterValue("CopyNo", CopyNo)
        LblTitle.Text = Report.DataDefinition.ParameterFields("Per1").ValueText
        If LblTitle.Text = "" AndAlso Not (SelectionText & "").TrimStart().StartsWith("select", StringComparison.OrdinalIgnoreCase) Then LblTitle.Text = SelectionText
        Dim L As New List(Of String)
        For Each P As ParameterFieldDefinition In Report.DataDefinition.ParameterFields
            If P.Name <> "Per1" AndAlso P.ValueText <> "" Then L.Add(P.Name & ": " & P.ValueText)
        Next
        LblParameters.Text = String.Join("   |   ", L)
    End Sub

    Private Sub FrmMainReport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TakeReport()
        ShowParameters()
    End Sub

    Private Sub BtnExport_Click(sender As Object, e As EventArgs) Handles BtnExport.Click
        Using Dlg As New SaveFileDialog With {.Filter = "PDF|*.pdf|Text|*.txt", .FileName = Text}
            If Dlg.ShowDialog(Me) <> DialogResult.OK Then Return
            Report.ExportOptions.ExportDestinationType = ExportDestinationType.DiskFile
            Report.ExportOptions.ExportFormatType = If(Dlg.FilterIndex = 1, ExportFormatType.PortableDocFormat, ExportFormatType.Text)
            Report.ExportOptions.DestinationOptions = New DiskFileDestinationOptions With {.DiskFileName = Dlg.FileName}
            Report.Export()
        End Using
    End Sub
End Class
