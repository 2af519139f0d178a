' Stand-in for Crystal Reports (CrystalDecisions.*), a report renderer that needs Windows DLLs:
' only the types and members that the report components use. Nothing is rendered.
Imports System.ComponentModel

Namespace CrystalDecisions.Shared

    Public Class ExportOptions
    End Class

End Namespace

Namespace CrystalDecisions.CrystalReports.Engine

    ''' <summary>
    ''' A report; the generated report classes name their .rpt in ResourceName.
    ''' </summary>
    Public Class ReportDocument
        Inherits Component

        Public Overridable Property ResourceName() As String = ""

    End Class

End Namespace

Namespace CrystalDecisions.ReportSource

    Public Class RequestContext
    End Class

    Public Class CachedReportConstants
        Public Shared ReadOnly DEFAULT_TIMEOUT As TimeSpan = TimeSpan.FromMinutes(10)
    End Class

    Public Interface ICachedReport
        Property IsCacheable() As Boolean
        Property ShareDBLogonInfo() As Boolean
        Property CacheTimeOut() As TimeSpan
        Function CreateReport() As CrystalReports.Engine.ReportDocument
        Function GetCustomizedCacheKey(ByVal request As RequestContext) As String
    End Interface

End Namespace
