' The Report menu's Bill viewer, the date-range reports of htrptview and the room service and
' general register viewers, opened as MDI opens them and driven through their own handlers. The
' viewer's text is the report as drawn.
Public Class ReportTests

    ' Two stays written as the Booking screen writes them (check in, deposit 500, check out with
    ' rent 2000, a reservation a month on): Ravi in room 101 on bill 1 from 10/03/2026 2:15 PM to
    ' 15/03/2026 4:00 PM, Mona in room 102 on bill 2 in April.
    Private Function Open() As MDI
        Dim window = Ui.LogIn()
        Stay(1, "Ravi", #3/10/2026 2:15:00 PM#, #3/15/2026 4:00:00 PM#)
        Stay(2, "Mona", #4/20/2026 9:00:00 AM#, #4/22/2026 11:00:00 AM#)
        Return window
    End Function

    Private Sub Stay(ByVal n As Integer, ByVal name As String, ByVal checkIn As Date, ByVal checkOut As Date)
        Dim who = "'" & UserId & "','" & DeptId & "'"
        Ui.Rows("insert into room_mast values('10" & n & "','1',1000,2,1,1,0,0,1,0," & DeptId & ")")
        Ui.Rows("insert into tourist_mast(tourist_id,name,address,city,State,pin,phone,profession,Day,Deposite ,TotalPerson,Nationality,Mobile,CommingFrom,PorposeOfVisite,Amount,CheckNo,Status,photo,Sing,RoomNo,TotalRoom)" & _
                "values('" & n & "','" & name & "','Delhi','Delhi','','','','','2',0,1,'','','','','0','',1,0,0,0,0)")
        Ui.Rows("insert into billing_head values(" & n & "," & n & ",'" & n & "','0','1','0','0','" & checkIn & "', '11/11/1999','" & checkIn.AddDays(2) & "'," & who & ",0)")
        Ui.Rows("insert into billing_detail values(" & n & ",1,'" & checkIn & "',500,'0','500'," & who & ")")
        Ui.Rows("insert into billing_detail values(" & n & ",7 ,'" & checkIn & "','0','500','500'," & who & ")")
        Ui.Rows("update billing_head set deposite = (deposite + '500') where id = " & n)
        Ui.Rows("update tourist_mast set deposite='500' where id=" & n)
        Ui.Rows("update billing_head set check_out_date = '" & checkOut & "' where id = " & n)
        Ui.Rows("insert into billing_detail values(" & n & ",'3' , '" & checkOut & "','2000','0','-2000'," & who & ")")
        Ui.Rows("insert into billing_detail values(" & n & ",'1' , '" & checkOut & "','0','2000','-2000'," & who & ")")
        Ui.Rows("insert into reserve(room_id,start_date,end_date,party_name,address,city,user_id,dept_id,phone,Amount,CheckNo,ReserveCancel,NoDay,Male,Female,Child,resDate,Nationality,Mobile,CommingFrom,PorposeOfVisite,State,profession)" & _
                "values(" & n & ",'" & checkIn.AddDays(30).Date & "','" & checkIn.AddDays(31).Date & "','" & name & " Party','Delhi','Delhi'," & who & ",'','300','','booked',1,1,0,0,'" & checkIn.Date & "','','','','','','')")
    End Sub

    ' Report > Booking > CheckIn (1), CheckOut (2), Deposit (3), Deposite Return (5) and Other
    ' Report > Deposite Back To Customer (4), asked for 01/03 to 15/03/2026: Ravi's stay shows
    ' (his check out on the last day's afternoon too), Mona's April stay does not.
    <Theory>
    <InlineData(1, "check_inday", "Ravi | Delhi | 101 | 10/03/2026 2:15:00 PM | 1 | 500 |")>
    <InlineData(2, "check_out", "| Ravi | Delhi | Delhi | 10/03/2026 2:15:00 PM | 15/03/2026 4:00:00 PM | 2000 | 101")>
    <InlineData(3, "htDateWiseDeposit", "| Ravi | Delhi | Delhi | 101 | 10/03/2026 2:15:00 PM | 15/03/2026 4:00:00 PM | 500")>
    <InlineData(4, "DepositeBackToCustomer", "3 | 2000 | 0 | -2000 | Rent | Ravi | 500 | -1500 |")>
    <InlineData(5, "TotalDepositeBackToCustomer", "| 15/03/2026 4:00:00 PM | Ravi | 1 | 10/03/2026 2:15:00 PM | 101 | 500")>
    Public Sub DateReportsShowTheStaysOfThePickedDays(ByVal state As Integer, ByVal report As String, ByVal row As String)
        Open()
        Dim f As New htrptview
        rptstate = state
        f.Show()
        f.DateTimePicker1.Value = #3/1/2026#
        f.DateTimePicker2.Value = #3/15/2026#
        f.Button1.PerformClick()
        Dim shown = f.CrystalReportViewer1.Text
        f.Close()
        Assert.StartsWith(report & ".rpt" & vbLf & "Title: Hotel India Ltd." & vbLf, shown)
        Assert.Contains(row, shown)
        Assert.DoesNotContain("Mona", shown)
    End Sub

    ' Report > Booking > Reservation (7): no dates; every reservation with its room's name.
    <Fact>
    Public Sub ReservationReportListsEveryReservationWithItsRoom()
        Dim window = Open()
        window.MenuItem17.PerformClick()
        Dim f = Application.OpenForms.OfType(Of htrptview)().Last()
        Dim pickers = f.DateTimePicker1.Visible
        f.Button1.PerformClick()
        Dim shown = f.CrystalReportViewer1.Text
        f.Close()
        Assert.False(pickers)
        Assert.Contains("| Ravi Party | Delhi | Delhi |", shown)
        Assert.Contains("| Mona Party | Delhi | Delhi |", shown)
        Assert.EndsWith("| 102" & vbLf, shown)
    End Sub

    ' Report > Customer > Bill: Enter on the bill number shows the guest's deposit and the bill
    ' report filtered on that number, under the company's report title as when printed.
    <Fact>
    Public Sub BillShowsTheDepositAndFiltersOnTheBillNumber()
        Dim window = Open()
        window.MenuItem1.PerformClick()
        Dim f = Application.OpenForms.OfType(Of htvieverbill)().Last()
        f.txtBillNo.Text = "2"
        Ui.Raise(f.txtBillNo, "KeyDown", New KeyEventArgs(Keys.Enter))
        Dim shown = f.txtDeposite.Text & vbLf & f.CrystalReportViewer1.Text
        ' Print with the box left empty filters on bill 0, as Show does.
        f.txtBillNo.Text = ""
        Dim printed = Ui.Printed(AddressOf f.btnPrint.PerformClick)
        f.Close()
        Assert.Equal("500" & vbLf & "htbillReport.rpt" & vbLf & "Title: Hotel India Ltd." & vbLf & "Selection: {Command.bill_no}=2" & vbLf, shown)
        Assert.EndsWith("{Command.bill_no}=0", printed.TrimEnd())
    End Sub

    ' Other Report > RoomService Byfiregation (type 5) for bill 1, and General Register (type 7).
    <Fact>
    Public Sub RoomServiceAndGeneralRegisterViewersShowTheirReports()
        Dim window = Open()
        window.MenuItem15.PerformClick()
        Dim service = Application.OpenForms.OfType(Of frmReservcationViewer)().Last()
        service.txtRes.Text = "1"
        service.btnShow.PerformClick()
        Dim shown = service.CrystalReportViewer2.Text
        Assert.EndsWith("{Command.bill_no}=1", Ui.Printed(AddressOf service.btnPrint.PerformClick).TrimEnd())
        service.Close()
        window.MenuItem28.PerformClick()
        Dim register = Application.OpenForms.OfType(Of VfrmRestViewer)().Last()
        register.btnShow.PerformClick()
        shown &= register.CrystalReportViewer2.Text
        register.Close()
        Assert.Equal("rptRoomServiceBiferGation.rpt" & vbLf & "Title: Hotel India Ltd." & vbLf & "Selection: {Command.bill_no}=1" & vbLf & _
                     "rptGenaralRegistor.rpt" & vbLf & "Title: Hotel India Ltd." & vbLf, shown)
    End Sub
End Class
