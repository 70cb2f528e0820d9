' Stand-in for CrystalDecisions.Shared: export settings of a report document.
Namespace CrystalDecisions.[Shared]

    Public Enum ExportFormatType
        ''' <summary>
        ''' Only PDF exists here; Crystal also lists Word, Excel and other formats.
        ''' </summary>
        PortableDocFormat
    End Enum

    Public Enum ExportDestinationType
        DiskFile
    End Enum

    Public Class ExportOptions
        Public Property ExportDestinationType As ExportDestinationType
        Public Property ExportFormatType As ExportFormatType
        Public Property DestinationOptions As Object
        Public Property FormatOptions As Object
    End Class

    Public Class DiskFileDestinationOptions
        Public Property DiskFileName As String
    End Class

    Public Class PdfRtfWordFormatOptions
    End Class

End Namespace
