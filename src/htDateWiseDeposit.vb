' Binds the embedded htDateWiseDeposit.rpt to a typed ReportClass and supplies a matching
' ICachedReport component. The report class exposes five sections by position and has no typed
' parameter accessors. The cached component creates a new htDateWiseDeposit on each CreateReport
' call and copies its own Site onto it.
Option Strict Off
Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel

Public Class htDateWiseDeposit
    Inherits ReportClass
    
    Public Overrides Property ResourceName() As String
        Get
            ' The setter does nothing, so the resource name is fixed at this value.
            Return "htDateWiseDeposit.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            ' This is returned to the base ReportClass as a constant. Assignments are dropped,
            ' like every other setter in this file.
            Return True
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    Public Overrides Property FullResourceName() As String
        Get
            ' This must equal the manifest name the .rpt is embedded under, which is the namespace
            ' prefix plus the file name. Otherwise the engine cannot load the definition.
            Return "Hotel_Management.htDateWiseDeposit.rpt"
        End Get
        Set
            'do nothing
        End Set
    End Property
    
    ''' <summary>
    ''' Both attributes keep the accessor out of the property grid and out of serialized designer
    ''' code.
    ''' </summary>
    <Browsable(False)>  _
    <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 0 is the first section in the .rpt's own order. Section1 to Section5 map to
            ' indices 0 to 4, and an .rpt with fewer sections makes the higher accessors throw.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property
    
    <Browsable(False)>  _
    <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property
    
    <Browsable(False)>  _
    <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property
    
    <Browsable(False)>  _
    <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property
    
    <Browsable(False)>  _
    <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property
End Class

''' <summary>
''' The Component base lets this class be placed on a designer surface. Its icon comes from the
''' report.bmp resource in the Crystal shared assembly.
''' </summary>
<ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")>  _
Public Class CachedhtDateWiseDeposit
    Inherits Component
    Implements ICachedReport
    
    <Browsable(False)>  _
    <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            ' Fixed at True, so the cache may hold instances built by CreateReport.
            Return True
        End Get
        Set
            'do nothing
        End Set
    End Property
    
    <Browsable(False)>  _
    <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            ' Fixed at False, so database logon info is not shared.
            Return False
        End Get
        Set
            'do nothing
        End Set
    End Property
    
    <Browsable(False)>  _
    <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            ' The library's default timeout is used, and no per-report value is set.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
            'do nothing
        End Set
    End Property
    
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements ICachedReport.CreateReport
        ' Each call yields a separate report object. Copying Site keeps that object in the same
        ' container as this component.
        Dim tempReport As htDateWiseDeposit = New htDateWiseDeposit
        tempReport.Site = Me.Site
        Return tempReport
    End Function
    
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        ' Returns Nothing for every request without inspecting it.
        Dim key As String = Nothing
        Return key
    End Function
End Class
