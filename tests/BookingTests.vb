' The Booking screen (HTTouristMaster), opened from MDI and driven through its own handlers.
Public Class BookingTests

    ' Rooms 101, 102 and 103 (rent 1000, TV and AC, all free), then Transection > Booking.
    Private Function Open() As HTTouristMaster
        ' The rooms are inserted before the menu click, so the board lists them when the Booking
        ' screen opens. In a fresh table they get ids 1, 2 and 3 in this order, and the room_id
        ' asserts below rely on that.
        Dim window = Ui.LogIn()
        For Each room In {"101", "102", "103"}
            Ui.Rows("insert into room_mast values('" & room & "','1',1000,2,1,1,0,0,1,0," & DeptId & ")")
        Next
        ' The click adds the Booking screen as an MDI child. Taking the last HTTouristMaster picks
        ' the one just opened over any earlier ones.
        window.MenuItem41.PerformClick()
        Return window.MdiChildren.OfType(Of HTTouristMaster)().Last()
    End Function

    ''' <summary>
    ''' Selects only the named room on the board and raises its double-click, which loads that room
    ''' onto the screen. First throws if the board has no item with that text.
    ''' </summary>
    Private Sub Pick(ByVal f As HTTouristMaster, ByVal room As String)
        ' Without clearing, an earlier selection would stay selected beside the new one, and the
        ' handler could read the wrong room.
        f.ListView1.SelectedItems.Clear()
        f.ListView1.Items.Cast(Of ListViewItem)().First(Function(i) i.Text = room).Selected = True
        Ui.Raise(f.ListView1, "DoubleClick")
    End Sub

    ''' <summary>
    ''' Opens the person editor for one row of the persons list. It makes that row the only
    ''' selection, then raises Enter, the key that list acts on.
    ''' </summary>
    Private Sub EnterOnPerson(ByVal f As HTTouristMaster, ByVal row As Integer)
        f.ListView4.SelectedItems.Clear()
        f.ListView4.Items(row).Selected = True
        Ui.Raise(f.ListView4, "KeyDown", New KeyEventArgs(Keys.Enter))
    End Sub

    ''' <summary>
    ''' Always uses the last row of the persons list, the [Add] row, so each call appends a new
    ''' person rather than editing an existing one.
    ''' </summary>
    Private Sub AddPerson(ByVal f As HTTouristMaster, ByVal name As String, ByVal gender As String, ByVal age As String)
        EnterOnPerson(f, f.ListView4.Items.Count - 1)
        f.txtname1.Text = name
        f.cmbGender.Text = gender
        f.txtAge.Text = age
        ' btnok1 commits the editor into the persons list. The male, female and child counts
        ' follow from the genders, as the billing_head and txtMale asserts show.
        f.btnok1.PerformClick()
    End Sub

    ' Anil and Sita check in to the room at 10 AM today.
    Private Sub CheckIn(ByVal f As HTTouristMaster, ByVal room As String)
        Pick(f, room)
        ' Two persons are declared to match the two added below; tourist_mast.TotalPerson stores
        ' this 2.
        f.txtTotalPerson.Text = "2"
        f.txtName.Text = "Anil"
        f.txtAdd.Text = "Delhi"
        AddPerson(f, "Anil", "Male", "40")
        AddPerson(f, "Sita", "Female", "35")
        ' Checking in at 10 AM puts a check-out at 11 AM the same day one hour later. A check-out
        ' on the day before then falls before the check-in.
        f.DateTimePicker1.Value = Today.AddHours(10)
        ' Booking comes before check-in, the order in which every test that checks a guest in
        ' drives the screen.
        f.btnBookRoom.PerformClick()
        f.btnCheckIn.PerformClick()
    End Sub

    <Fact>
    Public Sub BookAndCheckInWritesGuestPersonsAndBill()
        Dim f = Open()
        CheckIn(f, "101")
        Assert.Contains("Checked In", Ui.Seen)
        ' The first guest gets id 1 and its total of 2. Status is False while checked in; checking
        ' out all rooms later sets it True.
        Assert.Equal({"1", "Anil", "Delhi", 2, False}, Ui.Rows("select tourist_id,name,address,TotalPerson,Status from tourist_mast").Rows(0).ItemArray)
        ' Bill 1 is for room id 1, which is 101. From the genders added it counts one male, one
        ' female and no child.
        Assert.Equal({1, 1, 1, 1D, 1D, 0D}, Ui.Rows("select tourist_id,bill_no,room_id,male,female,child from billing_head").Rows(0).ItemArray)
        ' Both persons are saved against CustId 1, the guest's id.
        Assert.Equal(2, Ui.Rows("select * from CustomerDetail where CustId=1").Rows.Count)
        ' vaccant reads 1 for an occupied room, and check-out sets it back to 0.
        Assert.Equal(1, Ui.Rows("select vaccant from room_mast where Roomname='101'").Rows(0)(0))
        ' After check-in the board's first item shows image 0. The day view gives the same image
        ' to a reserved room.
        Assert.Equal(0, f.ListView1.Items(0).ImageIndex)
        ' TextBox15 holds the bill number of the room on screen. The bill viewer opened next shows
        ' the same number.
        Assert.Equal("1", f.TextBox15.Text)
        f.btnBill.PerformClick()
        Assert.Equal("1", Application.OpenForms.OfType(Of htvieverbill)().Last().txtBillNo.Text)
        ' The next room picked gets the next bill number.
        CheckIn(f, "102")
        ' A second guest's check-in starts a new bill: row 2 carries bill 2 for room id 2.
        ' Allotting a room to the same party keeps bill 1 instead.
        Assert.Equal({2, 2}, Ui.Rows("select bill_no,room_id from billing_head where id=2").Rows(0).ItemArray)
    End Sub

    <Fact>
    Public Sub ARoomRenamedWhileTheBoardIsOpenIsOfferedForBooking()
        Dim f = Open()
        ' Only the table changes. The board still shows the name 103 that it read when the screen
        ' opened.
        Ui.Rows("update room_mast set Roomname='104' where Roomname='103'")
        Pick(f, "103")
        Assert.True(f.btnBookRoom.Enabled)
    End Sub

    <Fact>
    Public Sub DepositWritesTheRowPairAndOpensTheReceipt()
        Dim f = Open()
        CheckIn(f, "101")
        ' The reply is the amount the deposit click takes in, 500 here.
        Ui.Reply("500")
        f.bntDeposit.PerformClick()
        ' A deposit writes two billing_detail rows. Row 1 credits head 1 and row 2 debits head 7,
        ' both by 500, and the self-join reads the pair as one row.
        Assert.Equal({1, 500D, 0D, 7, 0D, 500D}, Ui.Rows("select a.head_id,a.amt_cr,a.amt_dr,b.head_id,b.amt_cr,b.amt_dr from billing_detail a, billing_detail b where a.id=1 and b.id=2").Rows(0).ItemArray)
        ' The label shows the running balance, and tourist_mast.Deposite stores the same 500.
        Assert.Equal("500", f.LblDeposite.Text)
        Assert.Equal(500, Ui.Rows("select Deposite from tourist_mast").Rows(0)(0))
        ' The receipt names this bill and the deposit's head 1 row.
        Dim receipt = Application.OpenForms.OfType(Of htFrmDepositeViewer)().Last()
        ' After Show, the viewer's Text carries the report selection: bill 1 and billing_detail
        ' row 1.
        receipt.btnShow.PerformClick()
        Assert.Contains("Selection: {Command.bill_no}=1 and {Command.id}=1", receipt.CrystalReportViewer1.Text)
        ' An amount written "200/-" adds 200 to the guest's deposit as well.
        Ui.Reply("200/-")
        f.bntDeposit.PerformClick()
        ' The guest's deposit rises from 500 to 700, so the "/-" in the reply is dropped when the
        ' amount is read.
        Assert.Equal(700, Ui.Rows("select Deposite from tourist_mast").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub DepositOfAllRoomsOffersHalfTheirRent()
        Dim f = Open()
        CheckIn(f, "101")
        ' The reply names the extra room allotted to the same guest, who then holds 101 and 102.
        Ui.Reply("102")
        f.btnallote_same.PerformClick()
        ' RoomNameStor collects the guest's rooms, each after a comma. The deposit offered is half
        ' of 1000 + 1000, which is 1000.
        f.btnMDeposite.PerformClick()
        Assert.Equal(",101,102", RoomNameStor)
        Assert.Equal("1000", f.LblDeposite.Text)
    End Sub

    <Fact>
    Public Sub ExtraBedAndExtraChargeAreBilled()
        Dim f = Open()
        CheckIn(f, "101")
        Ui.Reply("200")
        f.btnExtraBed.PerformClick()
        Ui.Reply("50")
        f.btnExtraCharge.PerformClick()
        ' In id order, each charge is a pair of rows. Its head is credited (2 for the extra bed, 5
        ' for the extra charge) and head 1 is debited by the same amount.
        Dim rows = Ui.Rows("select head_id,amt_cr,amt_dr from billing_detail order by id")
        Assert.Equal({2, 200D, 0D}, rows.Rows(0).ItemArray)
        Assert.Equal({1, 0D, 200D}, rows.Rows(1).ItemArray)
        Assert.Equal({5, 50D, 0D}, rows.Rows(2).ItemArray)
        Assert.Equal({1, 0D, 50D}, rows.Rows(3).ItemArray)
        ' The bill list shows all four rows the two charges wrote.
        Assert.Equal(4, f.ListView2.Items.Count)
        ' With no deposit the balance is 0 - 200 - 50 = -250. A head 1 debit lowers it, just as
        ' the deposit's head 1 credit raised it.
        Assert.Equal("-250", f.LblDeposite.Text)
    End Sub

    <Fact>
    Public Sub CheckOutTakesTheRentOfOver12AndReturnsTheDeposit()
        Dim f = Open()
        CheckIn(f, "101")
        Ui.Reply("1500")
        f.bntDeposit.PerformClick()
        ' DateTimePicker3 is the check-out time, one hour after the 10 AM check-in.
        f.DateTimePicker3.Value = Today.AddHours(11)
        f.btnCheckOut.PerformClick()
        ' 10 AM to 11 AM the same day is one day of 1000.
        Assert.Contains("Return Rs.500", Ui.Seen)
        Assert.Contains("Checked Out Sucessfully", Ui.Seen)
        ' The rent is a head 3 credit of one day's 1000. The 1500 deposit less 1000 leaves the 500
        ' returned.
        Assert.Equal({3, 1000D, 0D}, Ui.Rows("select head_id,amt_cr,amt_dr from billing_detail where head_id=3").Rows(0).ItemArray)
        ' Newest first, the second row is the refund: head 1 debited by 500.
        Assert.Equal({1, 0D, 500D}, Ui.Rows("select head_id,amt_cr,amt_dr from billing_detail order by id desc").Rows(1).ItemArray)
        ' After check-out the room reads vaccant 0 again.
        Assert.Equal(0, Ui.Rows("select vaccant from room_mast where Roomname='101'").Rows(0)(0))
        ' check_out_date stores the picked time as it is.
        Assert.Equal(Today.AddHours(11), Ui.Rows("select check_out_date from billing_head").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub CheckOutCollectsWhatTheDepositDoesNotCover()
        Dim f = Open()
        CheckIn(f, "101")
        f.DateTimePicker3.Value = Today.AddHours(11)
        f.btnCheckOut.PerformClick()
        ' With no deposit the balance is 0 - 1000. It is shown as a negative amount to collect.
        Assert.Contains("Collect Rs.-1000", Ui.Seen)
        ' The shortfall is settled by a head 1 credit of 1000, the reverse of the refund row in
        ' the previous test.
        Assert.Equal({1, 1000D, 0D}, Ui.Rows("select head_id,amt_cr,amt_dr from billing_detail order by id desc").Rows(1).ItemArray)
    End Sub

    <Fact>
    Public Sub CheckOutDatedBeforeTheCheckInIsRefused()
        Dim f = Open()
        CheckIn(f, "101")
        ' A check-out on the day before the check-in makes the stay negative.
        f.DateTimePicker3.Value = Today.AddDays(-1).AddHours(11)
        f.btnCheckOut.PerformClick()
        Assert.Contains("Check Out Not Possible(Invalid Date)", Ui.Seen)
        ' The refusal writes nothing: no billing_detail rows, and check_out_date keeps the value
        ' it had before the click.
        Assert.Equal(0, Ui.Rows("select * from billing_detail").Rows.Count)
        Assert.Equal(#11/11/1999#, Ui.Rows("select check_out_date from billing_head").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub CheckOutOfAllRoomsClosesEveryRoomOfTheGuest()
        Dim f = Open()
        CheckIn(f, "101")
        Ui.Reply("102")
        f.btnallote_same.PerformClick()
        ' One click checks out every room the guest holds.
        f.btnMCheckOut.PerformClick()
        ' No room is left with vaccant 1.
        Assert.Equal(0, Ui.Rows("select * from room_mast where vaccant=1").Rows.Count)
        ' Status becomes True once the guest has left, where check-in left it False.
        Assert.Equal(True, Ui.Rows("select Status from tourist_mast").Rows(0)(0))
        ' One head 3 rent row is written per room, two here.
        Assert.Equal(2, Ui.Rows("select * from billing_detail where head_id=3").Rows.Count)
    End Sub

    <Fact>
    Public Sub RoomChangeMovesTheBillAndWritesHistry()
        Dim f = Open()
        CheckIn(f, "101")
        Ui.Reply("102")
        ' The reply names the room the bill moves to.
        f.btnRoomChange.PerformClick()
        Assert.Equal(2, Ui.Rows("select room_id from billing_head").Rows(0)(0))
        ' Ordered by name, 101 is freed (0) and 102 is taken (1).
        Assert.Equal({0, 1}, Ui.Rows("select vaccant from room_mast where Roomname in ('101','102') order by Roomname").Rows.Cast(Of DataRow)().Select(Function(r) r(0)).ToArray())
        ' Histry keeps the bill, what changed, and the old and new room names.
        Assert.Equal({1, "Room Name", "101", "102"}, Ui.Rows("select BillNo,Disc,OldDisc,NewDisc from Histry").Rows(0).ItemArray)
    End Sub

    <Fact>
    Public Sub RoomChangeMovesNoRoomWhenTheBillIsNotInIt()
        Dim f = Open()
        CheckIn(f, "101")
        ' Allotting 102 leaves 102's bill on the screen of room 101.
        Ui.Reply("102")
        f.btnallote_same.PerformClick()
        Ui.Reply("103")
        ' The bill on screen belongs to 102, not to the room 101 shown. So the change is refused
        ' rather than moving a bill out of a room it is not in.
        f.btnRoomChange.PerformClick()
        ' Both bills keep room ids 1 and 2 and room 103 stays free. No Histry row is written, so
        ' nothing of the move is half done.
        Assert.Equal({1, 2}, Ui.Rows("select room_id from billing_head order by id").Rows.Cast(Of DataRow)().Select(Function(r) r(0)).ToArray())
        Assert.Equal({1, 1, 0}, Ui.Rows("select vaccant from room_mast order by Roomname").Rows.Cast(Of DataRow)().Select(Function(r) r(0)).ToArray())
        Assert.Equal(0, Ui.Rows("select * from Histry").Rows.Count)
    End Sub

    <Fact>
    Public Sub ReserveReReserveAndCancel()
        Dim f = Open()
        Pick(f, "103")
        f.txtName.Text = "Ravi"
        ' DateTimePicker4 and 5 are the reservation's start and end. The reserve row stores them
        ' as dates with no time.
        f.DateTimePicker4.Value = Today.AddDays(2)
        f.DateTimePicker5.Value = Today.AddDays(4)
        f.btnReserv.PerformClick()
        Assert.Contains("Room Reseved", Ui.Seen)
        ' Room id 3 is 103, the room picked.
        Assert.Equal({3, "Ravi", Today.AddDays(2), Today.AddDays(4)}, Ui.Rows("select room_id,party_name,start_date,end_date from reserve").Rows(0).ItemArray)
        f.txtName.Text = "Mohan"
        f.DateTimePicker4.Value = Today.AddDays(6)
        f.DateTimePicker5.Value = Today.AddDays(8)
        ' A second period that does not overlap the first is accepted for the same room, so the
        ' reservation list shows two.
        f.btnReserv.PerformClick()
        Assert.Equal(2, f.ListView3.Items.Count)

        f.ListView3.Items(1).Selected = True
        ' Double-clicking a reservation loads it and relabels the button Re-Reserve. The next
        ' click then updates that row instead of adding one.
        Ui.Raise(f.ListView3, "DoubleClick")
        Assert.Equal("Re-Reserve", f.btnReserv.Text)
        f.txtamount.Text = "300"
        f.btnReserv.PerformClick()
        ' Only reservation 2, the one double-clicked, gets the amount 300.
        Assert.Equal({2}, Ui.Rows("select Id from reserve where Amount=300").Rows.Cast(Of DataRow)().Select(Function(r) r(0)).ToArray())
        f.btnReceiptR.PerformClick()
        ' The receipt viewer opened by btnReceiptR filters on the reservation id typed into it.
        Dim receipt = Application.OpenForms.OfType(Of frmReservcationViewer)().Last()
        receipt.txtRes.Text = "1"
        receipt.btnShow.PerformClick()
        Assert.Contains("{Command.Id}=1", receipt.CrystalReportViewer2.Text)

        ' The cancel click asks for a reservation id. 99 matches none and is refused; 1 then
        ' removes the first reservation from the table and the list.
        Ui.Reply("99")
        f.btnCancelReserve.PerformClick()
        Assert.Contains("Wrong Id", Ui.Seen)
        Ui.Reply("1")
        f.btnCancelReserve.PerformClick()
        Assert.Equal(1, Ui.Rows("select * from reserve").Rows.Count)
        Assert.Equal(1, f.ListView3.Items.Count)
    End Sub

    <Fact>
    Public Sub ReservingAReservedPeriodIsRefused()
        Dim f = Open()
        Pick(f, "103")
        f.DateTimePicker4.Value = Today.AddDays(2)
        f.DateTimePicker5.Value = Today.AddDays(4)
        f.btnReserv.PerformClick()
        ' Days 3 to 5 overlap days 2 to 4 on days 3 and 4, so the second reservation is refused.
        f.DateTimePicker4.Value = Today.AddDays(3)
        f.DateTimePicker5.Value = Today.AddDays(5)
        f.btnReserv.PerformClick()
        Assert.Contains("Room Already Booked, Not Allowed", Ui.Seen)
        Assert.Equal(1, Ui.Rows("select * from reserve").Rows.Count)
    End Sub

    <Fact>
    Public Sub AllotAnotherRoomToTheSameParty()
        Dim f = Open()
        ' With no guest on the screen there is no party to allot a room to.
        Pick(f, "103")
        Ui.Reply("102")
        f.btnallote_same.PerformClick()
        Assert.Contains(" Please Try Again", Ui.Seen)
        CheckIn(f, "101")
        ' Once a guest is checked in there is a party. The allot click adds a billing_head row
        ' under the same tourist 1 and bill 1 for room id 2, and marks 102 occupied.
        Ui.Reply("102")
        f.btnallote_same.PerformClick()
        Assert.Contains(" Process Copmlet, Room Booked", Ui.Seen)
        Assert.Equal({1, 1, 2}, Ui.Rows("select tourist_id,bill_no,room_id from billing_head order by id").Rows(1).ItemArray)
        Assert.Equal(1, Ui.Rows("select vaccant from room_mast where Roomname='102'").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub APickedDayShowsTheRoomsFreeOrReserved()
        Dim f = Open()
        ' The 15th of this month is reserved for room id 2, which is 102, for that one day. The
        ' dates are written day first.
        Dim day = New Date(Today.Year, Today.Month, 15)
        Ui.Rows("insert into reserve(room_id,start_date,end_date,dept_id) values(2,'" & Format(day, "dd/MM/yyyy") & "','" & Format(day, "dd/MM/yyyy") & "'," & DeptId & ")")
        ' The year index counts from the first year the combo lists. The month index is the month
        ' - 1, so March gives 2.
        f.cmbYear.SelectedIndex = Today.Year - 2007
        f.cmbMonth.SelectedIndex = Today.Month - 1
        ' The clicked day button turns red.
        f.Button15.PerformClick()
        Assert.Equal(Color.Red, f.Button15.BackColor)
        Dim icons = f.ListView1.Items.Cast(Of ListViewItem)().ToDictionary(Function(i) i.Text, Function(i) i.ImageIndex)
        ' On that day the free room 101 shows image 2 and the reserved 102 shows image 0.
        Assert.Equal(2, icons("101"))
        Assert.Equal(0, icons("102"))
        ' Free or reserved, subitem 9 holds the room id that a double-click reads.
        Assert.Equal({"1", "2", "3"}, f.ListView1.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(9).Text).OrderBy(Function(s) s).ToArray())
        ' A machine that writes dates month first picks the same day.
        f.ListView1.Items.Clear()
        Ui.MonthFirst(AddressOf f.Button15.PerformClick)
        Assert.Equal(0, f.ListView1.Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = "102").ImageIndex)
    End Sub

    <Fact>
    Public Sub PersonsAreListedCountedEditedAndSaved()
        Dim f = Open()
        CheckIn(f, "101")
        ' Picking the room again reloads its saved persons, followed by the [Add] row.
        Pick(f, "101")
        Assert.Equal({"Anil", "Sita", "[Add]"}, f.ListView4.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToArray())
        ' The counts come from the genders: one Male, one Female, no Child.
        Assert.Equal({"1", "1", "0"}, {f.txtMale.Text, f.txtFemale.Text, f.txtChild.Text})
        ' A blank name is refused. Cancel then closes the editor so that the next Enter opens a
        ' fresh one.
        AddPerson(f, "", "Boy", "5")
        Assert.Contains(" Blank Value Not Alloud", Ui.Seen)
        f.btncancel1.PerformClick()
        ' [Add] opens with an empty gender box, even after text typed there that is no item; a
        ' person's row opens with that person's gender.
        EnterOnPerson(f, 2)
        Assert.Equal("", f.cmbGender.Text)
        f.btncancel1.PerformClick()
        EnterOnPerson(f, 0)
        Assert.Equal("Male", f.cmbGender.Text)
        f.btncancel1.PerformClick()
        ' A person whose gender is Child raises the child count from 0 to 1.
        AddPerson(f, "Raju", "Child", "5")
        Assert.Equal("1", f.txtChild.Text)
        ' Save writes the persons to CustomerDetail, and reading them by id gives the list order.
        f.btnSave.PerformClick()
        Assert.Equal({"Anil", "Sita", "Raju"}, Ui.Rows("select Name from CustomerDetail where CustId=1 order by id").Rows.Cast(Of DataRow)().Select(Function(r) r(0)).ToArray())
    End Sub

    <Fact>
    Public Sub AnEarlierGuestFillsTheGuestFields()
        Dim f = Open()
        ' An earlier guest, no longer checked in, is stored with id 1 and full details. The search
        ' below finds it by part of its name.
        Ui.Rows("insert into tourist_mast(tourist_id,name,address,city,State,pin,phone,profession,Day,Deposite,TotalPerson,Nationality,Mobile,CommingFrom,PorposeOfVisite,Amount,CheckNo,Status,photo,Sing,RoomNo,TotalRoom) values('1','Anil','Delhi','Delhi','DL','110001','123','Clerk','2',0,2,'Indian','987','Agra','Tour',0,'',1,'0','0','0','0')")
        Pick(f, "102")
        ' Checking the old-customer box shows the search panel, GroupBox9.
        f.chkOldCustomer.Checked = True
        Assert.True(f.GroupBox9.Visible)
        ' The text "An" matches only the one stored guest, so the choice list holds one item.
        f.txtOldCustomer.Text = "An"
        f.btnShow.PerformClick()
        Assert.Equal(1, f.cmbOldCustomer.Items.Count)
        Assert.Equal("Delhi", f.ListView5.Items(0).SubItems(2).Text)
        ' OK copies the chosen guest into the guest fields and hides the panel again.
        f.btnOkOldCustomer.PerformClick()
        Assert.False(f.GroupBox9.Visible)
        Assert.Equal({"Anil", "Delhi", "Indian", "987", "2"}, {f.txtName.Text, f.txtAdd.Text, f.txtnationality.Text, f.txtMobile.Text, f.txtId.Text})
        ' The next room's guest starts with empty fields, No. of Days too.
        Pick(f, "103")
        Assert.Equal({"", ""}, {f.txtName.Text, f.txtId.Text})
    End Sub

    <Fact>
    Public Sub RoomServiceChargesTheItemByNameAndQuantity()
        Dim f = Open()
        ' The only item, Tea at rate 10, gets ItemID 1.
        Ui.Rows("insert into RoomService(Name,Rate) values('Tea',10)")
        CheckIn(f, "101")
        ' The two replies are the item name and the quantity. An unknown name is reported and
        ' nothing is charged, as the first billing_detail row below shows.
        Ui.Reply("Cake", "1")
        f.btnRoomService.PerformClick()
        Assert.Contains("Item Not Found Cake", Ui.Seen)
        Ui.Reply("Tea", "2")
        f.btnRoomService.PerformClick()
        ' The sale row keeps item 1, rate 10, the room name, customer 1, quantity 2 and a total of
        ' 2 × 10 = 20.
        Assert.Equal({1, 10, "101", 1, 2, 20}, Ui.Rows("select ItemID,rate,RoomNo,CustomerId,Qty,TotalAmount from RoomServiceBillDetail").Rows(0).ItemArray)
        Dim rows = Ui.Rows("select head_id,amt_cr,amt_dr from billing_detail order by id")
        ' The sale is charged like the other extras: head 4 credited 20 and head 1 debited 20.
        Assert.Equal({4, 20D, 0D}, rows.Rows(0).ItemArray)
        Assert.Equal({1, 0D, 20D}, rows.Rows(1).ItemArray)
        Assert.Equal("Room Servise", f.ListView2.Items(0).SubItems(2).Text)
    End Sub
    <Fact>
    Public Sub APickedPhotoIsShownAndStoredForTheGuest()
        Dim f = Open()
        CheckIn(f, "101")
        Dim photo = IO.Path.Combine(IO.Path.GetTempPath(), "guest-photo.png")
        ' A 4×4 PNG written to the temp folder serves as the picked photo.
        Call New Bitmap(4, 4).Save(photo, Imaging.ImageFormat.Png)
        ' The reply is the file path the photo click takes.
        Ui.Reply(photo)
        f.btnPhoto.PerformClick()
        ' tourist_mast.photo stores the path rather than the image. The picture box loads the
        ' file, hence the 4×4 size.
        Assert.Equal(photo, Ui.Rows("select photo from tourist_mast").Rows(0)(0))
        Assert.Equal(New Size(4, 4), f.picPhoto.Image.Size)
    End Sub
End Class
