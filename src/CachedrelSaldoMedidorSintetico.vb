Imports System.ComponentModel
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource

''' <summary>
''' Component that gives Crystal Reports a new relSaldoMedidorSintetico on request and fixes how the
''' cache treats it.
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedrelSaldoMedidorSintetico
    Inherits Component
    Implements ICachedReport

  ''' <summary>
  ''' By default, the CachedReportObject caches reports.  If you do not want a report to be cached
  ''' set this property to false.
  ''' </summary>
  <Browsable(False)> _
  Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
    Get
      ' Always True; the setter discards its value, so this report is offered for caching whatever
      ' is assigned.
      Return True
    End Get
    Set(ByVal Value As Boolean)

    End Set
  End Property

  ''' <summary>
  ''' Set this property to true to enable the sharing of dbLogon information between the
  ''' top level report and all of its subreports.  Setting this property to false will require
  ''' that every report have dbLogon information set.
  ''' </summary>
  <Browsable(False)> _
  Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
    Get
      ' Always False with an ignored setter, so the main report and every subreport each need
      ' their own logon information.
      Return False
    End Get
    Set(ByVal Value As Boolean)

    End Set
  End Property

  ''' <summary>
  ''' This is the timespan that the report is considered to be fresh in the cache.  
  ''' After this period of time, the ReportSource object will reload the report.
  ''' </summary>
  <Browsable(False)> _
  Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
    Get
      ' Freshness period is always CachedReportConstants.DEFAULT_TIMEOUT; a value set from outside
      ' is dropped.
      Return CachedReportConstants.DEFAULT_TIMEOUT
    End Get
    Set(ByVal Value As TimeSpan)

    End Set
  End Property

  ''' <summary>
  ''' Creates the CrystalReport object and sets the Site property on 
  ''' the report object.  This is needed for the report to handle
  ''' currency, number, and date formats properly.  If your report
  ''' does not have parameters and uses a data source that is not 
  ''' password protected, you can set the ReportSource property 
  ''' instead of the ReportDocument property and not
  ''' have to create an instance of the ReportDocument.
  ''' If your report has a data source that is password protected, 
  ''' you must set the ReportDocument.DataDefinition.ConfirmDBConnectionInfo
  ''' with either the username and password explicitly to connect to
  ''' the database or prompt the user for the username and password.
  ''' </summary>
  Public Overridable Function CreateReport() As ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
    Dim report As relSaldoMedidorSintetico = New relSaldoMedidorSintetico
    ' Passes this component's Site on; an unsited component hands the report Nothing.
    report.Site = Site
    Return report
  End Function

  ''' <summary>
  ''' Returns a custom string that is used to get the cache key. You
  ''' can return string.Empty if the cache key is calculated some other
  ''' way.
  ''' </summary>
  ''' <remarks>See the ICachedReport for more information</remarks>
  Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
    ' Nothing, not String.Empty, is returned regardless of the request, so this method adds
    ' nothing request-specific to the key.
    Return Nothing
  End Function
End Class
