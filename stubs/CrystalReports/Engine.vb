' Crystal Reports stand-in (no Crystal Reports runtime here): a report keeps what the program
' hands it (title, selection formula, parameter values, data table) so that the stand-in
' viewer can show it and PrintToPrinter can name it.
Imports System.Collections.Generic
Imports System.ComponentModel
Imports CrystalDecisions.Shared

Namespace CrystalDecisions.CrystalReports.Engine

    Public Class Section
        Public ReadOnly Index As Integer
        Public Sub New(ByVal index As Integer)
            Me.Index = index
        End Sub
    End Class

    ''' <summary>A list that makes its entries on first use, as the typed reports read them by position.</summary>
    Public Class GrowingList(Of T)
        Private ReadOnly items As New List(Of T)
        Private ReadOnly make As Func(Of Integer, T)
        Public Sub New(ByVal make As Func(Of Integer, T))
            Me.make = make
        End Sub
        Default Public ReadOnly Property Item(ByVal index As Integer) As T
            Get
                While items.Count <= index
                    items.Add(make(items.Count))
                End While
                Return items(index)
            End Get
        End Property
        Public ReadOnly Property All() As List(Of T)
            Get
                Return items
            End Get
        End Property
    End Class

    Public Class ReportDefinition
        Public ReadOnly Sections As New GrowingList(Of Section)(Function(i) New Section(i))
    End Class

    Public Class ParameterField
        Implements IParameterField
        Private ReadOnly fieldName As String
        Private value As Object
        Public Sub New(ByVal name As String)
            fieldName = name
        End Sub
        Public ReadOnly Property Name() As String Implements IParameterField.Name
            Get
                Return fieldName
            End Get
        End Property
        Public Property CurrentValue() As Object Implements IParameterField.CurrentValue
            Get
                Return value
            End Get
            Set(ByVal v As Object)
                value = v
            End Set
        End Property
    End Class

    Public Class DataDefinition
        Public ReadOnly ParameterFields As New GrowingList(Of IParameterField)(Function(i) New ParameterField("Parameter" & (i + 1)))
    End Class

    Public Class SummaryInfo
        Public ReportTitle As String
    End Class

    Public Class ReportDocument
        Inherits Component

        Public ReadOnly ReportDefinition As New ReportDefinition
        Public ReadOnly DataDefinition As New DataDefinition
        Public ReadOnly SummaryInfo As New SummaryInfo
        Public RecordSelectionFormula As String = ""
        Private table As DataTable

        ''' <summary>The rows the report draws: a DataTable, or the first table of a DataSet.</summary>
        Public Sub SetDataSource(ByVal source As Object)
            ' Only a DataSet's first table is kept here, and other source types fail the cast,
            ' while Crystal Reports uses all of a DataSet's tables.
            If TypeOf source Is DataSet Then
                table = DirectCast(source, DataSet).Tables(0)
            Else
                table = DirectCast(source, DataTable)
            End If
        End Sub

        Public ReadOnly Property DataSource() As DataTable
            Get
                Return table
            End Get
        End Property

        ''' <summary>
        ''' An unknown name adds a new parameter here, where Crystal Reports fails for a parameter
        ''' the report does not define.
        ''' </summary>
        Public Sub SetParameterValue(ByVal name As String, ByVal value As Object)
            For Each field As IParameterField In DataDefinition.ParameterFields.All
                If String.Equals(field.Name, name, StringComparison.OrdinalIgnoreCase) Then
                    field.CurrentValue = value
                    Exit Sub
                End If
            Next
            Dim added As New ParameterField(name)
            added.CurrentValue = value
            DataDefinition.ParameterFields.All.Add(added)
        End Sub

        Public Overridable ReadOnly Property ReportName() As String
            Get
                Return Me.GetType().Name
            End Get
        End Property

        ''' <summary>No printer here: one line naming the report and its formula goes to standard output.</summary>
        Public Sub PrintToPrinter(ByVal nCopies As Integer, ByVal collated As Boolean, ByVal startPageN As Integer, ByVal endPageN As Integer)
            ' Unlike Crystal Reports, which prints to the printer, this stub ignores copies,
            ' collation and pages and writes one line to standard output.
            Console.WriteLine("PrintToPrinter: " & ReportName & " " & RecordSelectionFormula)
        End Sub
    End Class

    Public Class ReportClass
        Inherits ReportDocument

        Public Overridable Property ResourceName() As String
        Public Overridable Property NewGenerator() As Boolean
        Public Overridable Property FullResourceName() As String

        Public Overrides ReadOnly Property ReportName() As String
            Get
                Return If(ResourceName, MyBase.ReportName)
            End Get
        End Property
    End Class

End Namespace
