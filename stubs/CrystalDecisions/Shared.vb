' Stand-in for CrystalDecisions.Shared (Crystal Reports, not served by any registry): the
' parameter, logon and export types that the program uses.

Namespace CrystalDecisions.Shared

    Public Enum ExportFormatType
        PortableDocFormat = 5
        ExcelRecord = 10
    End Enum

    Public Enum ReportObjectKind
        SubreportObject = 5
    End Enum

    Public MustInherit Class ParameterValue
    End Class

    Public Class ParameterDiscreteValue
        Inherits ParameterValue
        Public Property Value As Object
    End Class

    Public Class ParameterValues
        Inherits List(Of ParameterValue)
    End Class

    Public Class ConnectionInfo
        Public Property ServerName As String = ""
        Public Property DatabaseName As String = ""
        Public Property UserID As String = ""
        Public Property Password As String = ""
    End Class

    Public Class TableLogOnInfo
        Public Property ConnectionInfo As New ConnectionInfo
    End Class

End Namespace
