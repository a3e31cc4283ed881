' Gives the program a typed handle on the embedded htReserveDeposite.rpt and a cache-aware factory
' for it. The report class pins the resource names, exposes five sections by index, and exposes
' one parameter field by index. CachedhtReserveDeposite supplies fixed cache settings and builds a
' fresh report per CreateReport call. A caller sets the parameter on the instance it gets back
' before the report is shown or exported.
Option Strict Off
Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel

Public Class htReserveDeposite
    Inherits ReportClass
    
    Public Overrides Property ResourceName() As String
        Get
            ' Assignments to this property are ignored, so the value below is always the one
            ' reported.
            Return "htReserveDeposite.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            ' The value is constant True, and the empty setter makes it impossible to change at
            ' run time.
            Return True
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    Public Overrides Property FullResourceName() As String
        Get
            ' The namespace part must match the assembly's root namespace. For example, a file
            ' renamed to X.rpt would need this to read Hotel_Management.X.rpt, or the embedded
            ' definition is not found.
            Return "Hotel_Management.htReserveDeposite.rpt"
        End Get
        Set
            'do nothing
        End Set
    End Property
    
    ''' <summary>
    ''' These attributes hide the accessor from the property grid and stop designers from writing it
    ''' into generated code.
    ''' </summary>
    <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    <Browsable(False)>  _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Sections(0) is the first section in the .rpt. Each following accessor is one index
            ' higher, up to Sections(4), so adding or removing sections in the report shifts what
            ' these return.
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
    
    ''' <summary>
    ''' Not shown in the property grid and not serialized by designers.
    ''' </summary>
    <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    <Browsable(False)>  _
    Public ReadOnly Property Parameter_Roomname() As CrystalDecisions.Shared.IParameterField
        Get
            ' This is bound by position, not by name, so it is correct only while this parameter
            ' stays first in the report's parameter list. An .rpt with no parameters makes this
            ' throw.
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property
End Class

''' <summary>
''' The toolbox bitmap is resolved from report.bmp next to the ExportOptions type.
''' </summary>
<ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")>  _
Public Class CachedhtReserveDeposite
    Inherits Component
    Implements ICachedReport
    
    <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    <Browsable(False)>  _
    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            ' The cache is allowed to keep these reports, and the setter cannot turn that off.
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
            ' Logon info is kept per instance rather than shared, and this cannot be changed
            ' through the setter.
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
            ' This defers to the library default, so every report in this pattern shares the same
            ' timeout.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
            'do nothing
        End Set
    End Property
    
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements ICachedReport.CreateReport
        ' A fresh report is created per call, so a parameter set on one returned instance does not
        ' carry over to another.
        Dim tempReport As htReserveDeposite = New htReserveDeposite
        ' Passing the Site along keeps the new report in the component's container.
        tempReport.Site = Me.Site
        Return tempReport
    End Function
    
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        ' Nothing is returned regardless of the request, which is never read.
        Dim key As String = Nothing
        Return key
    End Function
End Class
