' Presents the Cry_SUBGL1 report to the caching layer as a cacheable source, with settings that
' are constant and a method that creates a new report document each time.
Imports System.ComponentModel

<System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedCry_SUBGL1
    Inherits Component
                Implements CrystalDecisions.ReportSource.ICachedReport

    Public Sub New()
        MyBase.New()
    End Sub


    ''' <summary>
    ''' Constant True; because the setter stores nothing, cacheability can only change through an
    ''' override.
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
    ''' Constant False, so database logon details are not shared across cached copies; assignments
    ''' are ignored.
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
    ''' Returns the library's default cache timeout and discards any assigned value.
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
            Dim rptDoc As Cry_SUBGL1 = New Cry_SUBGL1
            ' A fresh Cry_SUBGL1, loaded from the PowerReports.Cry_SUBGL1.rpt resource, is made on
            ' every call and takes this component's Site.
            rptDoc.Site = Me.Site
            Return  rptDoc
    End Function


    ''' <summary>
    ''' Returns Nothing whatever the request holds, so no per-request cache key is supplied.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing

        Return key
    End Function
End Class
