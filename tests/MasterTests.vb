' The Master and Transection screens, each made as MDI makes it and shown (not ShowDialog, which
' would block), then driven through its own handlers.
Public Class MasterTests

    ' Selects row index of the list (the last when -1) and presses Enter on it.
    Private Sub Enter(ByVal list As ListView, ByVal index As Integer)
        list.SelectedItems.Clear()
        ' In the lists that have an [Add] row it comes last, so -1 starts a new entry.
        list.Items(If(index < 0, list.Items.Count - 1, index)).Selected = True
        Ui.Raise(list, "KeyDown", New KeyEventArgs(Keys.Enter))
    End Sub

    Private Function Texts(ByVal list As ListView, ByVal column As Integer) As String()
        ' Reads one column of every row; column 0 is the item's own text.
        Return list.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(column).Text).ToArray()
    End Function

    Private Function Cells(ByVal item As ListViewItem) As String()
        ' Reads every column of one row, the item's text first.
        Return item.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text).ToArray()
    End Function

    ' The messages shown since "Database Updated" of the login.
    Private Function Shown() As String()
        ' Skip(1) drops the login message, so a test compares only its own messages, in the order
        ' shown.
        Return Ui.Seen.Skip(1).ToArray()
    End Function

    <Fact>
    Public Sub UserEntryListsAddsAndEditsUsers()
        Ui.LogIn()
        Dim f As New UserEntry
        f.Show()
        ' The list starts with the two users present after login: one with a blank name, and s.
        Assert.Equal({"", "s"}, Texts(f.lv, 0))
        f.btnNew.PerformClick()
        f.txtUSername.Text = "ravi"
        f.txtPassword.Text = "pw"
        f.chkAdmin.Checked = True
        f.btnSave.PerformClick()
        ' The new user is row 3, after the two existing ones.
        Assert.Equal({"ravi", "pw", True}, Ui.Rows("select UserName,Pass,Admin from UserAcess where Id=3").Rows(0).ItemArray)
        Assert.Equal("ravi", f.lv.Items(2).Text)
        f.lv.Items(2).Selected = True
        ' Double-click loads the user for editing, so the next Save updates row 3 instead of
        ' adding a row.
        Ui.Raise(f.lv, "DoubleClick")
        Assert.Equal("pw", f.txtPassword.Text)
        Assert.True(f.chkAdmin.Checked)
        f.txtPassword.Text = "new"
        f.chkAdmin.Checked = False
        f.btnSave.PerformClick()
        Assert.Contains("Data Update", Ui.Seen)
        Assert.Equal({"ravi", "new", False}, Ui.Rows("select UserName,Pass,Admin from UserAcess where Id=3").Rows(0).ItemArray)
        Assert.Equal("new", f.lv.Items(2).SubItems(1).Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub UserEntryRefusesABlankPasswordAndAnExistingUser()
        Ui.LogIn()
        Dim f As New UserEntry
        f.Show()
        ' The first Save has no password. The second repeats the existing user s with password s.
        ' Both are refused, and UserAcess keeps its two rows.
        f.btnNew.PerformClick()
        f.txtUSername.Text = "s"
        f.btnSave.PerformClick()
        f.txtPassword.Text = "s"
        f.btnSave.PerformClick()
        Assert.Equal({" Password Is compulsary??", "User Name and Pass Exist"}, Shown())
        Assert.Equal(2, Ui.Rows("select * from UserAcess").Rows.Count)
        f.Close()
    End Sub

    <Fact>
    Public Sub RoomEntryAddsEditsBrowsesAndDeletesRooms()
        Ui.LogIn()
        Dim f As New HTRoomMaster
        f.Show()
        ' Opening with no rooms in the table shows the not-found message.
        Assert.Contains("Room Not Exist", Ui.Seen)
        ' CheckBox5 has to lie inside GroupBox1's visible area for the att_bat edit below to reach
        ' it.
        Assert.True(f.GroupBox1.DisplayRectangle.Contains(f.CheckBox5.Bounds))
        For Each room In {"101", "102"}
            ' Button11 starts a new entry and Button2 inserts it. Each room gets floor 1, rent
            ' 1500, 2 beds and TV.
            f.Button11.PerformClick()
            f.txtRoomName.Text = room
            f.txtFloor.Text = "1"
            f.txtRent.Text = "1500"
            f.txtBed.Text = "2"
            f.CheckBox1.Checked = True
            f.Button2.PerformClick()
        Next
        Assert.Equal({"Room Not Exist", "Inserted", "Inserted"}, Shown())
        ' Room 102 is id 2. It is stored vacant, with vaccant 0, under the session's DeptId.
        Assert.Equal({"102", "1", 1500D, 2D, True, False, 0, DeptId}, Ui.Rows("select Roomname,floor,rent,bed,tv,ac,vaccant,dept_id from room_mast where id=2").Rows(0).ItemArray)
        Assert.Equal(2, CType(f.DataGrid1.DataSource, DataTable).Rows.Count)
        ' With two rooms the navigation buttons are traced in turn: 9 shows 102, 8 then 101, 7
        ' then 102, and 6 then 101.
        f.Button9.PerformClick()
        Assert.Equal("102", f.txtRoomName.Text)
        f.Button8.PerformClick()
        Assert.Equal("101", f.txtRoomName.Text)
        f.Button7.PerformClick()
        Assert.Equal("102", f.txtRoomName.Text)
        f.Button6.PerformClick()
        Assert.Equal("101", f.txtRoomName.Text)
        ' Button5 finds the room by the name given in reply.
        Ui.Reply("102")
        f.Button5.PerformClick()
        Assert.Equal("102", f.txtRoomName.Text)
        ' Button4 opens the shown room for editing and Button12 saves it; CheckBox5 is stored as
        ' att_bat.
        f.Button4.PerformClick()
        f.txtRent.Text = "1800"
        f.CheckBox5.Checked = True
        f.Button12.PerformClick()
        Assert.Contains("Updated", Ui.Seen)
        Assert.Equal({"102", 1800D, True, True}, Ui.Rows("select Roomname,rent,tv,att_bat from room_mast where id=2").Rows(0).ItemArray)
        ' The delete asks for confirmation. No answers the first delete and keeps both rooms; Yes
        ' answers the second, made after Button9 shows 102.
        Ui.Reply(MsgBoxResult.No, MsgBoxResult.Yes)
        f.Button3.PerformClick()
        Assert.Equal(2, Ui.Rows("select * from room_mast").Rows.Count)
        f.Button9.PerformClick()
        f.Button3.PerformClick()
        Assert.Contains("Room Deleted Sucessfuly", Ui.Seen)
        Assert.Equal("101", Ui.Rows("select Roomname from room_mast").Rows.Cast(Of DataRow)().Single()(0))
        Assert.Equal("101", f.txtRoomName.Text)
        ' Room 103 (id 3) is second in the list: PREVIOUS from it goes to the first, 101.
        Ui.Rows("insert into room_mast values('103','1',1000,2,0,0,0,0,0,0," & DeptId & ")")
        Ui.Reply("103")
        f.Button5.PerformClick()
        f.Button8.PerformClick()
        Assert.Equal("101", f.txtRoomName.Text)
        ' Of two rooms named 101, only the one shown is deleted.
        Ui.Rows("insert into room_mast values('101','2',1000,2,0,0,0,0,0,0," & DeptId & ")")
        f.Button9.PerformClick()
        Ui.Reply(MsgBoxResult.Yes)
        f.Button3.PerformClick()
        Assert.Equal({1}, Ui.Rows("select id from room_mast where Roomname='101'").Rows.Cast(Of DataRow)().Select(Function(r) r(0)).ToArray())
        f.Close()
    End Sub

    <Fact>
    Public Sub CostCenterAddsRenamesAndDeletes()
        Ui.LogIn()
        Dim f As New frmCostCenterMater
        f.Show()
        For Each name In {"Bar", "Kitchen"}
            ' Each name goes on the [Add] row and is committed to the list. Save then writes both,
            ' in order.
            Enter(f.ListView4, -1)
            f.txtName.Text = name
            f.btnOk.PerformClick()
        Next
        f.btnsave.PerformClick()
        Assert.Equal({"Bar", "Kitchen"}, Ui.Rows("select Name from CostCenterMaster order by Id").Rows.Cast(Of DataRow)().Select(Function(r) r(0)).ToArray())
        ' The saved list is shown again with the new ids, ready for the next entry.
        Assert.Equal({"1", "2", ""}, Texts(f.ListView4, 1))
        f.Close()
        ' A new screen reads the saved names back, followed by [Add].
        f = New frmCostCenterMater
        f.Show()
        Assert.Equal({"Bar", "Kitchen", "[Add]"}, Texts(f.ListView4, 0))
        ' Enter on row 1 loads its name into the editor. The rename is saved under the same Id 2.
        Enter(f.ListView4, 1)
        Assert.Equal("Kitchen", f.txtName.Text)
        f.txtName.Text = "Cafe"
        f.btnOk.PerformClick()
        f.btnsave.PerformClick()
        Assert.Equal("Cafe", Ui.Rows("select Name from CostCenterMaster where Id=2").Rows(0)(0))
        f.Close()
        f = New frmCostCenterMater
        f.Show()
        ' Delete removes the checked rows, here row 0, from both the table and the list.
        f.ListView4.Items(0).Checked = True
        f.btnDelete.PerformClick()
        Assert.Equal({"Cafe", "[Add]"}, Texts(f.ListView4, 0))
        Assert.Equal(1, Ui.Rows("select * from CostCenterMaster").Rows.Count)
        f.Close()
    End Sub

    <Fact>
    Public Sub CostCenterInUseOrUncheckedIsNotDeletedAndABlankNameIsRefused()
        Ui.LogIn()
        Ui.Rows("insert into CostCenterMaster(Name) values('Bar')")
        Ui.Rows("insert into RoomService(Name,Rate,CostCenterId,ServiceHeadId) values('Tea',20,1,4)")
        Dim f As New frmCostCenterMater
        f.Show()
        ' Three refusals follow in order: a delete with nothing checked; a delete of Bar while a
        ' RoomService item uses cost centre 1; and OK on a blank new entry. The table keeps Bar.
        f.btnDelete.PerformClick()
        f.ListView4.Items(0).Checked = True
        f.btnDelete.PerformClick()
        Enter(f.ListView4, -1)
        f.btnOk.PerformClick()
        Assert.Equal({" Item Not Selected", " Cant Delete CostCenter, It's Used", " Blank Value Not Alloud"}, Shown())
        Assert.Equal(1, Ui.Rows("select * from CostCenterMaster").Rows.Count)
        f.Close()
    End Sub

    <Fact>
    Public Sub RoomServiceKeepsItemsWithRatesPerCostCenter()
        Ui.LogIn()
        Ui.Rows("insert into CostCenterMaster(Name) values('Bar')")
        Ui.Rows("insert into CostCenterMaster(Name) values('Kitchen')")
        ' The list of the second cost centre; Save clears it and locks the choice, so it is reopened.
        Dim open As Func(Of frmRoomServiceMaster) = Function()
                                                         Dim g As New frmRoomServiceMaster
                                                         g.Show()
                                                         ' Index 1 selects the second cost centre, id 2, and
                                                         ' Button1 loads its items.
                                                         g.cmbCostCenter.SelectedIndex = 1
                                                         g.Button1.PerformClick()
                                                         Return g
                                                     End Function
        Dim f = open()
        Enter(f.ListView4, -1)
        f.txtName.Text = "Tea"
        f.txtrate.Text = "20"
        f.btnOk.PerformClick()
        f.btnsave.PerformClick()
        ' The item is saved with CostCenterId 2 from the choice and ServiceHeadId 4, the head the
        ' booking test's room service credits.
        Assert.Equal({"Tea", 20.0, 2, 4}, Ui.Rows("select Name,Rate,CostCenterId,ServiceHeadId from RoomService").Rows(0).ItemArray)
        Assert.Equal({"Tea", "20", "1"}, Cells(f.ListView4.Items(0)))
        f.Close()
        f = open()
        Assert.Equal({"Tea", "20", "1"}, Cells(f.ListView4.Items(0)))
        ' Editing row 0's rate and saving updates the one item; it does not add another.
        Enter(f.ListView4, 0)
        f.txtrate.Text = "25"
        f.btnOk.PerformClick()
        f.btnsave.PerformClick()
        Assert.Equal(25.0, Ui.Rows("select Rate from RoomService").Rows(0)(0))
        f.Close()
        f = open()
        ' This screen deletes the selected row, where the cost centre screen deletes checked rows.
        f.ListView4.Items(0).Selected = True
        f.btnDelete.PerformClick()
        Assert.Equal({"[Add]"}, Texts(f.ListView4, 0))
        Assert.Equal(0, Ui.Rows("select * from RoomService").Rows.Count)
        f.Close()
    End Sub

    <Fact>
    Public Sub RoomServiceWithoutCostCenterSaysSo()
        Ui.LogIn()
        Dim f As New frmRoomServiceMaster
        f.Show()
        ' The message appears on showing the screen alone, before any click.
        Assert.Contains(" CostCenter Not Found ", Ui.Seen)
        f.Dispose()
    End Sub

    <Fact>
    Public Sub RestTableAddsRenamesAndDeletesTables()
        Ui.LogIn()
        Dim f As New frmRestTableMaster
        f.Show()
        For Each name In {"T1", "T2"}
            Enter(f.ListView4, -1)
            f.txtName.Text = name
            f.btnOk.PerformClick()
        Next
        f.btnsave.PerformClick()
        Assert.Equal({"T1", "T2", "[Add]"}, Texts(f.ListView4, 0))
        ' A click on another row while the editor is open does not move the edit there.
        Enter(f.ListView4, 1)
        f.ListView4.Items(0).Selected = True
        f.txtName.Text = "Garden"
        f.btnOk.PerformClick()
        f.btnsave.PerformClick()
        Assert.Equal({"T1", "Garden"}, Ui.Rows("select Name from RestTableMaster order by Id").Rows.Cast(Of DataRow)().Select(Function(r) r(0)).ToArray())
        ' The table saved as T1 keeps Status False.
        Assert.Equal(False, Ui.Rows("select Status from RestTableMaster where Id=1").Rows(0)(0))
        f.ListView4.Items(0).Selected = True
        ' Deleting the selected row 0 removes T1 and leaves the renamed table.
        f.btnDelete.PerformClick()
        Assert.Equal({"Garden", "[Add]"}, Texts(f.ListView4, 0))
        Assert.Equal(1, Ui.Rows("select * from RestTableMaster").Rows.Count)
        f.Close()
    End Sub

    <Fact>
    Public Sub HistryListsTheChangesOfABill()
        Ui.LogIn()
        ' Writes one history row: bill 5, what changed, and the old and new values.
        Main.Histry(5, "Room Change", "101", "102")
        Dim f As New frmHistry
        f.Show()
        f.txtBillNo.Text = "5"
        ' Enter in the bill number box lists that bill's changes, as OK does below.
        Ui.Raise(f.txtBillNo, "KeyDown", New KeyEventArgs(Keys.Enter))
        ' The columns are row id 1, the bill, the change and the old and new values, then the
        ' time, written day first.
        Assert.Equal({"1", "5", "Room Change", "101", "102"}, Cells(f.LV.Items(0)).Take(5))
        Assert.StartsWith(Format(Today, "dd/MM/yyyy "), f.LV.Items(0).SubItems(5).Text)
        f.txtBillNo.Text = "6"
        f.btnOk.PerformClick()
        f.txtBillNo.Text = ""
        f.btnOk.PerformClick()
        ' Bill 6 has no history, and a blank bill number is asked for.
        Assert.Equal({"Data Not Exist", "Enter Bill No"}, Shown())
        f.Close()
    End Sub

    <Fact>
    Public Sub CompanyInfoIsEditedAndTitlesTheNextLogin()
        Dim window = Ui.LogIn()
        Dim f As New frmSelectCompny
        f.Show()
        ' The stored company name fills both the info box and the first list row.
        Assert.Equal("Hotel India Ltd.", f.txtCompanyName.Text)
        Assert.Equal("Hotel India Ltd.", f.LV1.Items(0).SubItems(1).Text)
        f.TabControl1.SelectedTab = f.tbInfo
        ' Edit then Save stores the new name, report title and phone.
        f.btnEdit.PerformClick()
        f.txtCompanyName.Text = "Raj's Inn"
        f.TxtReportTitle.Text = "Raj Inn"
        f.txtPhon.Text = "5550001"
        f.btnSave.PerformClick()
        f.Close()
        ' MenuItem14 brings back the login. Logging in again as s reads the company anew, so the
        ' window title and the ReportTitle and ReportPhon values show the edits.
        window.MenuItem14.PerformClick()
        window.txtUsername.Text = "s"
        window.txtPassWord.Text = "s"
        window.btnOk.PerformClick()
        Assert.Equal("Hotel Management Software ( Raj's Inn )", window.Text)
        Assert.Equal("Raj Inn", ReportTitle)
        Assert.Equal("5550001", ReportPhon)
    End Sub

    <Fact>
    Public Sub UserLoginHistryShowsLoginsUpToADateOrAll()
        Ui.LogIn()
        ' One login of user s, id 2, written year first.
        Ui.Rows("insert into UserLogin(UserName,UserId,LogIn,LogOut,Status) values('s',2,'2024/01/10 09:00:00','2024/01/10 17:30:00',1)")
        Dim f As New frmUserLoginHistry
        f.Show()
        ' Listing logins up to the end of that month shows the row with its times written day
        ' first.
        f.DateTimePicker1.Value = New Date(2024, 1, 31)
        f.btnShow.PerformClick()
        Assert.Equal({"2", "s", "10/01/2024 9:00:00 AM", "10/01/2024 5:30:00 PM"}, Cells(f.LV.Items.Cast(Of ListViewItem)().Single()))
        ' CheckBox1 ignores the date, so the row written before this test's row, id 1, is listed
        ' too.
        f.CheckBox1.Checked = True
        f.btnShow.PerformClick()
        Assert.Equal({"1", "2"}, Texts(f.LV, 0))
        f.CheckBox1.Checked = False
        ' A date earlier than the row finds nothing.
        f.DateTimePicker1.Value = New Date(2023, 1, 1)
        f.btnShow.PerformClick()
        Assert.Equal({"Data Not Exist"}, Shown())
        ' A machine that writes dates month first gets the same rows.
        f.DateTimePicker1.Value = New Date(2024, 1, 31)
        Ui.MonthFirst(AddressOf f.btnShow.PerformClick)
        ' The month-first run still finds only row 2.
        Assert.Equal({"2"}, Texts(f.LV, 0))
        f.Close()
    End Sub

    <Fact>
    Public Sub RoomStatusShowsAllBookedOrVacantRooms()
        Ui.LogIn()
        ' vaccant 1 is listed as Booked and 0 as Vaccant, matching check-in setting 1 in the
        ' booking tests.
        Ui.Rows("insert into room_mast(Roomname,rent,vaccant) values('101',1000,1)")
        Ui.Rows("insert into room_mast(Roomname,rent,vaccant) values('102',1200,0)")
        Dim f As New frmRoomStatus
        f.Show()
        f.btnShow.PerformClick()
        Assert.Equal({"101", "102"}, Texts(f.lv, 1))
        Assert.Equal({"Booked", "Vaccant"}, Texts(f.lv, 3))
        ' Each option narrows the list to rooms of one status.
        f.opsBooked.Checked = True
        f.btnShow.PerformClick()
        Assert.Equal({"101"}, Texts(f.lv, 1))
        f.opsVaccant.Checked = True
        f.btnShow.PerformClick()
        Assert.Equal({"102"}, Texts(f.lv, 1))
        Assert.Equal({"1200"}, Texts(f.lv, 2))
        f.Close()
    End Sub

    <Fact>
    Public Sub CustomerPhotoShowsPhotoSignatureAndName()
        Ui.LogIn()
        ' A 4×3 PNG in a temp file is the stored photo path. Sing "0" gives no signature image.
        Dim png = IO.Path.GetTempFileName()
        Using blank As New Bitmap(4, 3)
            blank.Save(png, Imaging.ImageFormat.Png)
        End Using
        Ui.Rows("insert into tourist_mast(name,photo,Sing,Status) values('Anil','" & png & "','0',0)")
        Dim f As New frmPhotoShow
        f.Show()
        f.txtCustomerNo.Text = "1"
        f.btnShow.PerformClick()
        Assert.Equal("Anil", f.Label1.Text)
        Assert.Equal(4, f.picPhoto.Image.Width)
        Assert.Null(f.picSing.Image)
        ' A guest without a photo shows none, not the one before.
        Ui.Rows("insert into tourist_mast(name,photo,Sing,Status) values('Ravi','0','0',0)")
        f.txtCustomerNo.Text = "2"
        f.btnShow.PerformClick()
        Assert.Equal("Ravi", f.Label1.Text)
        ' The second guest's photo is "0", so the picture box is emptied rather than keeping the
        ' earlier guest's image.
        Assert.Null(f.picPhoto.Image)
        f.Close()
        IO.File.Delete(png)
    End Sub
End Class
