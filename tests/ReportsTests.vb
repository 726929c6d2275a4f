Imports Xunit
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Public Class ReportsTests
    <Fact>
    Public Sub PrintingAsTheFormsDoShowsTheRowsAndTitleGiven()
        Dim Tb As New DataSet
        Dim T = Tb.Tables.Add("ViewAllInvoice")
        T.Columns.Add("InvNo") : T.Columns.Add("Net", GetType(Decimal))
        T.Rows.Add("1001", 15.5D) : T.Rows.Add("1002", 20D)
        Dim Cr As New Reports.ClsReport
        ' The report form made next is expected to show these rows and a caption that is the .rpt
        ' file's name without its extension, so this call comes before the form is created.
        Cr.SetvaluesForReport("", Tb, Application.StartupPath & "\ReportOfSalesInvoice.rpt", "ViewAllInvoice")
        Using F As New Reports.FrmMainReport
            ' CopyNo is set before GetValueHi and Show, and both values are later found in the
            ' parameter label text.
            F.CopyNo = 2
            F.GetValueHi(2, "Sales invoices from 2024/01/01", True)
            F.Show()
            Assert.Equal("ReportOfSalesInvoice", F.Text)
            Assert.Equal("Sales invoices from 2024/01/01", F.LblTitle.Text)
            Assert.Contains("CO: True", F.LblParameters.Text)
            Assert.Contains("CopyNo: 2", F.LblParameters.Text)
            ' Both rows added above reach the grid in the same order, so index 1 holds the second
            ' row, 1002.
            Assert.Equal(2, F.DGVReport.Rows.Count)
            Assert.Equal("1002", F.DGVReport.Rows(1).Cells("InvNo").Value)
        End Using
    End Sub

    <Fact>
    Public Sub AReportClassKeepsItsDataAndParametersAndExportsTheRows()
        Dim R As New Reports.ReportOfSalesExpree
        Dim Ds As New Reports.DSReport
        ' The ItemName column and its one row give the exported PDF a literal text to search for.
        Ds.Tables("ViewAllInvoice_InvoiceDetails").Columns.Add("ItemName")
        Ds.Tables("ViewAllInvoice_InvoiceDetails").Rows.Add("Green tea")
        R.SetDataSource(Ds)
        R.SetParameterValue("Per", 1) : R.SetParameterValue("Per1", "One") : R.SetParameterValue("User", "admin")
        Assert.Same(Ds, R.DataSource)
        Assert.Equal("Reports.ReportOfSalesExpree.rpt", R.FullResourceName)
        Assert.Equal("User", R.Parameter_User.Name)
        Assert.Equal("One", R.DataDefinition.ParameterFields("Per1").ValueText)
        Assert.Equal("Section3", R.Section3.Name)
        ' The PDF goes to the temp folder, and a later run writes over the same file.
        Dim FileName = IO.Path.Combine(IO.Path.GetTempPath(), "ReportOfSalesExpree.pdf")
        R.ExportOptions.ExportDestinationType = ExportDestinationType.DiskFile
        R.ExportOptions.ExportFormatType = ExportFormatType.PortableDocFormat
        R.ExportOptions.DestinationOptions = New DiskFileDestinationOptions With {.DiskFileName = FileName}
        R.Export()
        Dim Pdf = IO.File.ReadAllText(FileName)
        ' Every PDF begins with %PDF-, and reading the file as text is enough to find strings
        ' written in parentheses.
        Assert.StartsWith("%PDF-", Pdf)
        Assert.Contains("(Green tea)", Pdf)
        Assert.Contains("(User: admin)", Pdf)
    End Sub

    <Fact>
    Public Sub APrintButtonOpensTheReportFormWithTheFormsRows()
        SettingSystem.FrmPrintes.StartSession()
        Using F As New BasicData.FrmGroupsProvider
            F.Show()
            F.BtnPrint.PerformClick()
            ' PerformClick does not return the form it opens, so the last open FrmMainReport is
            ' taken.
            Dim R = Application.OpenForms.OfType(Of Reports.FrmMainReport)().Last()
            Assert.Equal("ViewMainData", R.TableName)
            Assert.Contains("General Suppliers", R.ReportTable().Rows.Cast(Of DataRow)().Select(Function(X) X("MNameEng").ToString()))
            ' Closing the form keeps it from being picked up by a later search of
            ' Application.OpenForms.
            R.Close()
        End Using
    End Sub
End Class
