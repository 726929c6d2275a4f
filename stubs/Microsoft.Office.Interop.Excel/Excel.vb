' Stand-in for Excel's automation objects (no Excel and no COM here): the members the export code
' uses. CreateObject("Excel.Application") finds Application by its ProgId. SaveAs writes the cells
' given as an XML Spreadsheet 2003 file, which spreadsheet programs open.
Imports System.Runtime.InteropServices
Imports System.Xml.Linq

Namespace Microsoft.Office.Interop.Excel

    Public Enum XlFileFormat
        xlWorkbookNormal = -4143
    End Enum

    Public Enum XlSaveAsAccessMode
        xlNoChange = 1
        xlShared = 2
        xlExclusive = 3
    End Enum

    <ProgId("Excel.Application")>
    Public Class Application
        Public ReadOnly Property Workbooks As New Workbooks

        Public Sub Quit()
            Workbooks.Items.Clear()
        End Sub
    End Class

    Public Class Workbooks
        Friend ReadOnly Items As New List(Of Workbook)

        Public Function Add(Optional Template As Object = Nothing) As Workbook
            Dim b As New Workbook
            Items.Add(b)
            Return b
        End Function
    End Class

    Public Class Workbook
        Public ReadOnly Property Worksheets As New Sheets

        Public Sub SaveAs(Optional Filename As Object = Nothing, Optional FileFormat As Object = Nothing, Optional Password As Object = Nothing,
                          Optional WriteResPassword As Object = Nothing, Optional ReadOnlyRecommended As Object = Nothing, Optional CreateBackup As Object = Nothing,
                          Optional AccessMode As XlSaveAsAccessMode = XlSaveAsAccessMode.xlNoChange, Optional ConflictResolution As Object = Nothing,
                          Optional AddToMru As Object = Nothing, Optional TextCodepage As Object = Nothing, Optional TextVisualLayout As Object = Nothing, Optional Local As Object = Nothing)
            Dim ss As XNamespace = "urn:schemas-microsoft-com:office:spreadsheet"
            Dim book As New XElement(ss + "Workbook", New XAttribute(XNamespace.Xmlns + "ss", ss.NamespaceName))
            For Each sh As Worksheet In Worksheets.Items
                Dim table As New XElement(ss + "Table")
                For Each r In sh.Cells_.GroupBy(Function(c) c.Key.Item1).OrderBy(Function(g) g.Key)
                    Dim row As New XElement(ss + "Row", New XAttribute(ss + "Index", r.Key))
                    For Each c In r.OrderBy(Function(x) x.Key.Item2)
                        Dim num = IsNumeric(c.Value) AndAlso Not TypeOf c.Value Is String
                        row.Add(New XElement(ss + "Cell", New XAttribute(ss + "Index", c.Key.Item2),
                            New XElement(ss + "Data", New XAttribute(ss + "Type", If(num, "Number", "String")),
                                If(num, Convert.ToString(c.Value, Globalization.CultureInfo.InvariantCulture), Convert.ToString(c.Value)))))
                    Next
                    table.Add(row)
                Next
                book.Add(New XElement(ss + "Worksheet", New XAttribute(ss + "Name", sh.Name), table))
            Next
            ' FileFormat, Password, AccessMode and the other options are ignored: the file is
            ' always XML Spreadsheet 2003, even where Excel would write the binary format asked
            ' for.
            Dim path As String = CStr(Filename).Replace("\"c, IO.Path.DirectorySeparatorChar)
            Call New XDocument(New XProcessingInstruction("mso-application", "progid=""Excel.Sheet"""), book).Save(path)
        End Sub

        ''' <summary>
        ''' Does nothing here, so SaveChanges and Filename save nothing, unlike Excel's Close.
        ''' </summary>
        Public Sub Close(Optional SaveChanges As Object = Nothing, Optional Filename As Object = Nothing, Optional RouteWorkbook As Object = Nothing)
        End Sub
    End Class

    ''' <summary>The sheets of a workbook, 1-based; a new workbook has one.</summary>
    Public Class Sheets
        Friend ReadOnly Items As New List(Of Worksheet) From {New Worksheet With {.Name = "Sheet1"}}

        Default Public ReadOnly Property Item(Index As Object) As Object
            Get
                ' A missing name gives Nothing here, where Excel raises an error.
                If TypeOf Index Is String Then Return Items.Find(Function(s) s.Name = CStr(Index))
                Return Items(CInt(Index) - 1)
            End Get
        End Property
    End Class

    Public Class Worksheet
        Public Property Name As String
        Friend ReadOnly Cells_ As New Dictionary(Of Tuple(Of Integer, Integer), Object)

        Public ReadOnly Property Cells As Range
            Get
                Return New Range(Me, 0, 0)
            End Get
        End Property

        Public ReadOnly Property Columns As Range
            Get
                ' Indexing this gives a single cell in column 1, as Cells does with one index, not
                ' a whole column as in Excel: Columns(3) is the cell at row 3, column 1.
                Return New Range(Me, 0, 0)
            End Get
        End Property
    End Class

    ''' <summary>One cell (row and column from 1) or, with 0 for both, the whole sheet.</summary>
    Public Class Range
        Private ReadOnly Sheet As Worksheet
        Private ReadOnly Row As Integer
        Private ReadOnly Col As Integer

        Friend Sub New(sheet As Worksheet, row As Integer, col As Integer)
            Me.Sheet = sheet : Me.Row = row : Me.Col = col
        End Sub

        Default Public Property Item(RowIndex As Object, Optional ColumnIndex As Object = Nothing) As Object
            Get
                Return New Range(Sheet, Row + CInt(RowIndex) - If(Row > 0, 1, 0), Col + CInt(If(ColumnIndex, 1)) - If(Col > 0, 1, 0))
            End Get
            Set(value As Object)
                CType(Item(RowIndex, ColumnIndex), Range).Value = value
            End Set
        End Property

        Public Property Value As Object
            Get
                Dim v As Object = Nothing
                Sheet.Cells_.TryGetValue(Tuple.Create(Row, Col), v)
                Return v
            End Get
            Set(value As Object)
                If TypeOf value Is Range Then value = CType(value, Range).Value
                Sheet.Cells_(Tuple.Create(Row, Col)) = value
            End Set
        End Property

        ''' <summary>Column widths are left to the program that opens the file.</summary>
        Public Function AutoFit() As Object
            Return Nothing
        End Function
    End Class

End Namespace
