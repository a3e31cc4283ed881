' Wraps one embedded Crystal Reports definition in a strongly typed report class and pairs it with
' a cache component. htCusDeposit fixes which .rpt resource the engine loads, and it exposes the
' five sections and the single parameter field by position. CachedhtCusDeposit gives the report
' cache a new htCusDeposit through CreateReport. The only thing the two classes share is the Site
' that CreateReport copies from the component onto the new report.
Option Strict Off
Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel

Public Class htCusDeposit
    Inherits ReportClass
    
    Public Overrides Property ResourceName() As String
        Get
            ' This is the short file name of the embedded report. The setter discards any value
            ' assigned to it, so the name can only change by editing this literal.
            Return "htCusDeposit.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    Public Overrides Property FullResourceName() As String
        Get
            ' This must match the name the .rpt was embedded under, which is the root namespace
            ' followed by the file name. If either side is renamed without the other, the engine
            ' has no resource by this name to load.
            Return "Hotel_Management.htCusDeposit.rpt"
        End Get
        Set
            'do nothing
        End Set
    End Property
    
    ''' <summary>
    ''' Hidden serialization and Browsable(False) keep this computed accessor out of the property
    ''' grid and out of designer-generated code, because it only reads the loaded definition.
    ''' </summary>
    <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    <Browsable(False)>  _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Sections are taken by position, not by name, so Section1 is index 0. If the .rpt
            ' gains, loses or reorders sections, these accessors return different sections. An
            ' index past the last section throws.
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
    
    <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    <Browsable(False)>  _
    Public ReadOnly Property Parameter_Roomname() As CrystalDecisions.Shared.IParameterField
        Get
            ' The parameter is also found by position. Setting values through it assumes this
            ' parameter stays first in the .rpt's parameter list, so reordering the parameters
            ' silently rebinds the property.
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property
End Class

''' <summary>
''' The toolbox icon is read from the report.bmp resource that sits beside ExportOptions in the
''' Crystal shared assembly.
''' </summary>
<ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")>  _
Public Class CachedhtCusDeposit
    Inherits Component
    Implements ICachedReport
    
    <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    <Browsable(False)>  _
    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            ' Every setter in this class ignores its value, so these cache settings act as
            ' constants. Instances may be cached, logon info is not shared, and the timeout is the
            ' library default.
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
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
            'do nothing
        End Set
    End Property
    
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements ICachedReport.CreateReport
        ' A new report object is built on every call, so separate calls never hand back the same
        ' instance.
        Dim tempReport As htCusDeposit = New htCusDeposit
        ' The component's Site is passed on so the report sits in the same container as this
        ' component.
        tempReport.Site = Me.Site
        Return tempReport
    End Function
    
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        ' No customized key is produced for any request, and the request argument is never read.
        Dim key As String = Nothing
        Return key
    End Function
End Class
