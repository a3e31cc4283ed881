' Shows and prints a bill report for the bill number typed into txtBillNo. Pressing Enter there
' runs the same path as btnShow: find the bill's tourist_id in billing_head, show that tourist's
' deposite from tourist_mast in txtDeposite, read the bill's room names, then give the viewer an
' htbillReport filtered to that bill. btnPrint builds its own report with the same filter and
' title and prints it without touching the viewer. Each query closes the shared cn if it is open,
' then reopens it.
Imports System.Data.SqlClient

Public Class htvieverbill

    Dim cmd As SqlCommand
	    Dim dr As SqlDataReader
	    Dim strselect As String
    Dim RoomNameStor As String

	Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click
		Dim intId As Integer
		Dim intdeposite As Integer
		Dim firstXr As CrystalDecisions.CrystalReports.Engine.ReportDocument


		' Closing first keeps Open from failing when an earlier step left cn open.
		If cn.State = ConnectionState.Open Then
			cn.Close()
		End If

		cn.Open()
		strselect = "select tourist_id from billing_head where bill_no=@bill_no"
		cmd = New SqlCommand(strselect, cn)
		cmd.Parameters.AddWithValue("@bill_no", txtBillNo.Text)
		dr = cmd.ExecuteReader(CommandBehavior.Default)
		' If several rows match, the last one read wins; if none match, intId stays 0 and the
		' deposit query looks up id 0.
		While dr.Read
			intId = dr(0)
		End While
		cn.Close()

		If cn.State = ConnectionState.Open Then
			cn.Close()
		End If
		cn.Open()
        strselect = "select deposite from tourist_mast where id='" & Val(intId) & "'"
		cmd = New SqlCommand(strselect, cn)
		dr = cmd.ExecuteReader(CommandBehavior.Default)
		While dr.Read
            ' A NULL deposit becomes 0, and when no row is found intdeposite stays 0, so
            ' txtDeposite shows 0.
            intdeposite = IIf(IsDBNull(dr(0)), 0, dr(0))
		End While
		cn.Close()

		txtDeposite.Text = intdeposite

        strselect = "SELECT room_mast.Roomname, billing_head.bill_no FROM billing_head RIGHT OUTER JOIN     room_mast ON billing_head.room_id = room_mast.id WHERE (billing_head.bill_no = '" & Val(txtBillNo.Text) & "') "
        RoomNameStor = ""

        
        If cn.State = ConnectionState.Open Then
            cn.Close()
        End If

        cn.Open()
        cmd = New SqlCommand(strselect, cn)
        dr = cmd.ExecuteReader()
        While dr.Read

            ' Each name gets a leading comma, so rooms A and B give ",A,B".
            RoomNameStor = RoomNameStor & "," & dr(0)

        End While

        cn.Close()
        firstXr = New htbillReport
        ' Val reads the leading digits, so "12ab" filters on 12 and empty text filters on 0.
        firstXr.RecordSelectionFormula = "{Command.bill_no}=" & Val(txtBillNo.Text)
        firstXr.SummaryInfo.ReportTitle = ReportTitle
        ' The report that was on show before is released once this one replaces it.
        Dim shown As Object = CrystalReportViewer1.ReportSource
		CrystalReportViewer1.ReportSource = firstXr
        If shown IsNot Nothing Then shown.Dispose()
	End Sub

	Private Sub htvieverbill_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		' The box starts on intBill_No and takes focus, so Enter shows it at once.
		txtBillNo.Text = intBill_No
		txtBillNo.Select()
	End Sub

	Private Sub txtBillNo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBillNo.KeyDown
		If e.KeyCode = Keys.Enter Then
			' Passing 0 as sender is harmless because btnShow_Click never reads its arguments.
			btnShow_Click(0, System.EventArgs.Empty)
		End If
	End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim firstXr As CrystalDecisions.CrystalReports.Engine.ReportDocument

        firstXr = New htbillReport
        firstXr.RecordSelectionFormula = "{Command.bill_no}=" & Val(txtBillNo.Text)

        firstXr.SummaryInfo.ReportTitle = ReportTitle


        ' Prints one uncollated copy, from page 1 to page 1.
        firstXr.PrintToPrinter(1, False, 1, 1)
        firstXr.Dispose()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub txtBillNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBillNo.TextChanged

    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub

End Class
