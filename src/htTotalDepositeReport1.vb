' Exposes the embedded htTotalDepositeReport1.rpt as a typed ReportClass with five positional
' sections and two positional parameter fields. It is paired with CachedhtTotalDepositeReport1,
' which gives the report cache a fresh instance on each CreateReport call. The parameters are
' reached as ParameterFields(0) and ParameterFields(1) of whichever instance the caller holds. The
' mapping therefore depends on the order of parameters inside the .rpt, not on their names.
Option Strict Off
Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel

Public Class htTotalDepositeReport1
    Inherits ReportClass
    
    Public Overrides Property ResourceName() As String
        Get
            ' Fixed short resource name, because the setter drops any assignment.
            Return "htTotalDepositeReport1.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            ' Always reported as True, and it cannot be changed at run time.
            Return True
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    Public Overrides Property FullResourceName() As String
        Get
            ' This must match the embedded resource name exactly, which is the assembly namespace
            ' plus the file name including the trailing 1. A mismatch leaves the engine without a
            ' definition to load.
            Return "Hotel_Management.htTotalDepositeReport1.rpt"
        End Get
        Set
            'do nothing
        End Set
    End Property
    
    ''' <summary>
    ''' Hidden from the property grid and from designer-generated code, like every accessor here,
    ''' whatever order the two attributes are listed in.
    ''' </summary>
    <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    <Browsable(False)>  _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Sections are read by index, so Section1 to Section5 are Sections(0) to Sections(4).
            ' A report with fewer sections makes the later accessors throw.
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
    
    <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    <Browsable(False)>  _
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
    
    <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    <Browsable(False)>  _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property
    
    ''' <summary>
    ''' Not browsable and not serialized by designers.
    ''' </summary>
    <Browsable(False)>  _
    <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_RoomName() As CrystalDecisions.Shared.IParameterField
        Get
            ' The first parameter field by position. Its name here only describes it and does not
            ' affect the lookup.
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property
    
    <Browsable(False)>  _
    <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_rn() As CrystalDecisions.Shared.IParameterField
        Get
            ' The second parameter field, index 1. Swapping the two parameters in the .rpt would
            ' make Parameter_RoomName and Parameter_rn return each other's fields.
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property
End Class

''' <summary>
''' The toolbox icon comes from report.bmp beside ExportOptions.
''' </summary>
<ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")>  _
Public Class CachedhtTotalDepositeReport1
    Inherits Component
    Implements ICachedReport
    
    <Browsable(False)>  _
    <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            ' Caching is permitted, and the setter cannot disable it.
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
            ' Database logon info is not shared, and assignments are ignored.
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
            ' The library default timeout is used for this report.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
            'do nothing
        End Set
    End Property
    
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements ICachedReport.CreateReport
        ' A new report is created per call, so parameter values set on one instance stay with that
        ' instance.
        Dim tempReport As htTotalDepositeReport1 = New htTotalDepositeReport1
        ' Copying Site keeps the new report in this component's container.
        tempReport.Site = Me.Site
        Return tempReport
    End Function
    
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        ' No customized cache key for any request, and the request is not read.
        Dim key As String = Nothing
        Return key
    End Function
End Class
