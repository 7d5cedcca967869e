' Stand-in for CrystalDecisions.Shared (Crystal Reports, outside code): logon info, print and export enums.
Namespace CrystalDecisions.Shared

    ''' <summary>
    ''' Only two sizes are defined here; Crystal's enum lists many more paper sizes.
    ''' </summary>
    Public Enum PaperSize
        DefaultPaperSize = 0
        PaperA4 = 9
    End Enum

    Public Enum PaperSource
        Auto = 7
        Upper = 1
        Lower = 2
        Manual = 4
    End Enum

    Public Enum ExportFormatType
        NoFormat = 0
        CrystalReport = 1
        RichText = 2
        WordForWindows = 3
        Excel = 4
        PortableDocFormat = 5
        HTML32 = 6
        HTML40 = 7
    End Enum

    Public Enum OpenReportMethod
        OpenReportByDefault = 0
        OpenReportByTempCopy = 1
    End Enum

    Public Class ConnectionInfo
        Public Property ServerName As String = ""
        Public Property DatabaseName As String = ""
        Public Property UserID As String = ""
        Public Property Password As String = ""
        Public Property IntegratedSecurity As Boolean
    End Class

    Public Class TableLogOnInfo
        Public Property ConnectionInfo As New ConnectionInfo
        Public Property TableName As String = ""
    End Class

    Public Class ReportPageRequestContext
    End Class

End Namespace
