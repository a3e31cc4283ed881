' Shows or prints one Crystal report for the number typed in txtRes. The shared UserFormType picks
' the report: 4 gives the deposit report filtered on Id, 5 gives the room service report filtered
' on bill_no, and any other value does nothing. Show hands a new report to the viewer and disposes
' the one it replaces. Print builds its own copy, prints it and disposes it at once.
Imports CrystalDecisions.CrystalReports.Engine

Public Class frmReservcationViewer

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        txtRes.Text = ""
        Me.Close()
    End Sub

    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click
        Dim MyReport As ReportDocument
        ' The current source is captured before either branch. If UserFormType is neither 4 nor 5,
        ' the source stays the same and nothing is disposed.
        Dim shown As Object = Me.CrystalReportViewer2.ReportSource
        If UserFormType = 4 Then
            MyReport = New htReserveDeposite
            ' Val keeps only the leading number, so "12a" filters on 12 and empty or non-numeric
            ' text filters on 0.
            MyReport.RecordSelectionFormula = "{Command.Id}=" & CStr(Val(Me.txtRes.Text))
            MyReport.SummaryInfo.ReportTitle = ReportTitle
            Me.CrystalReportViewer2.ReportSource = MyReport

        ElseIf UserFormType = 5 Then
            Dim OrderReport As ReportDocument
            OrderReport = New rptRoomServiceBiferGation
            OrderReport.RecordSelectionFormula = "{Command.bill_no}=" & CStr(Val(Me.txtRes.Text))
            OrderReport.SummaryInfo.ReportTitle = ReportTitle
            Me.CrystalReportViewer2.ReportSource = OrderReport
        End If
        ' The report that was on show before is released once another replaces it.
        If shown IsNot Nothing AndAlso shown IsNot Me.CrystalReportViewer2.ReportSource Then shown.Dispose()

    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim MyReport As ReportDocument
        If UserFormType = 4 Then
            MyReport = New htReserveDeposite
            MyReport.RecordSelectionFormula = "{Command.id}=" & CStr(Val(Me.txtRes.Text))
            MyReport.SummaryInfo.ReportTitle = ReportTitle
            ' Prints one uncollated copy of page 1 only.
            MyReport.PrintToPrinter(1, False, 1, 1)
            MyReport.Dispose()
        ElseIf UserFormType = 5 Then
            Dim OrderReport As ReportDocument
            OrderReport = New rptRoomServiceBiferGation
            OrderReport.RecordSelectionFormula = "{Command.bill_no}=" & CStr(Val(Me.txtRes.Text))
            OrderReport.SummaryInfo.ReportTitle = ReportTitle
            OrderReport.PrintToPrinter(1, False, 1, 1)
            OrderReport.Dispose()
        End If
    End Sub

    Private Sub txtRes_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRes.KeyDown
        If e.KeyCode = Keys.Return Then
            ' Enter only moves focus to Show rather than running it.
            btnShow.Focus()
        End If
    End Sub


    Private Sub frmReservcationViewer_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress

    End Sub

End Class
