''' <summary>
''' Lets the user pick a date range and view one of several Crystal Reports, chosen by the shared
''' value rptstate, in CrystalReportViewer1. On load, the form hides the date labels and pickers for
''' state 7, whose query takes no dates. Button1 builds a whole-day range from the two pickers and
''' picks the report class and SQL text for the current state. It passes the SQL to CONNECT, then
''' binds the first table of DATA to the report and shows it. rptstate has to be set before the form
''' loads, and it is read again on each click.
''' </summary>
Public Class htrptview
#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    ''' <summary>
    ''' f1 is the first picker's date formatted with DateFormatStore, plus sp1; t1 is the second
    ''' picker's date plus sp2. Picking 1 March and 5 March gives f1 as formatted 1 March followed
    ''' by " 12:00:00:00 AM". States 1 and 3 filter on check_in_date, states 2, 4 and 5 on
    ''' check_out_date, and state 7 uses no range.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim cc As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim f1 As String
        Dim t1 As String
        ' sp1 and sp2 stretch the two dates to whole days. For 01/03 to 05/03 the range runs from
        ' midnight on the 1st to 11:59:59.997 PM on the 5th, the last moment a datetime holds.
        Dim sp1 As String = " 12:00:00:00 AM"
        Dim strsql As String
        Dim sp2 As String = " 11:59:59:997 PM"
        cc = Nothing

        ' State 1 lists guests who checked in within the range, joined to the billing rows whose
        ' head_id is 1 and whose amt_cr is above zero. DISTINCT drops rows the joins repeat.
        If rptstate = 1 Then
            f1 = Format(DateTimePicker1.Value.Date, DateFormatStore) + sp1
            t1 = Format(DateTimePicker2.Value.Date, DateFormatStore) + sp2

            cc = New check_inday
            strsql = "SELECT DISTINCT     tourist_mast.name, tourist_mast.address,     room_mast.Roomname, billing_head.check_in_date,billing_head.Bill_no,     billing_detail.amt_cr, billing_head.check_out_date,     billing_head.male, billing_head.female,     billing_head.child  FROM billing_head INNER JOIN     room_mast ON      billing_head.room_id = room_mast.id INNER JOIN     tourist_mast ON      billing_head.tourist_id = tourist_mast.id INNER JOIN     billing_detail ON      billing_head.id = billing_detail.tourist_id WHERE (billing_detail.head_id = 1) AND (billing_detail.amt_cr > 0) and  ( billing_head.check_in_date between '" & f1 & "' and ' " & t1 & "' ) order by billing_head.check_in_date "

            CONNECT(strsql, "view11")

            ' Of all the states, only state 1 calls RefreshReport, and it does so before the
            ' report source is replaced below.
            CrystalReportViewer1.RefreshReport()

        ElseIf rptstate = 2 Then
            ' State 2 lists check-outs in the range, taking billing rows with head_id 3 and a
            ' positive credit, ordered by check-out date.
            f1 = Format(DateTimePicker1.Value.Date, DateFormatStore)
            t1 = Format(DateTimePicker2.Value.Date, DateFormatStore)
            f1 = f1 + sp1
            t1 = t1 + sp2
            cc = New check_out
            strsql = "SELECT DISTINCT     billing_head.id, billing_head.bill_no, tourist_mast.name, tourist_mast.address,      tourist_mast.city, billing_head.check_in_date,      billing_head.check_out_date, billing_detail.amt_cr ,room_mast.Roomname FROM billing_head INNER JOIN     tourist_mast ON      billing_head.tourist_id = tourist_mast.id INNER JOIN     billing_detail ON      billing_head.id = billing_detail.tourist_id INNER JOIN     room_mast ON billing_head.room_id = room_mast.id WHERE (billing_detail.head_id = 3) AND (billing_detail.amt_cr > 0)  AND  (( billing_head.check_out_date between '" & f1 & "' and '" & t1 & " ' ) ) order by billing_head.check_out_date"
            CONNECT(strsql, "view1")

        ElseIf rptstate = 3 Then
            f1 = Format(DateTimePicker1.Value.Date, DateFormatStore)
            t1 = Format(DateTimePicker2.Value.Date, DateFormatStore)
            f1 = f1 + sp1
            t1 = t1 + sp2
            cc = New htDateWiseDeposit
            ' Besides the check-in range, state 3 keeps only rows where dept_id equals DeptId.
            ' DeptId is placed inside quotes, so it is compared as text.
            strsql = "SELECT billing_head.id, billing_head.bill_no, tourist_mast.name, tourist_mast.address,   tourist_mast.city, room_mast.Roomname,     billing_head.check_in_date, billing_head.check_out_date,             billing_head.deposite FROM billing_head INNER JOIN    tourist_mast ON     billing_head.tourist_id = tourist_mast.id INNER JOIN    room_mast ON billing_head.room_id = room_mast.id WHERE (( billing_head.check_in_date between '" & f1 & "' and '" & t1 & " ' ) )and (billing_head.dept_id = '" & DeptId & "') order by billing_head.check_in_date "
            CONNECT(strsql, "view1")

        ElseIf rptstate = 4 Then
            f1 = Format(DateTimePicker1.Value.Date, DateFormatStore)
            t1 = Format(DateTimePicker2.Value.Date, DateFormatStore)
            f1 = f1 + sp1
            t1 = t1 + sp2
            cc = New DepositeBackToCustomer
            ' State 4 groups by bill, head and guest fields. Its HAVING clause keeps head_id 3
            ' within the check-out range. BackDeposite sums deposite minus amt_cr for each group,
            ' so a single row with deposit 1000 and credit 600 gives 400.
            strsql = "SELECT  billing_detail.head_id,     SUM(billing_detail.amt_cr) AS TotalRent, billing_detail.amt_dr,     billing_detail.balance, head.head_name, tourist_mast.name,     tourist_mast.Deposite AS Deposite,     SUM(billing_head.deposite - billing_detail.amt_cr)     AS BackDeposite, billing_head.check_in_date,     billing_head.check_out_date FROM billing_head LEFT OUTER JOIN     tourist_mast ON      billing_head.tourist_id = tourist_mast.id RIGHT OUTER JOIN     head INNER JOIN     billing_detail ON head.head_id = billing_detail.head_id ON      billing_head.id = billing_detail.tourist_id GROUP BY billing_head.bill_no, billing_detail.head_id,      billing_detail.amt_dr, billing_detail.balance, head.head_name,      tourist_mast.name, tourist_mast.Deposite,      billing_head.check_in_date,      billing_head.check_out_date  HAVING ((billing_detail.head_id = 3)  AND  (billing_head.check_out_date between '" & f1 & "' and '" & t1 & " ' ) ) order by billing_head.check_out_date"
            CONNECT(strsql, "view5")


        ElseIf rptstate = 5 Then

            f1 = Format(DateTimePicker1.Value.Date, DateFormatStore)
            t1 = Format(DateTimePicker2.Value.Date, DateFormatStore)
            f1 = f1 + sp1
            t1 = t1 + sp2
            cc = New TotalDepositeBackToCustomer
            ' State 5 filters on the check-out range and DeptId, but sorts by check-in date. The
            ' outer joins start from room_mast, and the date filter then keeps only rows that have
            ' a billing head.
            strsql = "SELECT tourist_mast.id, billing_head.bill_no,     billing_head.check_out_date, tourist_mast.name,     billing_head.room_id, billing_head.check_in_date,     room_mast.Roomname, billing_head.deposite FROM billing_head RIGHT OUTER JOIN     room_mast ON      billing_head.room_id = room_mast.id LEFT OUTER JOIN     tourist_mast ON billing_head.tourist_id = tourist_mast.id   WHERE (( billing_head.check_Out_date between '" & f1 & "' and '" & t1 & " ' ) )and (billing_head.dept_id = '" & DeptId & "') order by billing_head.check_in_date "

            CONNECT(strsql, "view1")


        ElseIf rptstate = 7 Then
            cc = New htReserveDepositelist

            ' State 7 lists every reserve row with its room name and ignores the pickers, which is
            ' why Load hides them for this state.
            strsql = "SELECT reserve.*, room_mast.Roomname AS Expr1 FROM reserve LEFT OUTER JOIN     room_mast ON reserve.room_id = room_mast.id"
            CONNECT(strsql, "view1")

        End If

        ' The report takes its rows from the first table of DATA. That table follows the CONNECT
        ' call made in whichever branch ran above.
        cc.SummaryInfo.ReportTitle = ReportTitle
        cc.SetDataSource(DATA.Tables(0))
        ' The report that was on show before is released once this one replaces it.
        Dim shown As Object = CrystalReportViewer1.ReportSource
        CrystalReportViewer1.ReportSource = cc
        If shown IsNot Nothing Then shown.Dispose()

    End Sub



    Private Sub htrptview_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The controls are shown again for every other state, so a form reused with a new rptstate
        ' reflects that state when it loads.
        If rptstate = 7 Then
            Label1.Visible = False
            Label2.Visible = False
            DateTimePicker1.Visible = False
            DateTimePicker2.Visible = False
        Else
            Label1.Visible = True
            Label2.Visible = True
            DateTimePicker1.Visible = True
            DateTimePicker2.Visible = True

        End If

    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enter moves focus from the first picker to the second, and from the second to Button1, so a
    ''' report can be run from the keyboard alone.
    ''' </summary>
    Private Sub DateTimePicker1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateTimePicker1.KeyDown
        If e.KeyCode = Keys.Enter Then
            DateTimePicker2.Select()
        End If
    End Sub

    Private Sub DateTimePicker2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateTimePicker2.KeyDown
        If e.KeyCode = Keys.Enter Then
            Button1.Focus()
        End If
    End Sub
End Class
