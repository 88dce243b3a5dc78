' Exposes the Cry_KItSaleInd report to Crystal's cached report source through ICachedReport.
' CreateReport builds the report, and the properties give fixed cache settings whose setters
' discard any assigned value.
Option Explicit On

Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

<ToolboxBitmap(GetType(ExportOptions),"report.bmp")> _
Public Class CachedCry_KItSaleInd
   	Inherits Component
   	Implements ICachedReport
       ''' <summary>
       ''' Builds a new report on every call and passes on this component's Site, which stays
       ''' Nothing unless the component is sited in a container.
       ''' </summary>
       Public Overridable Function CreateReport() As ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
           Dim rpt As New Cry_KItSaleInd
           rpt.Site = Site
           return rpt
       End Function

       Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
           ' Always Nothing, so no request-specific cache key is supplied whatever the request
           ' holds.
           Dim key As String = Nothing

           Return key
       End Function

       ''' <summary>
       ''' Reads True even after assigning False; a subclass must override this to change it.
       ''' </summary>
       Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
           Get
               return True
           End Get
           Set
               'Do nothing
           End Set
       End Property

       ''' <summary>
       ''' Always False, whatever is assigned.
       ''' </summary>
       Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
           Get
               return False
           End Get
           Set
               'Do nothing
           End Set
       End Property

       Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
           Get
               Return CachedReportConstants.DEFAULT_TIMEOUT
           End Get
           Set
               'Do nothing
           End Set
       End Property
End Class
