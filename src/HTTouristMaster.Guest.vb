Partial Public Class HTTouristMaster

#Region "Guest fields"
    ''' <summary>
    ''' Empties the guest fields, the persons list, the photo and the signature. The room id in
    ''' TextBox10 stays as it is.
    ''' </summary>
    Private Sub TextClear()
        ' Each control in the array is blanked through the shared Control.Text property, so one
        ' loop serves every kind of field. A control left out of the array keeps its text.
        ' TextBox10, txtRoomName and TextBox15 are not in the array, so the room and bill ids
        ' survive a clear.
        For Each c As Control In New Control() {txtName, txtAdd, txtCity, txtDist, txtPin, txtPhone, txtProfe, txtId, txtTotalPerson, txtnationality, txtMobile, txtFrom, txtPOV, txtamount, txtcheckno, txtExtraBed, txtMale, txtFemale, txtChild, txtTouristId}
            c.Text = ""
        Next
        ' This also removes the "[Add]" row. txtTotalPerson is blanked in the loop above, before
        ' this line, so its TextChanged handler still sees a non-empty list and adds nothing. The
        ' list ends empty until the person count is typed again.
        ListView4.Items.Clear()
        ' PictureBox1's image is the blank placeholder. FillCustomerTextBox shows the same image
        ' for a stored path of "0".
        picPhoto.Image = PictureBox1.Image
        picSing.Image = PictureBox1.Image
    End Sub

    ''' <summary>
    ''' Fills the guest fields from the tourist_mast row of this id. A photo or signature path of
    ''' "0" means none, so the blank image is shown.
    ''' </summary>
    Private Sub FillCustomerTextBox(ByVal id As Integer)
        ' cn is one connection shared by every method of the form, so whichever ran last may have
        ' left it open.
        If cn.State = ConnectionState.Open Then cn.Close()
        cn.Open()
        cmd = New SqlClient.SqlCommand("select * from tourist_mast where id = @id", cn)
        cmd.Parameters.AddWithValue("@id", id)
        dr = cmd.ExecuteReader
        ' If no row has this id, the loop body never runs and every field keeps its earlier value.
        While dr.Read
            ' txtTouristId is the key that btnEdit_Click, btnPhoto_Click, totalRoomStore,
            ' SaveCustomerDetail and btnRoomService_Click all read later.
            txtTouristId.Text = dr("id")
            txtName.Text = dr("name")
            txtAdd.Text = dr("address")
            txtCity.Text = dr("city")
            ' txtDist holds the State column. btnEdit_Click writes it back to State, and
            ' btnReserv_Click uses it for @state.
            txtDist.Text = dr("State")
            txtPin.Text = dr("pin")
            txtPhone.Text = dr("phone")
            txtProfe.Text = dr("profession")
            ' txtId holds the Day column, not an id. btnEdit_Click saves it as Day, and
            ' btnReserv_Click saves it as NoDay.
            txtId.Text = dr("Day")
            txtTotalPerson.Text = dr("TotalPerson")
            txtnationality.Text = dr("Nationality")
            txtMobile.Text = dr("Mobile")
            txtFrom.Text = dr("CommingFrom")
            txtPOV.Text = dr("PorposeOfVisite")
            txtamount.Text = dr("Amount")
            txtcheckno.Text = dr("CheckNo")
            ' Any value other than "0" is taken as a file path, the kind that btnPhoto_Click
            ' stores.
            If dr("photo") = "0" Then picPhoto.Image = PictureBox1.Image Else picPhoto.Image = Image.FromFile(dr("photo"))
            If dr("Sing") = "0" Then picSing.Image = PictureBox1.Image Else picSing.Image = Image.FromFile(dr("Sing"))
        End While
        cn.Close()
    End Sub

    ''' <summary>
    ''' For the guest shown, adds up the rent of every room still open on the guest's bills
    ''' (check_out_date 11/11/1999) into deposite, and lists their names in RoomNameStor as
    ''' ",101,102".
    ''' </summary>
    Private Sub totalRoomStore()
        ' Both totals are reset so that each call starts fresh. A guest with no open bills ends
        ' with 0 and "".
        deposite = 0
        RoomNameStor = ""
        If cn.State = ConnectionState.Open Then cn.Close()
        cn.Open()
        cmd = New SqlClient.SqlCommand("select room_mast.Roomname, room_mast.rent from billing_head inner join room_mast on billing_head.room_id = room_mast.id where billing_head.tourist_id = @tourist_id and billing_head.check_out_date = @open", cn)
        cmd.Parameters.AddWithValue("@tourist_id", txtTouristId.Text)
        ' The date travels as a typed parameter and must equal the stored value exactly. Once
        ' rent_gen writes the picked checkout date into billing_head, that bill no longer matches.
        cmd.Parameters.AddWithValue("@open", #11/11/1999#)
        dr = cmd.ExecuteReader
        While dr.Read
            ' Example: open rooms with rents 1500 and 1200 give deposite 2700. Because the comma
            ' is put before each name, the list always starts with a comma.
            deposite = deposite + dr(1)
            RoomNameStor = RoomNameStor & "," & dr(0)
        End While
        cn.Close()
    End Sub

    ''' <summary>
    ''' Saves the shown guest fields back to the tourist_mast row keyed by txtTouristId. Photo and
    ''' signature are not part of this update, because btnPhoto_Click writes them as soon as they
    ''' are picked.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        ' Only the name is required; any other field may be saved blank.
        If txtName.Text = "" Then
            MsgBox(" Blank Value Not Alloud")
            txtName.Select()
            Exit Sub
        End If
        If cn.State = ConnectionState.Open Then cn.Close()
        cn.Open()
        cmd = New SqlClient.SqlCommand("update tourist_mast set name=@name,address=@address,city=@city,State=@state,pin=@pin,phone=@phone,profession=@profession,Day=@day,TotalPerson=@total,Nationality=@nationality,Mobile=@mobile,CommingFrom=@comming_from,PorposeOfVisite=@porpose,Amount=@amount,CheckNo=@check_no where id=@tourist_id", cn)
        cmd.Parameters.AddWithValue("@name", txtName.Text)
        cmd.Parameters.AddWithValue("@address", txtAdd.Text)
        cmd.Parameters.AddWithValue("@city", txtCity.Text)
        cmd.Parameters.AddWithValue("@state", txtDist.Text)
        cmd.Parameters.AddWithValue("@pin", txtPin.Text)
        cmd.Parameters.AddWithValue("@phone", txtPhone.Text)
        cmd.Parameters.AddWithValue("@profession", txtProfe.Text)
        ' Val turns the numeric fields into numbers: blank gives 0 and "3 days" gives 3.
        cmd.Parameters.AddWithValue("@day", Val(txtId.Text))
        cmd.Parameters.AddWithValue("@total", Val(txtTotalPerson.Text))
        cmd.Parameters.AddWithValue("@nationality", txtnationality.Text)
        cmd.Parameters.AddWithValue("@mobile", txtMobile.Text)
        cmd.Parameters.AddWithValue("@comming_from", txtFrom.Text)
        cmd.Parameters.AddWithValue("@porpose", txtPOV.Text)
        cmd.Parameters.AddWithValue("@amount", Val(txtamount.Text))
        cmd.Parameters.AddWithValue("@check_no", txtcheckno.Text)
        cmd.Parameters.AddWithValue("@tourist_id", txtTouristId.Text)
        cmd.ExecuteNonQuery()
        cn.Close()
        MsgBox("Updated")
    End Sub

    ''' <summary>
    ''' Picks an image for the photo (btnPhoto) or the signature (btnSing), shows it and stores its
    ''' path in tourist_mast.photo or Sing of the guest shown.
    ''' </summary>
    Private Sub btnPhoto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPhoto.Click, btnSing.Click
        ' Cancelling the dialog leaves both the shown image and the stored path unchanged.
        If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        ' The path goes through lblPhotoPath, so the image loaded and the path stored are always
        ' the same file.
        lblPhotoPath.Text = OpenFileDialog1.FileName
        ' One handler serves both buttons, and sender decides which picture box receives the
        ' image.
        If sender Is btnPhoto Then picPhoto.Image = Image.FromFile(lblPhotoPath.Text) Else picSing.Image = Image.FromFile(lblPhotoPath.Text)
        If cn.State = ConnectionState.Open Then cn.Close()
        cn.Open()
        ' A column name cannot be a SQL parameter, so it is joined into the text. IIf picks only
        ' between the two fixed names "photo" and "Sing".
        cmd = New SqlClient.SqlCommand("update tourist_mast set " & IIf(sender Is btnPhoto, "photo", "Sing") & " = @path where id = @tourist_id", cn)
        cmd.Parameters.AddWithValue("@path", lblPhotoPath.Text)
        cmd.Parameters.AddWithValue("@tourist_id", txtTouristId.Text)
        cmd.ExecuteNonQuery()
        cn.Close()
    End Sub
#End Region

#Region "Persons staying"
    ''' <summary>
    ''' Lists the guest's persons from CustomerDetail with a trailing "[Add]" row, then counts them
    ''' by gender.
    ''' </summary>
    Private Sub RefreshListView4(ByVal id As Integer)
        ' Clearing first keeps a refresh from appending a second copy of the rows.
        ListView4.Items.Clear()
        If cn.State = ConnectionState.Open Then cn.Close()
        cn.Open()
        ' Sorting by id keeps the rows in the order SaveCustomerDetail inserted them.
        cmd = New SqlClient.SqlCommand("select Name,Gender,Age from CustomerDetail where CustId = @id order by id", cn)
        cmd.Parameters.AddWithValue("@id", id)
        dr = cmd.ExecuteReader
        While dr.Read
            ' The row layout is Text = name, SubItems(1) = gender, SubItems(2) = age.
            ' CountPersons, the pop-up and SaveCustomerDetail all index it this way.
            ListView4.Items.Add(CStr(dr(0))).SubItems.AddRange(New String() {CStr(dr(1)), CStr(dr(2))})
        End While
        cn.Close()
        ' The "[Add]" row gets two empty subitems so that indexes 1 and 2 exist when the pop-up
        ' reads it. Its empty gender matches no case in CountPersons, so it is never counted.
        ListView4.Items.Add("[Add]").SubItems.AddRange(New String() {"", ""})
        CountPersons()
    End Sub

    ''' <summary>
    ''' Writes the persons of ListView4 (not the "[Add]" row) to CustomerDetail for the guest in
    ''' txtTouristId, replacing that guest's earlier rows.
    ''' </summary>
    Private Sub SaveCustomerDetail()
        If cn.State = ConnectionState.Open Then cn.Close()
        cn.Open()
        ' Deleting all the guest's rows and then inserting from the list makes the table mirror
        ' the list. A list holding only "[Add]" leaves the guest with no rows.
        cmd = New SqlClient.SqlCommand("delete from CustomerDetail where CustId = @id", cn)
        cmd.Parameters.AddWithValue("@id", txtTouristId.Text)
        cmd.ExecuteNonQuery()
        For Each it As ListViewItem In ListView4.Items
            If it.Text <> "[Add]" Then
                cmd = New SqlClient.SqlCommand("insert into CustomerDetail(CustId,Name,Gender,Age) values(@id,@name,@gender,@age)", cn)
                cmd.Parameters.AddWithValue("@id", txtTouristId.Text)
                cmd.Parameters.AddWithValue("@name", it.Text)
                cmd.Parameters.AddWithValue("@gender", it.SubItems(1).Text)
                ' Val turns a blank age into 0.
                cmd.Parameters.AddWithValue("@age", Val(it.SubItems(2).Text))
                cmd.ExecuteNonQuery()
            End If
        Next
        cn.Close()
    End Sub

    ''' <summary>
    ''' Counts the list rows by their gender text, and writes the three totals to the form fields
    ''' and to intMale, intFemale and intChild. Example: rows Male, Female, Male and "[Add]" give 2,
    ''' 1 and 0.
    ''' </summary>
    Private Sub CountPersons()
        intMale = 0
        intFemale = 0
        intChild = 0
        For Each it As ListViewItem In ListView4.Items
            Select Case it.SubItems(1).Text
                Case "Male" : intMale += 1
                Case "Female" : intFemale += 1
                Case "Child" : intChild += 1
            End Select
        Next
        txtMale.Text = intMale
        txtFemale.Text = intFemale
        txtChild.Text = intChild
    End Sub

    ''' <summary>
    ''' Enter opens the GroupBox3 pop-up for the selected row; on the "[Add]" row the fields start
    ''' empty.
    ''' </summary>
    Private Sub ListView4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListView4.KeyDown
        ' Only Enter opens the pop-up; every other key is ignored.
        If e.KeyCode <> Keys.Enter Then Exit Sub
        If ListView4.SelectedItems.Count = 0 Then
            MsgBox("Record Not Selected")
            Exit Sub
        End If
        ' ListItem1 is a form field that remembers which row is being edited, so btnok1_Click can
        ' write back to it after the pop-up closes. cmbOldCustomer_SelectedIndexChanged also
        ' assigns this field.
        ListItem1 = ListView4.SelectedItems(0)
        ' btnok1_Click reads this flag to decide whether to append a fresh "[Add]" row.
        blItemAddEvent = (ListItem1.Text = "[Add]")
        ' Only the name is blanked for "[Add]". Gender and age are copied from the row, and they
        ' are already "" there.
        txtname1.Text = IIf(blItemAddEvent, "", ListItem1.Text)
        cmbGender.Text = ListItem1.SubItems(1).Text
        txtAge.Text = ListItem1.SubItems(2).Text
        GroupBox3.Visible = True
        GroupBox3.BringToFront()
        txtname1.Select()
    End Sub

    ''' <summary>
    ''' Writes the pop-up values into the remembered row, then moves the selection down so the next
    ''' person can be entered.
    ''' </summary>
    Private Sub btnok1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnok1.Click
        If txtname1.Text = "" Then
            MsgBox(" Blank Value Not Alloud")
            txtname1.Select()
            Exit Sub
        End If
        ListItem1.Text = txtname1.Text
        ListItem1.SubItems(1).Text = cmbGender.Text
        ListItem1.SubItems(2).Text = txtAge.Text
        ' An added row takes the place of "[Add]", so a new "[Add]" row follows it.
        If blItemAddEvent Then ListView4.Items.Add("[Add]").SubItems.AddRange(New String() {"", ""})
        GroupBox3.Visible = False
        CountPersons()
        ' The row after the edited one always exists, because the "[Add]" row stays last.
        ListItem1.Selected = False
        ' After an added row, the next index is the fresh "[Add]" row, so pressing Enter goes
        ' straight to the next person. Example: in A, B, "[Add]", adding C at index 2 makes index
        ' 3 the new "[Add]" row.
        ListView4.Items(ListItem1.Index + 1).Selected = True
        ListView4.Select()
    End Sub

    ''' <summary>
    ''' OK beside the total persons opens the pop-up on the "[Add]" row for the next person.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' On a list built by these methods, the last row is the "[Add]" row.
        If ListView4.Items.Count = 0 Then Exit Sub
        ListView4.Items(ListView4.Items.Count - 1).Selected = True
        ' The Enter handler is called directly with a built Enter key, so the button and the key
        ' share one path.
        ListView4_KeyDown(ListView4, New KeyEventArgs(Keys.Enter))
    End Sub

    ''' <summary>
    ''' One handler serves both cancel buttons. Nothing is written, so the row keeps its earlier
    ''' values.
    ''' </summary>
    Private Sub btncancel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancel1.Click, btnCancel.Click
        GroupBox3.Visible = False
        ListView4.Select()
    End Sub

    ''' <summary>
    ''' Once the number of persons is typed, an empty persons list gets its "[Add]" row.
    ''' </summary>
    Private Sub txtTotalPerson_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotalPerson.TextChanged
        ' When the list already has rows, a change to the count adds nothing.
        If ListView4.Items.Count = 0 Then ListView4.Items.Add("[Add]").SubItems.AddRange(New String() {"", ""})
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' The persons list reaches CustomerDetail only through this button.
        SaveCustomerDetail()
        MsgBox("Updated")
    End Sub
#End Region

#Region "Earlier guest"
    Private Sub chkOldCustomer_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOldCustomer.CheckedChanged
        ' The group follows the checkbox. The OK and Cancel buttons below uncheck it, and that
        ' hides the group.
        GroupBox9.Visible = chkOldCustomer.Checked
        GroupBox9.BringToFront()
    End Sub

    ''' <summary>
    ''' Lists in cmbOldCustomer the guests whose name begins with the typed text; each item's value
    ''' is the guest id.
    ''' </summary>
    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click
        ' The adapter opens cn for the fill if it is closed and closes it again afterwards.
        Dim adp As New SqlClient.SqlDataAdapter("select id,name from tourist_mast where name like @name order by name", cn)
        Dim tb As New DataTable
        ' The appended "%" makes this a prefix match: "Ra" finds both "Ram" and "Rani".
        adp.SelectCommand.Parameters.AddWithValue("@name", txtOldCustomer.Text & "%")
        adp.Fill(tb)
        ' The members are set before DataSource, so the binding uses them as soon as the table is
        ' attached.
        cmbOldCustomer.DisplayMember = "name"
        cmbOldCustomer.ValueMember = "id"
        cmbOldCustomer.DataSource = tb
    End Sub

    Private Sub cmbOldCustomer_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOldCustomer.SelectedIndexChanged
        ListView5.Items.Clear()
        ' SelectedIndex is -1 when nothing is chosen, and the details list then stays empty.
        If cmbOldCustomer.SelectedIndex < 0 Then Exit Sub
        If cn.State = ConnectionState.Open Then cn.Close()
        cn.Open()
        cmd = New SqlClient.SqlCommand("select id,name,address,city,State,pin,phone,Mobile,Nationality,profession from tourist_mast where id = @id", cn)
        ' SelectedValue is the guest id, because ValueMember is "id".
        cmd.Parameters.AddWithValue("@id", cmbOldCustomer.SelectedValue)
        dr = cmd.ExecuteReader
        While dr.Read
            ListItem1 = ListView5.Items.Add(CStr(dr(0)))
            ' Columns 1 to 9 of the select list become subitems after the id. A DBNull becomes ""
            ' so that the column positions stay aligned.
            For k As Integer = 1 To 9
                ListItem1.SubItems.Add(IIf(IsDBNull(dr(k)), "", dr(k)))
            Next
        End While
        cn.Close()
    End Sub

    Private Sub btnOkOldCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOkOldCustomer.Click
        ' The chosen guest id is kept in OldCustId, and its details are loaded into the guest
        ' fields.
        OldCustId = Val(cmbOldCustomer.SelectedValue)
        FillCustomerTextBox(OldCustId)
        ' Unchecking hides GroupBox9 through chkOldCustomer_CheckedChanged.
        chkOldCustomer.Checked = False
    End Sub

    Private Sub BTnCancelOldGuest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTnCancelOldGuest.Click
        chkOldCustomer.Checked = False
    End Sub

    Private Sub ListView5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListView5.KeyDown
        ' Enter on the details list acts the same as the OK button.
        If e.KeyCode = Keys.Enter Then btnOkOldCustomer_Click(sender, e)
    End Sub
#End Region

#Region "Room service"
    ''' <summary>
    ''' Charges a RoomService item, by name and quantity, to the room shown: a RoomServiceBillDetail
    ''' row and the head 4 / head 1 pair of billing_detail rows, as btnExtraCharge writes them.
    ''' </summary>
    Private Sub btnRoomService_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRoomService.Click
        Dim item, qty As String
        Dim itemId As Integer
        Dim rate, total As Double
        item = InputBox("Enter Item Name", "Room Service")
        ' Cancelling either prompt, or leaving it blank, charges nothing.
        If item = "" Then Exit Sub
        qty = InputBox("Enter Quantity", "Room Service", 1)
        If qty = "" Then Exit Sub
        If cn.State = ConnectionState.Open Then cn.Close()
        cn.Open()
        cmd = New SqlClient.SqlCommand("select Id,Rate from RoomService where Name = @name", cn)
        cmd.Parameters.AddWithValue("@name", item)
        dr = cmd.ExecuteReader
        ' If several items share the name, the last row read supplies both the id and the rate.
        While dr.Read
            itemId = dr(0)
            rate = dr(1)
        End While
        ' The reader is closed before the inserts, because the connection can hold only one open
        ' reader at a time.
        dr.Close()
        ' itemId keeps its default of 0 when no item row matched.
        If itemId = 0 Then
            cn.Close()
            MsgBox("Item Not Found " & item, MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' Example: rate 80 with quantity "3" gives 240. A quantity with no leading digits gives 0.
        total = rate * Val(qty)
        cmd = New SqlClient.SqlCommand("insert into RoomServiceBillDetail(ItemID,rate,RoomNo,CustomerId,date1,Qty,TotalAmount) values(@item,@rate,@room,@tourist_id,@date,@qty,@total)", cn)
        cmd.Parameters.AddWithValue("@item", itemId)
        cmd.Parameters.AddWithValue("@rate", rate)
        ' RoomNo is given the room name text, not the room id in TextBox10.
        cmd.Parameters.AddWithValue("@room", txtRoomName.Text)
        cmd.Parameters.AddWithValue("@tourist_id", txtTouristId.Text)
        cmd.Parameters.AddWithValue("@date", Now)
        cmd.Parameters.AddWithValue("@qty", Val(qty))
        cmd.Parameters.AddWithValue("@total", total)
        cmd.ExecuteNonQuery()
        ' The head 4 row carries the amount in the credit column, the head 1 row in the debit one.
        For Each head As Integer In New Integer() {4, 1}
            cmd = New SqlClient.SqlCommand("insert into billing_detail values(@billing_id,@head,@date,@cr,@dr,@balance,@user,@dept)", cn)
            ' TextBox15 holds the bill id that both rows are posted under.
            cmd.Parameters.AddWithValue("@billing_id", TextBox15.Text)
            cmd.Parameters.AddWithValue("@head", head)
            cmd.Parameters.AddWithValue("@date", Now)
            cmd.Parameters.AddWithValue("@cr", IIf(head = 4, total, 0))
            cmd.Parameters.AddWithValue("@dr", IIf(head = 4, 0, total))
            ' Both rows carry the full total as their balance.
            cmd.Parameters.AddWithValue("@balance", total)
            cmd.Parameters.AddWithValue("@user", UserId)
            cmd.Parameters.AddWithValue("@dept", DeptId)
            cmd.ExecuteNonQuery()
        Next
        cn.Close()
        ' DISPLAY runs after the connection is closed, so it can open cn itself.
        DISPLAY()
    End Sub

    Private Sub btnDetailRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDetailRefresh.Click
        DISPLAY()
    End Sub
#End Region

#Region "Keys and hover"
    ''' <summary>
    ''' Escape closes the form from this key handler.
    ''' </summary>
    Private Sub HTTouristMaster_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    ' Enter moves to the next field of its entry: guest, reservation, bill, persons pop-up,
    ' earlier guest.
    Private Sub txtTotalPerson_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTotalPerson.KeyDown
        If e.KeyCode = Keys.Enter Then btnOk.Focus()
    End Sub

    Private Sub txtMobile_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMobile.KeyDown
        If e.KeyCode = Keys.Enter Then txtProfe.Select()
    End Sub

    Private Sub txtnationality_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtnationality.KeyDown
        If e.KeyCode = Keys.Enter Then txtFrom.Select()
    End Sub

    Private Sub txtFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFrom.KeyDown
        If e.KeyCode = Keys.Enter Then txtPOV.Select()
    End Sub

    Private Sub txtPOV_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPOV.KeyDown
        If e.KeyCode = Keys.Enter Then txtId.Select()
    End Sub

    Private Sub txtamount_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtamount.KeyDown
        If e.KeyCode = Keys.Enter Then txtcheckno.Select()
    End Sub

    Private Sub txtcheckno_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtcheckno.KeyDown
        ' Focus moves to the Reserve button, where Enter presses it.
        If e.KeyCode = Keys.Enter Then btnReserv.Focus()
    End Sub

    Private Sub txtBillNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBillNo.KeyDown
        If e.KeyCode = Keys.Enter Then txtExtraBed.Select()
    End Sub

    Private Sub txtExtraBed_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtExtraBed.KeyDown
        If e.KeyCode = Keys.Enter Then DateTimePicker1.Select()
    End Sub

    Private Sub DateTimePicker1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateTimePicker1.KeyDown
        If e.KeyCode = Keys.Enter Then DateTimePicker2.Select()
    End Sub

    Private Sub DateTimePicker2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateTimePicker2.KeyDown
        If e.KeyCode = Keys.Enter Then DateTimePicker3.Select()
    End Sub

    Private Sub txtname1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtname1.KeyDown
        If e.KeyCode = Keys.Enter Then cmbGender.Select()
    End Sub

    Private Sub cmbGender_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbGender.KeyDown
        If e.KeyCode = Keys.Enter Then txtAge.Select()
    End Sub

    Private Sub txtAge_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAge.KeyDown
        ' Focus moves to the pop-up's OK button, so Enter confirms the person.
        If e.KeyCode = Keys.Enter Then btnok1.Focus()
    End Sub

    Private Sub txtOldCustomer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtOldCustomer.KeyDown
        If e.KeyCode = Keys.Enter Then btnShow.Focus()
    End Sub

    Private Sub cmbOldCustomer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbOldCustomer.KeyDown
        ' On ListView5, Enter triggers ListView5_KeyDown, which confirms the chosen guest.
        If e.KeyCode = Keys.Enter Then ListView5.Select()
    End Sub

    ' Red while the pointer is over the button, gray after, as the pairs in HTTouristMaster.DayButtons.vb.
    Private Sub Button_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.MouseLeave, btnReceiptR.MouseLeave, btnRoomService.MouseLeave, btnSave.MouseLeave
        ' sender is typed as Object, so BackColor is set through late binding. This lets one
        ' handler serve all four buttons.
        sender.BackColor = Color.Gray
    End Sub

    Private Sub Button_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnEdit.MouseMove, btnReceiptR.MouseMove, btnRoomService.MouseMove, btnSave.MouseMove
        sender.BackColor = Color.Red
    End Sub
#End Region

End Class
