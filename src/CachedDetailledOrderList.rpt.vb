' Hands the report engine cached instances of the DetailledOrderList report. The engine calls
' CreateReport for each new report document and reads its cache settings from the three
' properties. Each property setter discards the assigned value, so the settings cannot be changed
' from outside.
Option Strict Off
Option Explicit On

<Global.System.Drawing.ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedDetailledOrderList
    Inherits System.ComponentModel.Component
Implements CrystalDecisions.ReportSource.ICachedReport
 
  ''' <summary>
  ''' Always True, so the engine may cache the report documents this class produces.
  ''' </summary>
  Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set
            'Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Always False, so cached reports do not share database logon details.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo 
        Get
            Return False
        End Get
        Set
            'Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Cached entries use the library's default timeout, and nothing can change it.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
            'Do nothing
        End Set
    End Property

    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rpt As DetailledOrderList = New DetailledOrderList
      ' The new report receives this component's Site, so it runs in the same container as the
      ' component that created it.
      rpt.Site = MyBase.Site
        Return rpt
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' Nothing leaves the cache key to the engine's default.
        'The key is null by default, override GetCustomizedCacheKey to return your own custom key
        Return Nothing
    End Function
    
End Class
