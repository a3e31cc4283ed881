Imports System.Data.SqlClient

''' <summary>
''' Shows one deposit receipt. DepositType 0 comes from Report > Customer > Deposite, 1 from the
''' Booking screen right after a deposit (intdeposite_id holds its billing_detail row), 2 from
''' Report > Booking > Deposite Forword.
''' </summary>
Public Class htFrmDepositeViewer

    Dim cmd As SqlCommand
    Dim dr As SqlDataReader
    Dim strselect As String
    Dim RoomNameStor As String

    ''' <summary>
    ''' Builds the report for DepositType, filtered by the bill number (and by the deposit row for
    ''' 1), with the bill's room names as its room-name parameter.
    ''' </summary>
    Private Function DepositeReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim firstXr As CrystalDecisions.CrystalReports.Engine.ReportDocument

        strselect = "SELECT room_mast.Roomname, billing_head.bill_no FROM billing_head RIGHT OUTER JOIN     room_mast ON billing_head.room_id = room_mast.id WHERE (billing_head.bill_no = @bill_no) "
        RoomNameStor = ""

        If cn.State = ConnectionState.Open Then
            cn.Close()
        End If
        cn.Open()
        cmd = New SqlCommand(strselect, cn)
        cmd.Parameters.AddWithValue("@bill_no", Val(txtBillNo.Text))
        dr = cmd.ExecuteReader()
        While dr.Read
            RoomNameStor = RoomNameStor & "," & dr(0)
        End While
        cn.Close()
        ' The leading comma is dropped, so rooms 101 and 102 give "101,102".
        RoomNameStor = Mid(RoomNameStor, 2)

        If DepositType = 2 Then
            firstXr = New htTotalDepositeReport1
            firstXr.SetParameterValue("RoomName", RoomNameStor)
        Else
            firstXr = New htCusDeposit
            firstXr.SetParameterValue("Roomname", RoomNameStor)
        End If
        ' Val keeps only the leading number, so empty text filters on 0.
        firstXr.RecordSelectionFormula = "{Command.bill_no}=" & Val(txtBillNo.Text)
        If DepositType = 1 Then
            firstXr.RecordSelectionFormula = firstXr.RecordSelectionFormula & " and {Command.id}=" & intdeposite_id
        End If
        firstXr.SummaryInfo.ReportTitle = ReportTitle
        Return firstXr
    End Function

    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click
        ' The report that was on show before is released once this one replaces it.
        Dim shown As Object = CrystalReportViewer1.ReportSource
        CrystalReportViewer1.ReportSource = DepositeReport()
        If shown IsNot Nothing Then shown.Dispose()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' One copy, uncollated, pages 1 to 1, so only the first page prints.
        Dim printed = DepositeReport()
        printed.PrintToPrinter(1, False, 1, 1)
        printed.Dispose()
    End Sub

    Private Sub htFrmDepositeViewer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtBillNo.Text = intBill_No
        txtBillNo.Select()
    End Sub

    Private Sub txtBillNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBillNo.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnShow_Click(0, System.EventArgs.Empty)
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
