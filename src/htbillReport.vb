' Gives the program a typed handle on the embedded htbillReport.rpt, with eleven sections and
' three parameter fields, all reached by index. Unlike the other report classes, the section
' property names do not follow the index order, so the numeric suffix in a name says nothing about
' the section's position. CachedhtbillReport supplies the cache settings and creates a fresh,
' Site-linked htbillReport on each CreateReport call. Callers set the three parameters on the
' returned instance by position.
Option Strict Off
Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel

Public Class htbillReport
    Inherits ReportClass
    
    Public Overrides Property ResourceName() As String
        Get
            ' Bare resource file name, and the setter ignores assignments.
            Return "htbillReport.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            ' Constant True, because the setter does nothing.
            Return True
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    Public Overrides Property FullResourceName() As String
        Get
            ' This must match the manifest name the .rpt was embedded under, which is the
            ' Hotel_Management namespace plus the file name. Otherwise the report definition
            ' cannot be located.
            Return "Hotel_Management.htbillReport.rpt"
        End Get
        Set
            'do nothing
        End Set
    End Property
    
    ''' <summary>
    ''' Hidden from the property grid and kept out of designer-generated code.
    ''' </summary>
    <Browsable(False)>  _
    <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Sections(0) is the first section in the .rpt's order.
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
    
    ''' <summary>
    ''' Despite its name, Section10 returns Sections(2), the third section in the report. Rely on
    ''' the index, not the suffix.
    ''' </summary>
    <Browsable(False)>  _
    <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section10() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property
    
    <Browsable(False)>  _
    <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section12() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section12 maps to index 3 and Section8 to index 4, so the suffixes run out of order.
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property
    
    <Browsable(False)>  _
    <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section8() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property
    
    <Browsable(False)>  _
    <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Worked example: Section3 returns Sections(5), the sixth section, not the third. Code
            ' that picked sections by the number in the name would address the wrong band.
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property
    
    <Browsable(False)>  _
    <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section9() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section9, Section13 and Section11 map to indices 6, 7 and 8 respectively.
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property
    
    <Browsable(False)>  _
    <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section13() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(7)
        End Get
    End Property
    
    <Browsable(False)>  _
    <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section11() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(8)
        End Get
    End Property
    
    <Browsable(False)>  _
    <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section4 and Section5 are the last two positions, 9 and 10. An .rpt with fewer than
            ' eleven sections makes these throw.
            Return Me.ReportDefinition.Sections(9)
        End Get
    End Property
    
    <Browsable(False)>  _
    <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(10)
        End Get
    End Property
    
    <Browsable(False)>  _
    <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_roomName() As CrystalDecisions.Shared.IParameterField
        Get
            ' The first parameter field by position. Each of the three parameter accessors depends
            ' on the parameter order in the .rpt.
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property

    <Browsable(False)>
    <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Parameter_Deposit() As CrystalDecisions.Shared.IParameterField
        Get
            ' The second parameter field, index 1. Reordering parameters in the report silently
            ' changes which field this returns.
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property
    ''' <summary>
    ''' Same hidden, non-browsable treatment as the other accessors, but without line-continuation
    ''' underscores.
    ''' </summary>
    <Browsable(False)>
    <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Parameter_roomname1() As CrystalDecisions.Shared.IParameterField
        Get
            ' The third parameter field, index 2. Parameter_roomName and Parameter_roomname1
            ' differ only in spelling, so pick them by index when setting values.
            Return Me.DataDefinition.ParameterFields(2)
        End Get
    End Property


End Class

''' <summary>
''' The Component base with ICachedReport makes this the cache-side factory for htbillReport. Its
''' toolbox icon is the report.bmp next to ExportOptions.
''' </summary>
<ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")>  _
Public Class CachedhtbillReport
    Inherits Component
    Implements ICachedReport
    
    <Browsable(False)>  _
    <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            ' Constant True, so the cache may hold instances from CreateReport.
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
            ' Constant False, so logon info is kept per instance.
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
            ' The library default timeout is returned, with no report-specific override.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
            'do nothing
        End Set
    End Property
    
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements ICachedReport.CreateReport
        ' Each call builds a new htbillReport, so its three parameters start unset for each
        ' caller.
        Dim tempReport As htbillReport = New htbillReport
        ' The component's Site is copied onto the report so both share one container.
        tempReport.Site = Me.Site
        Return tempReport
    End Function
    
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        ' Returns Nothing for every request, and the request is never examined.
        Dim key As String = Nothing
        Return key
    End Function
End Class
