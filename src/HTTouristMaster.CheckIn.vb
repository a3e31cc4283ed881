' Handles room check-in and deposits on the tourist master form, using one shared connection `cn`
' and shared command and reader fields. Double-clicking a room reads its `vaccant` flag. A vacant
' room gets proposed bill and tourist numbers and only Book is enabled. An occupied room loads its
' latest `billing_head` row, the customer and the ledger. Book checks that the bill number is
' unused, Check In writes the `tourist_mast` and `billing_head` rows and marks the room occupied,
' and each deposit posts paired `billing_detail` rows before `DISPLAY` redraws the ledger from the
' billing id held in `TextBox15`.
Option Strict Off
Option Explicit On

Partial Public Class HTTouristMaster

#Region "LoadTouristMaster"
    ''' <summary>
    ''' Builds the columns of the three list views once, disables every action button until a room
    ''' is picked, then runs the refresh handler and selects the first month and year. Zero-width
    ''' columns are hidden but keep their subitem slots, so values can still be read by position.
    ''' </summary>
    Private Sub HTTouristMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CheckOut = False
        ListView1.Columns.Add("Room", 70, HorizontalAlignment.Left)
        ListView1.Columns.Add("Floor", 50, HorizontalAlignment.Left)
        ListView1.Columns.Add("Rent", 40, HorizontalAlignment.Left)
        ListView1.Columns.Add("Bed", 40, HorizontalAlignment.Left)
        ListView1.Columns.Add("TV", 30, HorizontalAlignment.Center)
        ListView1.Columns.Add("AC", 30, HorizontalAlignment.Center)
        ListView1.Columns.Add("GIZZER", 50, HorizontalAlignment.Center)
        ListView1.Columns.Add("BOILER", 47, HorizontalAlignment.Center)
        ListView1.Columns.Add("ABATH", 45, HorizontalAlignment.Center)
        ListView1.Columns.Add("id", 45, HorizontalAlignment.Center)
        ListView1.Refresh()
        ' LargeIcon view shows no column headers, but each item keeps its subitems, and the
        ' double-click handler reads the room id from subitem 9, the "id" column.
        ListView1.View = View.LargeIcon
        ' ListView2 is the ledger that `DISPLAY` fills; the width-0 ID column holds the
        ' `billing_detail` id without showing it.
        ListView2.Columns.Add("ID", 0, HorizontalAlignment.Left)
        ListView2.Columns.Add("DATE", 100, HorizontalAlignment.Left)
        ListView2.Columns.Add("PARTICULARS", 100, HorizontalAlignment.Left)
        ListView2.Columns.Add("CREDIT", 100, HorizontalAlignment.Left)
        ListView2.Columns.Add("DEBIT", 100, HorizontalAlignment.Left)
        ListView3.Columns.Add("ID", 40, HorizontalAlignment.Left)
        ListView3.Columns.Add("ROOM_Name", 80, HorizontalAlignment.Left)
        ListView3.Columns.Add("START_DATE", 80, HorizontalAlignment.Left)
        ListView3.Columns.Add("END_DATE", 80, HorizontalAlignment.Left)
        ListView3.Columns.Add("NAME", 140, HorizontalAlignment.Left)
        ListView3.Columns.Add("ADDRESS", 120, HorizontalAlignment.Left)
        ListView3.Columns.Add("CITY", 80, HorizontalAlignment.Left)
        ListView3.Columns.Add("PHONE", 80, HorizontalAlignment.Left)
        ListView3.Columns.Add("d1", 0, HorizontalAlignment.Left)
        ListView3.Columns.Add("d2", 0, HorizontalAlignment.Left)
        ListView3.Columns.Add("Amount", 60, HorizontalAlignment.Left)
        ListView3.Columns.Add("ChechNo", 80, HorizontalAlignment.Left)
        ListView3.Columns.Add("RoomId", 0, HorizontalAlignment.Left)
        ListView3.Columns.Add("NoDay", 0, HorizontalAlignment.Left)
        ListView3.Columns.Add("Male", 0, HorizontalAlignment.Left)
        ListView3.Columns.Add("Female", 0, HorizontalAlignment.Left)
        ListView3.Columns.Add("Child", 0, HorizontalAlignment.Left)
        RefreshListView1()
        btnBookRoom.Enabled = False
        bntDeposit.Enabled = False
        btnMDeposite.Enabled = False
        btnMDeposite.Enabled = False
        btnExtraBed.Enabled = False
        btnCheckIn.Enabled = False
        btnCheckOut.Enabled = False
        btnExtraCharge.Enabled = False
        btnRoomChange.Enabled = False
        btnRefresh_Click(sender, e)
        cmbMonth.SelectedIndex = 0
        cmbYear.SelectedIndex = 0


    End Sub
#End Region

#Region "CheckIn"
    ''' <summary>
    ''' Inserts the guest's `tourist_mast` row from the form. Deposite, Status, photo, Sing, RoomNo
    ''' and TotalRoom start at 0. Day, TotalPerson and Amount pass through `Val`, so non-numeric
    ''' text becomes 0.
    ''' </summary>
    Private Sub CHECKIN()
        ' A blank person count is set to 1 before the insert, so TotalPerson is not 0 for an empty
        ' box.
        If txtTotalPerson.Text = "" Then

            txtTotalPerson.Text = 1

        End If
        ' `Open` throws on an already open connection, so it is closed first; every database block
        ' in this file repeats this step.
        If (cn.State = ConnectionState.Open) Then cn.Close()
        cn.Open()
        cmd = New SqlClient.SqlCommand("insert into tourist_mast(tourist_id,name,address,city,State,pin,phone,profession,Day,Deposite ,TotalPerson,Nationality,Mobile,CommingFrom,PorposeOfVisite,Amount,CheckNo,Status,photo,Sing,RoomNo,TotalRoom)values(@tourist_id,@name,@address,@city,@state,@pin,@phone,@profession,'" & Val(txtId.Text) & "',0," & Val(txtTotalPerson.Text) & ",@nationality,@mobile,@comming_from,@porpose,'" & Val(txtamount.Text) & "',@check_no,0,0,0,0,0) ", cn)
        cmd.Parameters.AddWithValue("@tourist_id", txtTouristId.Text)
        cmd.Parameters.AddWithValue("@name", txtName.Text)
        cmd.Parameters.AddWithValue("@address", txtAdd.Text)
        cmd.Parameters.AddWithValue("@city", txtCity.Text)
        cmd.Parameters.AddWithValue("@state", txtDist.Text)
        cmd.Parameters.AddWithValue("@pin", txtPin.Text)
        cmd.Parameters.AddWithValue("@phone", txtPhone.Text)
        cmd.Parameters.AddWithValue("@profession", txtProfe.Text)
        cmd.Parameters.AddWithValue("@nationality", txtnationality.Text)
        cmd.Parameters.AddWithValue("@mobile", txtMobile.Text)
        cmd.Parameters.AddWithValue("@comming_from", txtFrom.Text)
        cmd.Parameters.AddWithValue("@porpose", txtPOV.Text)
        cmd.Parameters.AddWithValue("@check_no", txtcheckno.Text)
        cmd.ExecuteNonQuery()

        MsgBox("Checked In")
        cn.Close()


    End Sub
#End Region

#Region "ROOM SELECTED DOUBLE CLICKED"
    ''' <summary>
    ''' Loads the clicked room. It resolves the room name and id, reads the room's vacancy flag,
    ''' proposes the next bill number, and then sets buttons and fields for either a vacant or an
    ''' occupied room.
    ''' </summary>
    Private Sub ListView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick
        btnReserv.Text = "Reserve"
        chkOldCustomer.Checked = False
        ' When `CheckOut` is True, `str` and `room_id` keep their earlier values instead of being
        ' read from the selection; the flag is then reset so the next double-click reads the list
        ' again.
        If CheckOut = False Then
            ' `SelectedItems(0)` throws when no room is selected.
            str = ListView1.SelectedItems(0).SubItems(0).Text
            room_id = Val(ListView1.SelectedItems(0).SubItems(9).Text)
            TextBox10.Text = str


        End If
        CheckOut = False
        Dim st As String
        st = ""
        Dim strid As String
        strid = ""

        Dim id As Integer
        id = 0
        TextClear()
        txtRoomName.Text = str
        DateTimePicker1.Value = Now


        If (cn.State = ConnectionState.Open) Then cn.Close()
        cn.Open()
        ' If several rows share the room name, the last one read sets `st` and `id`, and
        ' `TextBox10` ends up holding the database id rather than the name written above.
        cmd = New SqlClient.SqlCommand("select vaccant,id from room_mast where roomname = @roomname  ", cn)
        cmd.Parameters.AddWithValue("@roomname", str)
        dr = cmd.ExecuteReader
        While dr.Read
            st = dr(0)
            id = dr(1)
            TextBox10.Text = id
        End While
        cn.Close()


        ' A room with no row, or an empty flag, is treated as vacant: the flag is written as '0'
        ' and `st` becomes "0" so the vacant branch below runs.
        If st = "" Then
            If (cn.State = ConnectionState.Open) Then cn.Close()
            cn.Open()
            cmd2 = New SqlClient.SqlCommand("UPDATE room_mast SET Vaccant='0' where Roomname=@roomname", cn)
            cmd2.Parameters.AddWithValue("@roomname", str)
            cmd2.ExecuteNonQuery()
            cn.Close()
            st = "0"
        End If

        reslist_refresh(id, str)

        If (cn.State = ConnectionState.Open) Then cn.Close()
        cn.Open()
        ' The next bill number is MAX(bill_no)+1, or 1 on an empty table; for example, a maximum
        ' of 41 gives 42. Book checks it again before check-in.
        strselect = "SELECT MAX(bill_no) AS billNo  FROM billing_head"
        cmd = New SqlClient.SqlCommand(strselect, cn)
        dr1 = cmd.ExecuteReader(CommandBehavior.Default)
        While dr1.Read
            If IsDBNull(dr1(0)) Then
                txtlastbillno.Text = 1
            Else
                txtlastbillno.Text = Val(dr1(0)) + 1
            End If
        End While
        cn.Close()

        ' `st` is a String compared with numbers; with Option Strict Off it is converted, so "0"
        ' means vacant and "1" occupied. Any other value runs neither branch and leaves the
        ' buttons as they were.
        If st = 0 Then
            btnBookRoom.Enabled = True
            bntDeposit.Enabled = False
            btnMDeposite.Enabled = False
            btnExtraBed.Enabled = False
            btnCheckIn.Enabled = False
            btnCheckOut.Enabled = False
            btnExtraCharge.Enabled = False
            btnRoomChange.Enabled = False
            ListView2.Items.Clear()


            TextBox15.Text = ""

            txtBillNo.Text = txtlastbillno.Text

            ' Both the photo and the signature box are reset to `PictureBox1`'s image.
            picPhoto.Image = PictureBox1.Image
            picSing.Image = PictureBox1.Image
            If (cn.State = ConnectionState.Open) Then cn.Close()
            cn.Open()
            ' Proposes MAX(id)+1 as the tourist id; on an empty table the box keeps whatever it
            ' held after `TextClear`.
            cmd = New SqlClient.SqlCommand("SELECT MAX(id) AS Expr1 FROM tourist_mast", cn)
            dr = cmd.ExecuteReader()
            While dr.Read()
                If (IsDBNull(dr(0))) Then
                Else
                    txtTouristId.Text = dr(0) + 1
                End If

            End While

            cn.Close()


        ElseIf st = 1 Then
            ' Occupied room: every action except Book and Check In is enabled.
            bntDeposit.Enabled = True
            btnMDeposite.Enabled = True
            btnBookRoom.Enabled = False
            btnExtraBed.Enabled = True
            btnCheckIn.Enabled = False
            btnCheckOut.Enabled = True
            btnExtraCharge.Enabled = True
            btnRoomChange.Enabled = True
            btnEdit.Enabled = True
            If (cn.State = ConnectionState.Open) Then cn.Close()
            cn.Open()
            ' Rows come in ascending `bill_no` order and each one overwrites the fields, so the
            ' form ends on the room's highest bill. `TextBox15` receives that `billing_head` id,
            ' which deposits and `DISPLAY` key on.
            cmd1 = New SqlClient.SqlCommand("select Ext_bed,Bill_no,book_upto,tourist_id,id,male,female,child  from billing_head where room_id = " & room_id & " order by bill_no  ", cn)
            dr1 = cmd1.ExecuteReader
            While dr1.Read
                txtBillNo.Text = dr1("Bill_no")
                TextBox15.Text = dr1("Id")
                txtMale.Text = dr1("Male")
                txtFemale.Text = dr1("Female")
                txtChild.Text = dr1("Child")
                txtExtraBed.Text = dr1("Ext_bed")
                DateTimePicker1.Value = dr1("Book_upto")
                strid = dr1("tourist_id")
            End While
            mcheckbool = False
            cn.Close()

            Call FillCustomerTextBox(strid)

            ListView4.Items.Clear()

            ' ListView4 is refilled for `txtTouristId` as it stands after `FillCustomerTextBox`
            ' has run.
            Call RefreshListView4(Val(txtTouristId.Text))

            Call DISPLAY()
        End If

        txtTotalPerson.Focus()
    End Sub
#End Region

#Region "BOOK Id "

    ''' <summary>
    ''' A blank bill number, or one already in `billing_head`, stops here. Otherwise only Check In
    ''' is enabled, so a check-in always passes this test first. `Val` turns non-numeric text into
    ''' 0.
    ''' </summary>
    Private Sub btnBookRoom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBookRoom.Click
        If txtBillNo.Text = "" Then
            MsgBox("Enter Bill No", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Alert")
        Else
            If (cn.State = ConnectionState.Open) Then cn.Close()
            cn.Open()

            cmd2 = New SqlClient.SqlCommand("select *from billing_head where bill_no=" & Val(txtBillNo.Text), cn)


            dr = cmd2.ExecuteReader(CommandBehavior.Default)

            If dr.HasRows Then
                MsgBox("Bill No Exist Can Not Check In", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Alert")
                cn.Close()
            Else
                cn.Close()
                btnBookRoom.Enabled = False
                bntDeposit.Enabled = False
                btnMDeposite.Enabled = False
                btnExtraBed.Enabled = False
                btnCheckIn.Enabled = True
                btnCheckOut.Enabled = False
                btnExtraCharge.Enabled = False
                btnRoomChange.Enabled = False
                btnCheckIn.Focus()
            End If
        End If
    End Sub
#End Region

#Region "BOOK_ID CheckIn CliCK"
    ''' <summary>
    ''' The order matters. `CHECKIN` inserts the tourist, the new id is read back, `tourist_id` is
    ''' set to it, `billing_head` is inserted with that id, the room is marked occupied, and the
    ''' billing id is fetched into `TextBox15`.
    ''' </summary>
    Private Sub btnCheckIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheckIn.Click
        Dim currentroomNo As String
        Dim arDate As Date

        currentroomNo = ListView1.SelectedItems(0).SubItems(0).Text
        check_date(TextBox10.Text, DateTimePicker1.Value, DateTimePicker2.Value)

        ' Answering No returns the buttons to the state Book left them in before the confirmation.
        If MsgBox("Are your Sure To Book Room No " & currentroomNo, MsgBoxStyle.YesNo, Nothing) = MsgBoxResult.No Then
            btnBookRoom.Enabled = True
            btnCheckIn.Enabled = False
        Else
            btnBookRoom.Enabled = False
            bntDeposit.Enabled = True
            btnMDeposite.Enabled = True
            btnExtraBed.Enabled = True
            btnCheckIn.Enabled = False
            btnCheckOut.Enabled = True
            btnExtraCharge.Enabled = True
            btnRoomChange.Enabled = True
            Call CHECKIN()

            If (cn.State = ConnectionState.Open) Then cn.Close()
            cn.Open()
            ' The highest `tourist_mast` id is taken as the row just inserted, which holds only if
            ' no other insert happened in between.
            cmd2 = New SqlClient.SqlCommand("SELECT MAX(id) AS Expr1 FROM tourist_mast", cn)
            dr = cmd2.ExecuteReader()
            While dr.Read()
                txtTouristId.Text = dr(0)

            End While
            cn.Close()

            If (cn.State = ConnectionState.Open) Then cn.Close()
            cn.Open()
            ' Both placeholders carry the same value, so the row's `tourist_id` is set equal to
            ' its own id and Status is set to 0.
            cmd2 = New SqlClient.SqlCommand("UPDATE tourist_mast SET TOURIST_id=@tourist_id,Status=0 where id =@tourist_id", cn)
            cmd2.Parameters.AddWithValue("@tourist_id", txtTouristId.Text)
            cmd2.ExecuteNonQuery()
            cn.Close()

            ' A fixed date literal is converted from a string under the current culture and fills
            ' the ninth value of the `billing_head` insert, between the two picker dates.
            arDate = "11/11/1999"

            If (cn.State = ConnectionState.Open) Then cn.Close()
            cn.Open()
            ' The values are positional, so their order must match `billing_head`'s column order.
            ' Dates are inserted as text in the machine's date format.
            cmd1 = New SqlClient.SqlCommand("insert into billing_head values(@tourist_id,@bill_no,'" & room_id & "','" & Val(txtExtraBed.Text) & "','" & Val(txtMale.Text) & "','" & Val(txtFemale.Text) & "','" & Val(txtChild.Text) & "','" & DateTimePicker1.Value & "', '" & arDate & "','" & DateTimePicker2.Value & "','" & UserId & "','" & DeptId & "',0) ", cn)
            cmd1.Parameters.AddWithValue("@tourist_id", txtTouristId.Text)
            cmd1.Parameters.AddWithValue("@bill_no", txtBillNo.Text)
            cmd1.ExecuteNonQuery()

            ' Sets `vaccant` to 1, which the double-click handler treats as occupied.
            cmd = New SqlClient.SqlCommand("update room_mast set vaccant = " & 1 & "  where id = " & room_id, cn)
            cmd.ExecuteNonQuery()

            'Billingid
            cmd3 = New SqlClient.SqlCommand("select id from billing_head  where tourist_id=@tourist_id and room_id=" & room_id, cn)
            ' Finds the billing id by tourist and room; if several rows match, the last one read
            ' wins. `TextBox15` must hold this id before any deposit or `DISPLAY`.
            cmd3.Parameters.AddWithValue("@tourist_id", txtTouristId.Text)
            dr1 = cmd3.ExecuteReader
            While dr1.Read
                TextBox15.Text = dr1(0)

            End While
            cn.Close()

            RefreshListView1()
            Call SaveCustomerDetail()

        End If
    End Sub
#End Region

#Region "Deposite Click"
    ''' <summary>
    ''' `deposite`, `RoomNameStor` and `DepositeClick` are cleared before `totalRoomStore`, so the
    ''' prompt default in `bntDeposit_Click` (`deposite` / 2) reflects only what that call leaves in
    ''' `deposite`.
    ''' </summary>
    Private Sub btnMDeposite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMDeposite.Click
        DepositeClick = False
        RoomNameStor = ""
        deposite = 0
        Call totalRoomStore()
        bntDeposit_Click(0, e)
    End Sub

    ''' <summary>
    ''' Posts a deposit against the billing id in `TextBox15`. It writes two `billing_detail` rows,
    ''' raises `billing_head.deposite`, records `intdeposite_id`, updates the tourist's running
    ''' total, opens the viewer and redraws the ledger.
    ''' </summary>
    Private Sub bntDeposit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bntDeposit.Click
        Dim daysmark As Integer = 0
        If (cn.State = ConnectionState.Open) Then cn.Close()
        cn.Open()
        cmd = New SqlClient.SqlCommand("SELECT billing_head.id, tourist_mast.id AS Expr1, " & "    tourist_mast.day FROM billing_head INNER JOIN " & "    tourist_mast ON  " & "    billing_head.tourist_id = tourist_mast.id " & " where (billing_head.id  = @billing_id)", cn)
        cmd.Parameters.AddWithValue("@billing_id", TextBox15.Text)
        dr1 = cmd.ExecuteReader(CommandBehavior.Default)
        While dr1.Read
            daysmark = Val(dr1(2))
        End While
        cn.Close()


        If daysmark = 0 Then
            daysmark = 1
        End If



        Dim st As String
        st = InputBox("Enter deposite ruppes", , deposite / 2)

        ' Cancel or an empty entry returns "", so nothing is written.
        If st = "" Then
            Exit Sub
        End If

        Dim intDepositeVal As Integer
        ' `Val` yields a Double, and assigning it to Integer rounds halves to even: "250.5" gives
        ' 250 and "251.5" gives 252. Non-numeric text gives 0, which is still posted.
        intDepositeVal = Val(st)

        Dim Tariff As Double
        Dim dep As Double

        ' `Tariff` is never assigned, so it is 0 and `dep` equals the deposit. For 500, the head-1
        ' row gets 500 then 0, the head-7 row gets 0 then 500, and both carry 500 as `dep`.
        dep = intDepositeVal - Tariff

        cmd = New SqlClient.SqlCommand("insert into billing_detail values(@billing_id,1,'" & DateTimePicker1.Value & "'," & intDepositeVal & ",'" & Tariff & "','" & dep & "'," & UserId & "," & DeptId & ")", cn)
        cmd.Parameters.AddWithValue("@billing_id", TextBox15.Text)
        cmd1 = New SqlClient.SqlCommand("insert into billing_detail values(@billing_id,7 ,'" & DateTimePicker1.Value & "','" & Tariff & "','" & intDepositeVal & "','" & dep & "'," & UserId & "," & DeptId & ")", cn)
        cmd1.Parameters.AddWithValue("@billing_id", TextBox15.Text)
        ' The increase is done in SQL against the stored value, so repeated deposits accumulate.
        cmd4 = New SqlClient.SqlCommand("update billing_head set deposite = (deposite + '" & intDepositeVal & "') where id = @billing_id", cn)
        cmd4.Parameters.AddWithValue("@billing_id", TextBox15.Text)

        If (cn.State = ConnectionState.Open) Then cn.Close()
        cn.Open()
        cmd.ExecuteNonQuery()
        cmd1.ExecuteNonQuery()
        cmd4.ExecuteNonQuery()

        ' MAX(id)-1 is the head-1 row inserted just above when ids step by one and nothing else
        ' was inserted in between; new rows 120 and 121 give 120.
        cmd3 = New SqlClient.SqlCommand("SELECT MAX(id) AS Expr1 FROM billing_detail ", cn)
        dr1 = cmd3.ExecuteReader
        While dr1.Read
            intdeposite_id = dr1(0) - 1
        End While
        cn.Close()
        ' Keeps the running total in `tourist_mast.deposite` in step with the billing rows.
        Depositefunction(intDepositeVal)
        intBill_No = txtBillNo.Text

        ' 1 = Deposite UI variable 
        DepositType = 1
        ' `intBill_No` and `DepositType` are set before the viewer is shown.
        Dim ObjFrmdepositeViewer As New htFrmDepositeViewer
        ObjFrmdepositeViewer.Show()

        Call DISPLAY()

    End Sub
    ''' <summary>
    ''' Adds `a1` to `tourist_mast.deposite`, reading NULL as 0; a stored 200 plus 300 writes 500.
    ''' The reader is closed first because another command cannot run on `cn` while it is open.
    ''' </summary>
    Private Sub Depositefunction(ByVal a1 As Integer)
        If (cn.State = ConnectionState.Open) Then cn.Close()
        cn.Open()
        strselect = "select deposite from tourist_mast where id=@tourist_id"
        cmd = New SqlClient.SqlCommand(strselect, cn)
        cmd.Parameters.AddWithValue("@tourist_id", txtTouristId.Text)
        dr = cmd.ExecuteReader(CommandBehavior.Default)
        Dim a As Integer
        While dr.Read
            a = IIf(IsDBNull(dr(0)), 0, dr(0))
        End While
        dr.Close()
        a1 = a + a1

        strselect = "update  tourist_mast set deposite='" & a1 & "' where id=@tourist_id "
        cmd = New SqlClient.SqlCommand(strselect, cn)
        cmd.Parameters.AddWithValue("@tourist_id", txtTouristId.Text)
        cmd.ExecuteNonQuery()
        cn.Close()

    End Sub
    ''' <summary>
    ''' Rebuilds ListView2 from the `billing_detail` rows whose `tourist_id` column holds the
    ''' billing id in `TextBox15`, in id order, and shows the deposit balance in `LblDeposite`.
    ''' </summary>
    Private Sub DISPLAY()
        Dim cmd1 As New SqlClient.SqlCommand
        Dim dr1 As SqlClient.SqlDataReader

        ListView2.Items.Clear()
        ListView2.Refresh()

        Dim i As Integer
        Dim balanceAmount As Double


        cmd1 = New SqlClient.SqlCommand("SELECT billing_detail.Id, billing_detail.date, head.head_name, billing_detail.amt_cr, billing_detail.amt_dr,head.head_id FROM billing_head INNER JOIN billing_detail ON billing_head.id = billing_detail.tourist_id INNER JOIN head ON billing_detail.head_id = head.head_id WHERE billing_detail.tourist_id = @billing_id order by billing_detail.id", cn)
        cmd1.Parameters.AddWithValue("@billing_id", TextBox15.Text)


        If (cn.State = ConnectionState.Open) Then cn.Close()
        cn.Open()
        dr1 = cmd1.ExecuteReader(CommandBehavior.Default)

        While dr1.Read
            ' The second argument is an image index. `i` also equals the new item's position,
            ' which the `Items(i)` calls rely on because the list was just cleared.
            ListView2.Items.Add(dr1(0), i)
            ListView2.Items(i).SubItems.Add(CStr(dr1(1)))
            ListView2.Items(i).SubItems.Add(dr1(2))
            ListView2.Items(i).SubItems.Add(dr1(3))
            ListView2.Items(i).SubItems.Add(dr1(4))

            ' Only head-1 rows count, as credit minus debit. A head-1 row of 500/0 and a head-7
            ' row of 0/500 give 500, and no rows give 0.
            If (dr1(5) = 1) Then
                balanceAmount = balanceAmount + dr1(3) - dr1(4)
            End If

            i = i + 1
        End While
        dr1.Close()

        cn.Close()
        LblDeposite.Text = balanceAmount
    End Sub
#End Region

End Class
