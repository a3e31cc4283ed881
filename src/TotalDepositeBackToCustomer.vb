' Names the embedded TotalDepositeBackToCustomer.rpt so that the Crystal Reports ReportClass base
' can load that layout from the assembly; htrptview shows it for report state 5.
Option Strict Off
Option Explicit On

Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports System

''' <summary>
''' Typed wrapper for the TotalDepositeBackToCustomer.rpt report embedded in the assembly.
''' </summary>
Public Class TotalDepositeBackToCustomer
    Inherits ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Assignments to this setter are discarded, so each instance always loads this same resource.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "TotalDepositeBackToCustomer.rpt"
        End Get
        Set(ByVal value As String)
            'Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)
            'Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Manifest name made of the Hotel_Management root namespace plus the file name; it must match
    ''' the embedded resource's name exactly, or the report cannot be found.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "Hotel_Management.TotalDepositeBackToCustomer.rpt"
        End Get
        Set(ByVal value As String)
            'Do nothing
        End Set
    End Property

End Class
