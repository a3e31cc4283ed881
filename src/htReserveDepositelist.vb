' Couples the embedded htReserveDepositelist.rpt to a typed ReportClass and to an ICachedReport
' component that produces it. The report class fixes both resource names and reaches its five
' sections only by index. It declares no parameter accessors. The cache component reports constant
' settings and returns a new, Site-linked report for each CreateReport call.
Option Strict Off
Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel

Public Class htReserveDepositelist
    Inherits ReportClass
    
    Public Overrides Property ResourceName() As String
        Get
            ' This is the bare file name of the embedded report, and it cannot be replaced because
            ' the setter is empty.
            Return "htReserveDepositelist.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            ' Always True, because the setter discards its argument.
            Return True
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    Public Overrides Property FullResourceName() As String
        Get
            ' The engine looks up the report by this manifest name. It must keep the
            ' Hotel_Management prefix and the exact file name, including case, that the .rpt was
            ' embedded with.
            Return "Hotel_Management.htReserveDepositelist.rpt"
        End Get
        Set
            'do nothing
        End Set
    End Property
    
    ''' <summary>
    ''' Kept out of the property grid and out of designer serialization, because the accessor only
    ''' reads the loaded definition.
    ''' </summary>
    <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    <Browsable(False)>  _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Lookup is purely positional: Section2 is Sections(1), Section5 is Sections(4). If
            ' the report's section layout changes, these names no longer point at the same
            ' sections.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property
    
    <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    <Browsable(False)>  _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property
    
    <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    <Browsable(False)>  _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property
    
    <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    <Browsable(False)>  _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property
    
    <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    <Browsable(False)>  _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property
End Class

''' <summary>
''' Inheriting Component and implementing ICachedReport lets a designer hold this object as the
''' source that the report cache draws instances from.
''' </summary>
<ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")>  _
Public Class CachedhtReserveDepositelist
    Inherits Component
    Implements ICachedReport
    
    <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    <Browsable(False)>  _
    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            ' Constant True, so instances from CreateReport may be cached.
            Return True
        End Get
        Set
            'do nothing
        End Set
    End Property
    
    <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    <Browsable(False)>  _
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            ' Constant False, so instances do not share database logon info.
            Return False
        End Get
        Set
            'do nothing
        End Set
    End Property
    
    <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    <Browsable(False)>  _
    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            ' The library-wide default timeout is used, with no override.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
            'do nothing
        End Set
    End Property
    
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements ICachedReport.CreateReport
        ' Every call builds an independent report object.
        Dim tempReport As htReserveDepositelist = New htReserveDepositelist
        ' The component's Site is copied so the report belongs to the same container.
        tempReport.Site = Me.Site
        Return tempReport
    End Function
    
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        ' Always yields Nothing and ignores the request.
        Dim key As String = Nothing
        Return key
    End Function
End Class
