''' <summary>
''' Previews or prints one of two Crystal reports, picked by the shared UserFormType value. With 6
''' it uses the bill report, filtered to the bill number typed in txtRes. With 7 it uses the general
''' register. The box starts out holding RestBill when the form loads, and each Show or Print click
''' builds a new report object titled with ReportTitle.
''' </summary>
Public Class VfrmRestViewer
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        txtRes.Text = ""
        Me.Close()
    End Sub

    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click
        Dim shown As Object = Me.CrystalReportViewer2.ReportSource

        ' A UserFormType other than 6 or 7 leaves the viewer's source as it was, so the disposal
        ' check below finds nothing to release.
        If UserFormType = 6 Then
            Dim rep As New rptRestBill
            ' Val reads the leading number of the text, so "125a" gives 125 and an empty box gives
            ' 0, making the filter {Command.BillNo}=0.
            rep.RecordSelectionFormula = "{Command.BillNo}=" & Val(txtRes.Text)
            rep.SummaryInfo.ReportTitle = ReportTitle
            Me.CrystalReportViewer2.ReportSource = rep
            Me.CrystalReportViewer2.RefreshReport()

        ElseIf UserFormType = 7 Then
            Dim rep As New rptGenaralRegistor
            rep.SummaryInfo.ReportTitle = ReportTitle
            Me.CrystalReportViewer2.ReportSource = rep
            Me.CrystalReportViewer2.RefreshReport()
        End If
        ' The report that was on show before is released once another replaces it.
        If shown IsNot Nothing AndAlso shown IsNot Me.CrystalReportViewer2.ReportSource Then shown.Dispose()

    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        If UserFormType = 6 Then
            Dim rep As New rptRestBill
            rep.RecordSelectionFormula = "{Command.BillNo}=" & Val(txtRes.Text)
            rep.SummaryInfo.ReportTitle = ReportTitle
            ' One copy, not collated, from page 1 to page 1, so only the bill's first page is
            ' printed.
            rep.PrintToPrinter(1, False, 1, 1)
            rep.Dispose()

        ElseIf UserFormType = 7 Then
            Dim rep As New rptGenaralRegistor
            rep.SummaryInfo.ReportTitle = ReportTitle
            ' Pages 0 to 0 print every page of the register.
            rep.PrintToPrinter(1, False, 0, 0)
            rep.Dispose()
        End If

    End Sub

    Private Sub txtRes_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRes.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter only moves focus to the Show button. A second Enter, or a click, is what
            ' builds the report.
            btnShow.Focus()
        End If
    End Sub

    Private Sub VfrmRestViewer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.txtRes.Text = RestBill
    End Sub

End Class
