' Crystal Reports stand-in (no Crystal Reports runtime here): a viewer that draws plainly what
' its report holds: the data table row by row, else the report's name, title, selection formula
' and parameter values. The drawn text is also the control's Text.
Imports System.Text
Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Namespace CrystalDecisions.Windows.Forms

    Public Class CrystalReportViewer
        Inherits Control

        Private ReadOnly page As New TextBox
        Private source As Object
        Public ActiveViewIndex As Integer

        Public Sub New()
            page.Multiline = True
            page.ReadOnly = True
            page.ScrollBars = ScrollBars.Both
            page.WordWrap = False
            page.Dock = DockStyle.Fill
            page.Font = New Drawing.Font(Drawing.FontFamily.GenericMonospace, 9)
            Controls.Add(page)
        End Sub

        Public Property ReportSource() As Object
            Get
                Return source
            End Get
            Set(ByVal value As Object)
                source = value
                RefreshReport()
            End Set
        End Property

        ''' <summary>
        ''' Unlike Crystal Reports, which renders the designed report layout, this stub only writes
        ''' plain text lines (name, title, selection formula, parameter values, data rows) into a
        ''' text box and into the control's Text.
        ''' </summary>
        Public Sub RefreshReport()
            Dim report As ReportDocument = TryCast(source, ReportDocument)
            Dim text As New StringBuilder
            If report IsNot Nothing Then
                text.AppendLine(report.ReportName)
                text.AppendLine("Title: " & report.SummaryInfo.ReportTitle)
                If report.RecordSelectionFormula <> "" Then text.AppendLine("Selection: " & report.RecordSelectionFormula)
                For Each field As IParameterField In report.DataDefinition.ParameterFields.All
                    If field.CurrentValue IsNot Nothing Then text.AppendLine(field.Name & ": " & field.CurrentValue.ToString())
                Next
                If report.DataSource IsNot Nothing Then
                    Dim cells As New List(Of String)
                    For Each column As DataColumn In report.DataSource.Columns
                        cells.Add(column.ColumnName)
                    Next
                    text.AppendLine(String.Join(" | ", cells))
                    For Each row As DataRow In report.DataSource.Rows
                        cells.Clear()
                        For Each item As Object In row.ItemArray
                            cells.Add(Convert.ToString(item))
                        Next
                        text.AppendLine(String.Join(" | ", cells))
                    Next
                End If
            End If
            page.Text = text.ToString()
            Me.Text = page.Text
        End Sub
    End Class

End Namespace
