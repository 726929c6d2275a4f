' Stand-in for the Crystal Reports engine (CrystalDecisions.CrystalReports.Engine). It renders nothing:
' a report keeps the layout path, data source and parameter values it is given and hands them back;
' Export writes the rows of its data to the file named in the export options.
Imports System.ComponentModel
Imports System.IO
Imports CrystalDecisions.Shared

Namespace CrystalDecisions.CrystalReports.Engine

    Public Class ReportDocument
        Inherits Component

        Private ReadOnly _data As New DataDefinition
        Private ReadOnly _def As New ReportDefinition
        Private ReadOnly _print As New PrintOptions
        Private ReadOnly _export As New ExportOptions

        Public ReadOnly Property FileName As String = ""
        ''' <summary>The data set or table last given to SetDataSource.</summary>
        Public ReadOnly Property DataSource As Object

        Public Sub Load(filename As String)
            ' Crystal Reports throws when the layout file cannot be loaded; this stub only keeps
            ' the path, so a wrong path raises no error.
            _FileName = filename
        End Sub

        Public Sub SetDataSource(dataSet As Object)
            _DataSource = dataSet
        End Sub

        Public Sub SetParameterValue(name As String, val As Object)
            Dim v As New ParameterValues
            v.Add(New ParameterDiscreteValue With {.Value = val})
            ' Crystal Reports rejects a name the layout does not define; here the indexer adds any
            ' new name as a parameter, so a misspelt name is kept and shows up in ToText.
            DataDefinition.ParameterFields(name).ApplyCurrentValues(v)
        End Sub

        Public ReadOnly Property DataDefinition As DataDefinition
            Get
                Return _data
            End Get
        End Property

        Public ReadOnly Property ReportDefinition As ReportDefinition
            Get
                Return _def
            End Get
        End Property

        Public ReadOnly Property PrintOptions As PrintOptions
            Get
                Return _print
            End Get
        End Property

        Public ReadOnly Property ExportOptions As ExportOptions
            Get
                Return _export
            End Get
        End Property

        ''' <summary>No renderer and no printer: printing does nothing.</summary>
        Public Sub PrintToPrinter(nCopies As Integer, collated As Boolean, startPageN As Integer, endPageN As Integer)
        End Sub

        ''' <summary>The rows of the data source as text: one table after another, a header line of column
        ''' names, then one tab-separated line per row; parameter values first.</summary>
        Public Function ToText() As String
            Dim sb As New System.Text.StringBuilder
            For Each p As ParameterFieldDefinition In DataDefinition.ParameterFields
                sb.Append(p.Name).Append(": ").AppendLine(p.ValueText)
            Next
            Dim tables As New List(Of DataTable)
            If TypeOf DataSource Is DataSet Then
                tables.AddRange(CType(DataSource, DataSet).Tables.Cast(Of DataTable))
            ElseIf TypeOf DataSource Is DataTable Then
                tables.Add(CType(DataSource, DataTable))
            End If
            For Each t As DataTable In tables
                sb.AppendLine().AppendLine(t.TableName)
                sb.AppendLine(String.Join(vbTab, t.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName)))
                For Each r As DataRow In t.Rows
                    If r.RowState <> DataRowState.Deleted Then sb.AppendLine(String.Join(vbTab, r.ItemArray.Select(Function(o) Convert.ToString(o))))
                Next
            Next
            Return sb.ToString()
        End Function

        Public Sub Export()
            Dim dest = TryCast(ExportOptions.DestinationOptions, DiskFileDestinationOptions)
            If dest Is Nothing OrElse String.IsNullOrEmpty(dest.DiskFileName) Then Throw New InvalidOperationException("No export file named.")
            ' Only PDF gets output of its own. Excel, Word, RichText and every other format are
            ' written as the same UTF-8 text, where Crystal Reports writes a file of the chosen
            ' format.
            If ExportOptions.ExportFormatType = ExportFormatType.PortableDocFormat Then
                File.WriteAllBytes(dest.DiskFileName, TextPdf(ToText()))
            Else
                File.WriteAllText(dest.DiskFileName, ToText(), System.Text.Encoding.UTF8)
            End If
        End Sub

        ' A plain PDF of the text lines, 60 to a page, in a standard font (characters it lacks print as "?").
        Private Shared Function TextPdf(text As String) As Byte()
            Dim lines = text.Replace(vbCr, "").Split(ChrW(10))
            Dim pages As New List(Of String)
            For i As Integer = 0 To lines.Length - 1 Step 60
                Dim s As New System.Text.StringBuilder("BT /F1 9 Tf 30 810 Td 12 TL" & vbLf)
                For Each l In lines.Skip(i).Take(60)
                    Dim esc As New System.Text.StringBuilder
                    For Each ch As Char In l.Replace(vbTab, "  ")
                        If AscW(ch) > 126 OrElse AscW(ch) < 32 Then esc.Append("?"c) Else If "()\".IndexOf(ch) >= 0 Then esc.Append("\"c).Append(ch) Else esc.Append(ch)
                    Next
                    s.Append("(").Append(esc).Append(") Tj T*" & vbLf)
                Next
                pages.Add(s.Append("ET").ToString())
            Next
            Dim objs As New List(Of String) From {"<< /Type /Catalog /Pages 2 0 R >>", "", "<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica >>"}
            Dim kids As New List(Of String)
            For Each c In pages
                kids.Add((objs.Count + 1) & " 0 R")
                objs.Add("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 595 842] /Resources << /Font << /F1 3 0 R >> >> /Contents " & (objs.Count + 2) & " 0 R >>")
                objs.Add("<< /Length " & c.Length & " >>" & vbLf & "stream" & vbLf & c & vbLf & "endstream")
            Next
            objs(1) = "<< /Type /Pages /Kids [" & String.Join(" ", kids) & "] /Count " & pages.Count & " >>"
            Dim pdf As New System.Text.StringBuilder("%PDF-1.4" & vbLf)
            Dim offs As New List(Of Integer)
            For i As Integer = 0 To objs.Count - 1
                offs.Add(pdf.Length)
                pdf.Append(i + 1).Append(" 0 obj" & vbLf).Append(objs(i)).Append(vbLf & "endobj" & vbLf)
            Next
            Dim xref = pdf.Length
            pdf.Append("xref" & vbLf & "0 " & (objs.Count + 1) & vbLf & "0000000000 65535 f " & vbLf)
            For Each o In offs
                pdf.Append(o.ToString("0000000000")).Append(" 00000 n " & vbLf)
            Next
            pdf.Append("trailer" & vbLf & "<< /Size " & (objs.Count + 1) & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & xref & vbLf & "%%EOF")
            Return System.Text.Encoding.ASCII.GetBytes(pdf.ToString())
        End Function
    End Class

    ''' <summary>Base of the report classes made from a layout; the layout names are kept, nothing is read.</summary>
    Public Class ReportClass
        Inherits ReportDocument
        Public Overridable Property ResourceName As String
        Public Overridable Property NewGenerator As Boolean
        Public Overridable Property FullResourceName As String
    End Class

    Public Class DataDefinition
        Public ReadOnly Property ParameterFields As New ParameterFieldDefinitions
    End Class

    ''' <summary>The parameters set so far; a name not met before makes a new parameter.</summary>
    Public Class ParameterFieldDefinitions
        Implements IEnumerable
        Private ReadOnly _list As New List(Of ParameterFieldDefinition)

        Default Public ReadOnly Property Item(index As Integer) As ParameterFieldDefinition
            Get
                Return _list(index)
            End Get
        End Property

        Default Public ReadOnly Property Item(name As String) As ParameterFieldDefinition
            Get
                Dim p = _list.Find(Function(x) String.Equals(x.Name, name, StringComparison.OrdinalIgnoreCase))
                If p Is Nothing Then
                    p = New ParameterFieldDefinition(name)
                    _list.Add(p)
                End If
                Return p
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return _list.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _list.GetEnumerator()
        End Function
    End Class

    Public Class ParameterFieldDefinition
        Implements IParameterField
        Private _values As New ParameterValues

        Public Sub New(name As String)
            _Name = name
        End Sub

        Public ReadOnly Property Name As String Implements IParameterField.Name
        Public ReadOnly Property ParameterFieldName As String
            Get
                Return Name
            End Get
        End Property

        ''' <summary>A copy of the values applied last.</summary>
        Public ReadOnly Property CurrentValues As ParameterValues
            Get
                Dim v As New ParameterValues
                For Each x In _values
                    v.Add(x)
                Next
                Return v
            End Get
        End Property

        Public Sub ApplyCurrentValues(values As ParameterValues)
            _values = values
        End Sub

        ''' <summary>The discrete values, joined by ", ".</summary>
        Public ReadOnly Property ValueText As String
            Get
                Return String.Join(", ", _values.OfType(Of ParameterDiscreteValue).Select(Function(x) Convert.ToString(x.Value)))
            End Get
        End Property
    End Class

    Public Class ReportDefinition
        Public ReadOnly Property Sections As New Sections
    End Class

    ''' <summary>The five sections of a plain layout (report header, page header, details, report footer, page footer).</summary>
    Public Class Sections
        Implements IEnumerable
        Private ReadOnly _list As New List(Of Section)

        Public Sub New()
            For i As Integer = 1 To 5
                _list.Add(New Section With {.Name = "Section" & i})
            Next
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As Section
            Get
                Return _list(index)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _list.GetEnumerator()
        End Function
    End Class

    Public Class Section
        Public Property Name As String
    End Class

    Public Class PrintOptions
        Public Property PrinterName As String = ""
        Public Property PaperSize As PaperSize
    End Class

End Namespace
