' The screens MDI opens for deposits, rooms to check out, guests, waiters and the restaurant bill.
Public Class ScreenTests

    ' Two rooms of bill 5, both still occupied by guest Anil (Status 0); room 103 is free.
    Private Sub Book()
        ' Each LogIn gives a fresh database, so these rooms take ids 1, 2 and 3 in insert order,
        ' which later room_id 3 and RoomId 2 checks rely on.
        Ui.Rows("insert into room_mast(Roomname,vaccant,dept_id) values('101',1,0)")
        Ui.Rows("insert into room_mast(Roomname,vaccant,dept_id) values('102',1,0)")
        Ui.Rows("insert into room_mast(Roomname,vaccant,dept_id) values('103',0,0)")
        Ui.Rows("insert into tourist_mast(name,address,Status) values('Anil','Delhi',0)")
        ' Both rows share bill 5, one per room; check_out_date '11/11/1999' marks an open stay,
        ' and dates are day first, so '1/05/2024' is 1 May.
        Ui.Rows("insert into billing_head(tourist_id,bill_no,room_id,check_in_date,check_out_date,book_upto) values(1,5,1,'1/05/2024 10:00:00 AM','11/11/1999','4/05/2024 10:00:00 AM')")
        Ui.Rows("insert into billing_head(tourist_id,bill_no,room_id,check_in_date,check_out_date,book_upto) values(1,5,2,'1/05/2024 10:00:00 AM','11/11/1999','3/05/2024 10:00:00 AM')")
    End Sub

    <Fact>
    Public Sub CustomerDepositeShowsTheReceiptOfTheBill()
        Dim window = Ui.LogIn()
        Book()
        window.MenuItem2.PerformClick()
        Dim viewer = Application.OpenForms.OfType(Of htFrmDepositeViewer)().Last()
        Assert.Equal("", viewer.txtBillNo.Text)
        viewer.txtBillNo.Text = "5"
        viewer.btnShow.PerformClick()
        Assert.Contains("htCusDeposit.rpt", viewer.CrystalReportViewer1.Text)
        Assert.Contains("Title: Hotel India Ltd.", viewer.CrystalReportViewer1.Text)
        Assert.Contains("Selection: {Command.bill_no}=5", viewer.CrystalReportViewer1.Text)
        ' The report is filtered on the bill number, not the row id, so both rooms of bill 5 (ids
        ' 1 and 2) fall under it.
        Assert.DoesNotContain("{Command.id}", viewer.CrystalReportViewer1.Text)
        ' The names of every room on bill 5 are passed joined by a comma, here 101 and 102.
        Assert.Contains("Roomname: 101,102", viewer.CrystalReportViewer1.Text)
        viewer.Close()
    End Sub

    <Fact>
    Public Sub DepositeForwordShowsTheTotalDepositReport()
        Dim window = Ui.LogIn()
        Book()
        ' No bill number is typed here: the Show click filters on 5 from the shared intBill_No,
        ' which is set before the menu opens the viewer.
        intBill_No = "5"
        window.MenuItem4.PerformClick()
        Dim viewer = Application.OpenForms.OfType(Of htFrmDepositeViewer)().Last()
        viewer.btnShow.PerformClick()
        Assert.Contains("htTotalDepositeReport1.rpt", viewer.CrystalReportViewer1.Text)
        Assert.Contains("Selection: {Command.bill_no}=5", viewer.CrystalReportViewer1.Text)
        Assert.Contains("RoomName: 101,102", viewer.CrystalReportViewer1.Text)
        viewer.Close()
    End Sub

    <Fact>
    Public Sub RoomCheckOutListsTheOccupiedRoomsByBookUpto()
        Dim window = Ui.LogIn()
        Book()
        ' An earlier bill of room 101, already checked out, is not listed.
        Ui.Rows("insert into billing_head(tourist_id,bill_no,room_id,check_in_date,check_out_date,book_upto) values(1,2,1,'1/04/2024 10:00:00 AM','2/04/2024 10:00:00 AM','2/04/2024 10:00:00 AM')")
        window.MenuItem16.PerformClick()
        Dim list = Application.OpenForms.OfType(Of Temp)().Last()
        ' Only the two rows of bill 5 still carry the open-stay date; bill 2 of room 101 has a
        ' real check-out and is left out.
        Assert.Equal(2, list.lv.Items.Count)
        ' Room 102 comes first because its book_upto of 3 May is before 101's 4 May; columns run
        ' room, bill, guest, check in, book upto, in dd/MM/yyyy hh:mm tt.
        Assert.Equal({"102", "5", "Anil", "01/05/2024 10:00 AM", "03/05/2024 10:00 AM"}, list.lv.Items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text).ToArray())
        Assert.Equal("101", list.lv.Items(1).Text)
        list.btnClose.PerformClick()
    End Sub

    <Fact>
    Public Sub OldAndCurentGuestListTheGuestsOut1AndIn0()
        Dim window = Ui.LogIn()
        Book()
        ' Ravi has Status 1, a guest who has left, while Anil from Book has Status 0.
        Ui.Rows("insert into tourist_mast(name,address,Status) values('Ravi','Pune',1)")
        Ui.Rows("insert into billing_head(tourist_id,bill_no,room_id,check_in_date,check_out_date,book_upto) values(2,3,3,'1/04/2024 10:00:00 AM','2/04/2024 10:00:00 AM','2/04/2024 10:00:00 AM')")
        ' frmGuest chooses its list from UserFormType (3 for past guests, 4 for current ones) and
        ' its caption from MenuName, so both are set before each Show.
        UserFormType = 3
        MenuName = window.MenuItem12.Text
        Dim old As New frmGuest
        old.Show()
        Assert.Equal(window.MenuItem12.Text, old.Text)
        Assert.Equal(1, old.lv.Items.Count)
        Assert.Equal("Ravi", old.lv.Items(0).Text)
        Assert.Equal("103", old.lv.Items(0).SubItems(2).Text)
        old.btnClose.PerformClick()
        UserFormType = 4
        MenuName = window.MenuItem20.Text
        Dim current As New frmGuest
        current.Show()
        ' Anil alone is current, but his two billing rows on bill 5 give two list rows.
        Assert.Equal(2, current.lv.Items.Count)
        Assert.Equal("Anil", current.lv.Items(0).Text)
        Assert.Equal("5", current.lv.Items(0).SubItems(1).Text)
        current.btnClose.PerformClick()
    End Sub

    <Fact>
    Public Sub RestWaiterAddsSavesAndDeletesWaiters()
        Ui.LogIn()
        Dim waiters As New frmWaiterMaster
        waiters.Show()
        Ui.Raise(waiters.ListView4, "KeyDown", New KeyEventArgs(Keys.Enter))
        waiters.txtName.Text = "Ram"
        waiters.txtAdd1.Text = "Main Road"
        waiters.txtPhone.Text = "123"
        waiters.txtMobile.Text = "987"
        waiters.txtCity.Text = "Agra"
        waiters.txtSalary.Text = "3000"
        waiters.btnOk.PerformClick()
        waiters.btnsave.PerformClick()
        Dim saved = Ui.Rows("select Name,Add1,Phone,Mobile,City,Salary from RestWaiterMaster")
        Assert.Equal({"Ram", "Main Road", "123", "987", "Agra", 3000}, saved.Rows(0).ItemArray)
        Assert.Equal(2, waiters.ListView4.Items.Count)
        ' btnDelete removes the selected waiter, the one just saved, leaving the table empty.
        waiters.ListView4.Items(0).Selected = True
        waiters.btnDelete.PerformClick()
        Assert.Equal(0, Ui.Rows("select * from RestWaiterMaster").Rows.Count)
        waiters.btnClose.PerformClick()
    End Sub

    ''' <summary>
    ''' Seeds one free table, one waiter and two items before the menu opens the form; the saved
    ''' rows show Tea at item index 0 and Coffee at 1.
    ''' </summary>
    Private Function OpenRestaurant(ByVal window As MDI) As frmRestoRant
        Ui.Rows("insert into RestTableMaster(Name,Status) values('T1',0)")
        Ui.Rows("insert into RestWaiterMaster(Name) values('Ram')")
        Ui.Rows("insert into RoomService(Name,Rate) values('Tea',10)")
        Ui.Rows("insert into RoomService(Name,Rate) values('Coffee',20)")
        window.MenuItem27.PerformClick()
        Return window.MdiChildren.OfType(Of frmRestoRant)().Last()
    End Function

    <Fact>
    Public Sub RestaurentSavesTheBillAndBillHandsItToTheViewer()
        Dim window = Ui.LogIn()
        Dim rest = OpenRestaurant(window)
        rest.txtCustomerName.Text = "Walk In"
        rest.txtAdd.Text = "Agra"
        rest.cmbItem.SelectedIndex = 0
        rest.txtQty.Text = "2"
        rest.btnAdd.PerformClick()
        rest.cmbItem.SelectedIndex = 1
        rest.txtQty.Text = "1"
        rest.btnAdd.PerformClick()
        ' The total is 2 × 10 for Tea plus 1 × 20 for Coffee, 40.
        Assert.Equal("40", rest.lblTotal.Text)
        rest.btnSave.PerformClick()

        Assert.Equal({"Walk In", "Agra", False}, Ui.Rows("select CustomerName,Add1,Guest from RestCustomer").Rows(0).ItemArray)
        Dim head = Ui.Rows("select BillNo,RestCustId,RestTableId,WaiterName,BillStatus,GuestId from RestBillHead").Rows(0)
        ' The first bill is number 1 and points at customer 1 and table 1; a walk-in carries
        ' GuestId 0, and BillStatus stays False until btnBill.
        Assert.Equal({1, 1, 1, "Ram", False, 0}, head.ItemArray)
        Dim items = Ui.Rows("select ItemName,Rate,Qty,ItemId,RestBillHeadId from RestBillDet order by Id")
        Assert.Equal({"Tea", 10D, 2, 1, 1}, items.Rows(0).ItemArray)
        Assert.Equal({"Coffee", 20D, 1, 2, 1}, items.Rows(1).ItemArray)
        ' Saving marks table T1 taken; the bill number box then shows 1 and the table choice is
        ' cleared for the next order.
        Assert.Equal(True, Ui.Rows("select Status from RestTableMaster").Rows(0)(0))
        Assert.Equal("1", rest.txtBillNo.Text)
        Assert.Equal(-1, rest.cmbTable.SelectedIndex)

        rest.btnBill.PerformClick()
        ' btnBill closes the bill and frees the table, then sets UserFormType to 6 and opens
        ' VfrmRestViewer with the bill number already in txtRes.
        Assert.Equal(True, Ui.Rows("select BillStatus from RestBillHead").Rows(0)(0))
        Assert.Equal(False, Ui.Rows("select Status from RestTableMaster").Rows(0)(0))
        Assert.Equal(6, UserFormType)
        Dim viewer = Application.OpenForms.OfType(Of VfrmRestViewer)().Last()
        Assert.Equal("1", viewer.txtRes.Text)
        viewer.btnShow.PerformClick()
        Assert.Contains("Selection: {Command.BillNo}=1", viewer.CrystalReportViewer2.Text)
        Assert.EndsWith("{Command.BillNo}=1", Ui.Printed(AddressOf viewer.btnPrint.PerformClick).TrimEnd())
        viewer.Close()
        rest.Close()
    End Sub

    <Fact>
    Public Sub RestaurentBillsAHotelGuestByRoomName()
        Dim window = Ui.LogIn()
        Book()
        Dim rest = OpenRestaurant(window)
        ' With opsGuest checked, the customer is found from the room name instead of being typed.
        rest.opsGuest.Checked = True
        rest.txtRoom.Text = "103"
        rest.cmbItem.SelectedIndex = 0
        rest.txtQty.Text = "1"
        rest.btnAdd.PerformClick()
        rest.btnSave.PerformClick()
        ' Room 103 has no bill in Book, so the save is refused and no bill head is written.
        Assert.Contains("Invalid Room Name 103", Ui.Seen)
        Assert.Equal(0, Ui.Rows("select * from RestBillHead").Rows.Count)
        rest.txtRoom.Text = "102"
        rest.btnSave.PerformClick()
        ' The name and address come from Anil's tourist_mast row, with Guest True.
        Assert.Equal({"Anil", "Delhi", True}, Ui.Rows("select CustomerName,Add1,Guest from RestCustomer").Rows(0).ItemArray)
        ' GuestId 1 is Anil and RoomId 2 is room 102's id.
        Assert.Equal({1, 2}, Ui.Rows("select GuestId,RoomId from RestBillHead").Rows(0).ItemArray)
        rest.Close()
    End Sub

    <Fact>
    Public Sub RestaurentRefusesAnEmptyItemQuantityOrTable()
        Dim window = Ui.LogIn()
        Dim rest = OpenRestaurant(window)
        rest.cmbItem.SelectedIndex = -1
        rest.txtQty.Text = "1"
        rest.btnAdd.PerformClick()
        ' Each refused add shows its message and adds no line, as the empty list below confirms.
        Assert.Contains("Item Not Selected", Ui.Seen)
        rest.cmbItem.SelectedIndex = 0
        rest.txtQty.Text = ""
        rest.btnAdd.PerformClick()
        Assert.Contains(" Blank Value Not Alloud", Ui.Seen)
        Assert.Equal(0, rest.lv.Items.Count)
        rest.txtQty.Text = "1"
        rest.btnAdd.PerformClick()
        ' A valid line is added first, so the save gets as far as the table check.
        rest.cmbTable.SelectedIndex = -1
        rest.btnSave.PerformClick()
        Assert.Contains("Table Not Selected", Ui.Seen)
        Assert.Equal(0, Ui.Rows("select * from RestBillHead").Rows.Count)
        rest.Close()
    End Sub
End Class
