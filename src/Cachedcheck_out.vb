' Gives the report cache what it needs to build and hold the check_out report. Each call to
' CreateReport returns a new check_out document. The properties fix caching on, database logon
' sharing off, and the timeout at the common default. Every setter discards its value, so only an
' override can change these.
Option Strict On


Option Explicit On


Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System
Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Design
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports System.Runtime.Serialization

<Global.System.Drawing.ToolboxBitmapAttribute(GetType(ExportOptions), "report.bmp")> _
Public Class Cachedcheck_out
    Inherits Component
    Implements ICachedReport

    Public Sub New()
        MyBase.New()
    End Sub

    <Browsable(False)> _
    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)
        End Set
    End Property

    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim Report As New check_out
        ' The new report shares this component's Site, which is Nothing if the component was never
        ' sited.
        Report.Site = Site

        Return Report
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        ' Nothing is read from request, so the same Nothing key comes back for every request.
        Dim key As String = Nothing

        Return key
    End Function
End Class
