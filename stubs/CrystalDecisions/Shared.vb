' Stand-in for the Crystal Reports run time (CrystalDecisions.Shared): plain value holders, no renderer.
Namespace CrystalDecisions.Shared

    Public Interface IParameterField
        ReadOnly Property Name As String
    End Interface

    Public Class ParameterValue
    End Class

    Public Class ParameterDiscreteValue
        Inherits ParameterValue
        Public Property Value As Object
    End Class

    Public Class ParameterValues
        Inherits System.Collections.ObjectModel.Collection(Of ParameterValue)
    End Class

    Public Enum ExportDestinationType
        NoDestination = 0
        DiskFile = 1
    End Enum

    Public Enum ExportFormatType
        NoFormat = 0
        CrystalReport = 1
        RichText = 2
        WordForWindows = 3
        Excel = 4
        PortableDocFormat = 5
        Text = 8
    End Enum

    Public Class DiskFileDestinationOptions
        Public Property DiskFileName As String
    End Class

    Public Class PdfRtfWordFormatOptions
    End Class

    Public Class ExportOptions
        Public Property DestinationOptions As Object
        Public Property ExportDestinationType As ExportDestinationType
        Public Property ExportFormatType As ExportFormatType
        Public Property FormatOptions As Object
    End Class

    Public Class RequestContext
    End Class

End Namespace

Namespace CrystalDecisions.Shared
    Public Enum PaperSize
        ''' <summary>
        ''' Crystal Reports lists many paper sizes; this stub has only the default.
        ''' </summary>
        DefaultPaperSize = 0
    End Enum
End Namespace
