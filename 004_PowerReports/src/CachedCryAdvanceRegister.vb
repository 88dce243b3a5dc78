' Exposes the CryAdvanceRegister report as a designer component that the Crystal Reports caching
' layer can query, answering each cache question with a fixed value and building a fresh report
' document on request.
Imports System.ComponentModel

<System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedCryAdvanceRegister
    Inherits Component
                Implements CrystalDecisions.ReportSource.ICachedReport

    Public Sub New()
        MyBase.New()
    End Sub


    ''' <summary>
    ''' Always answers True and discards anything assigned, so caching cannot be turned off on an
    ''' instance; only an override can change it.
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
    ''' Always False with a no-op setter, so cached copies of this report are not told to share
    ''' database logon details.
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
    ''' Reports the library's default timeout constant; assigned values are ignored.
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
            Dim rptDoc As CryAdvanceRegister = New CryAdvanceRegister
            ' Each call builds a new CryAdvanceRegister, bound to the
            ' PowerReports.CryAdvanceRegister.rpt resource, and passes it this component's Site.
            rptDoc.Site = Me.Site
            Return  rptDoc
    End Function


    ''' <summary>
    ''' Returns Nothing for every request, so nothing in the request context is used to build a
    ''' custom cache key.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing

        Return key
    End Function
End Class
