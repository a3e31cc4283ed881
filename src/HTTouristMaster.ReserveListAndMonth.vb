Imports System.Data.SqlClient
Partial Public Class HTTouristMaster

    Private Sub reslist_refresh(ByVal room_id As Integer, ByVal room_name As String)
        ' Fills ListView3 with every reservation of one room in the current department. Each row's
        ' item text is the reservation Id and the sub-items follow in fixed order: room name,
        ' formatted start and end, party name, address, city, phone, raw start and end strings,
        ' Amount, CheckNo, room_id, NoDay, Male, Female and Child. Code that reads ListView3
        ' sub-items by index depends on this order.
        Dim cmd As New SqlCommand("select Id,room_id,start_date,end_date,party_name,address,city,phone,Amount,CheckNo,NoDay,Male,Female,Child from reserve where room_id = '" & room_id & "' and dept_id = '" & DeptId & "' ", cn)
        ' The list is cleared before filling so that h, which counts rows read, matches the index
        ' of the item just added on each pass.
        ListView3.Items.Clear()
        If cn.State = ConnectionState.Open Then cn.Close()
        cn.Open()
        dr = cmd.ExecuteReader
        Dim h As Integer = 0
        While dr.Read
            Me.ListView3.Items.Add(CStr(dr(0)), h)
            ListView3.Items(h).SubItems.Add(room_name)
            ListView3.Items(h).SubItems.Add(Format(dr(2), DateFormatShow))
            ListView3.Items(h).SubItems.Add(Format(dr(3), DateFormatShow))
            ' A missing party name shows 0 rather than an empty string, as do the null counts
            ' below.
            ListView3.Items(h).SubItems.Add(IIf(IsDBNull(dr(4)) = True, 0, dr(4)))
            ListView3.Items(h).SubItems.Add(IIf(IsDBNull(dr(5)) = True, "", dr(5)))
            ListView3.Items(h).SubItems.Add(IIf(IsDBNull(dr(6)) = True, "", dr(6)))
            ListView3.Items(h).SubItems.Add(IIf(IsDBNull(dr(7)) = True, "", dr(7)))
            ' The unformatted dates are kept beside the display copies so they can be read back
            ' without reparsing DateFormatShow.
            ListView3.Items(h).SubItems.Add(CStr(dr(2)))
            ListView3.Items(h).SubItems.Add(CStr(dr(3)))
            ListView3.Items(h).SubItems.Add(dr(8))
            ListView3.Items(h).SubItems.Add(dr(9))
            ListView3.Items(h).SubItems.Add(dr(1))
            ListView3.Items(h).SubItems.Add(IIf(IsDBNull(dr(10)) = True, 0, dr(10)))
            ListView3.Items(h).SubItems.Add(IIf(IsDBNull(dr(11)) = True, 0, dr(11)))
            ListView3.Items(h).SubItems.Add(IIf(IsDBNull(dr(12)) = True, 0, dr(12)))
            ListView3.Items(h).SubItems.Add(IIf(IsDBNull(dr(13)) = True, 0, dr(13)))
            h = h + 1
        End While
        cn.Close()
    End Sub
    Private Sub check_date(ByVal room_id1 As String, ByVal Checkin As Date, ByVal checkOut As Date)
        ' Flags the room as taken when any reservation of the same room and department starts or
        ' ends within the requested dates, inclusive. For example, a reservation from the 10th to
        ' the 14th against a stay from the 12th to the 15th matches, because the 14th lies between
        ' the 12th and the 15th.
        cmd = New SqlCommand("select * from reserve where ((start_date  between '" & Checkin.Date & "' and '" & checkOut.Date & "') or (end_date  between '" & Checkin.Date & "' and '" & checkOut.Date & "')) and (room_id = '" & room_id1 & "' ) and dept_id = '" & DeptId & "' ", cn)
        ' rstate is cleared first so a hit from an earlier call cannot carry over; callers read it
        ' afterwards to decide whether to go on.
        rstate = Nothing
        If cn.State = ConnectionState.Open Then cn.Close()
        cn.Open()
        dr = cmd.ExecuteReader
        While dr.Read
            rstate = 1
        End While
        If rstate = 1 Then
            MsgBox("Room Reserved For Selected Period", 16)
        End If
        cn.Close()
    End Sub
    ''' <summary>
    ''' Books a second room for the party already on screen. It checks that the name exists,
    ''' confirms with the user, looks up the room's Id and rejects the room if check_date finds an
    ''' overlapping reservation. It then writes a billing_head row, marks the room occupied and
    ''' shows the new bill Id.
    ''' </summary>
    Private Sub btnallote_same_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnallote_same.Click
        Dim room_name As String
        Try
            room_name = InputBox("Enter Room Name - ", "Room Allout To Same Party ", "")
            If room_name = "" Then
                Exit Sub
            End If
            ' CONNECT fills DATA with the matching room_mast rows; zero rows means the typed name
            ' is unknown, so nothing is booked.
            CONNECT("Select * from Room_mast where Roomname='" & room_name.Replace("'", "''") & "'", "Room_mast")
            If DATA.Tables(0).Rows.Count = 0 Then
                MsgBox(" Room Name Not Exist,Enter True Room Name")
                Exit Sub
            End If

        Catch ex As Exception
            MsgBox("Room Not Selected", 16)
            Exit Sub
        End Try
        cmd = New SqlCommand("select Id from room_mast where Roomname = @Roomname", cn)
        cmd.Parameters.AddWithValue("@Roomname", room_name)
        If MsgBox("Are you Sure Book Room :- " & room_name & " For Same Party ?", MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then
            Exit Sub
        End If
        If cn.State = ConnectionState.Open Then cn.Close()
        cn.Open()
        dr1 = cmd.ExecuteReader
        ' If several rooms share the name, the Id from the last row read wins.
        While dr1.Read
            room_id = dr1(0)
        End While
        cn.Close()

        ' check_date shows its own message and sets rstate, which the next block uses to send the
        ' user to the reservation path instead.
        check_date(room_id, DateTimePicker1.Value, DateTimePicker2.Value)

        If rstate = 1 Then
            MsgBox("If Customer is Same then First Cancel The Reservation Then Check In", 16)
            btnBookRoom.Enabled = True
            btnCheckIn.Enabled = False
            Exit Sub
        End If
        ' Val yields 0 for empty or non-numeric text, so a blank tourist or bill number stops the
        ' booking here.
        If (Val(txtTouristId.Text) = 0 Or Val(txtBillNo.Text) = 0) Then
            MsgBox(" Please Try Again", 16)
            Exit Sub
        End If
        Dim d1 As Date
        ' Check-out is written as 11/11/1999, the value the Temp list matches to treat a bill as
        ' not yet checked out.
        d1 = "11/11/1999"
        ' The positional insert depends on billing_head's column order; the closing 0 fills the
        ' last column.
        cmd1 = New SqlCommand("insert into billing_head values(@TouristId,@BillNo,@RoomId,@ExtraBed,@Male,@Female,@Child,@Date1,@Date2,@Date3,@UserId,@DeptId,0 ) ", cn)
        cmd1.Parameters.AddWithValue("@TouristId", txtTouristId.Text)
        cmd1.Parameters.AddWithValue("@BillNo", txtBillNo.Text)
        cmd1.Parameters.AddWithValue("@RoomId", room_id)
        cmd1.Parameters.AddWithValue("@ExtraBed", Val(txtExtraBed.Text))
        cmd1.Parameters.AddWithValue("@Male", Val(txtMale.Text))
        cmd1.Parameters.AddWithValue("@Female", Val(txtFemale.Text))
        cmd1.Parameters.AddWithValue("@Child", Val(txtChild.Text))
        cmd1.Parameters.AddWithValue("@Date1", DateTimePicker1.Value)
        cmd1.Parameters.AddWithValue("@Date2", d1)
        cmd1.Parameters.AddWithValue("@Date3", DateTimePicker2.Value)
        cmd1.Parameters.AddWithValue("@UserId", UserId)
        cmd1.Parameters.AddWithValue("@DeptId", DeptId)
        If cn.State = ConnectionState.Open Then cn.Close()
        cn.Open()
        cmd1.ExecuteNonQuery()
        MsgBox(" Process Copmlet, Room Booked")
        ' vaccant = 1 is the state the Temp list reads as an occupied room, so the room appears
        ' there until it is changed back.
        cmd = New SqlCommand("update room_mast set vaccant = 1  where id = '" & room_id & "' ", cn)
        cmd.ExecuteNonQuery()
        ' MAX(Id) is read on the same open connection right after the insert so that TextBox15
        ' shows the newest bill.
        cmd3 = New SqlCommand("select MAX(Id) from billing_head ", cn)
        dr1 = cmd3.ExecuteReader
        While dr1.Read
            Me.TextBox15.Text = dr1(0)
        End While
        cn.Close()
        Call RefreshListView1()
    End Sub

    ''' <summary>
    ''' Day buttons are all hidden first because dtLabelRefresfMonthWise only ever turns buttons on.
    ''' Combo indexes map to calendar values: month index 0 is January and year index 0 is 2007.
    ''' </summary>
    Private Sub cmbMonth_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMonth.SelectedIndexChanged
        Call VisibleFalse()
        Call dtLabelRefresfMonthWise(cmbMonth.SelectedIndex + 1, cmbYear.SelectedIndex + 2007)
    End Sub
    ''' <summary>
    ''' Shows Button1 through ButtonN, where N is the number of days in the given month. For
    ''' February 2007 DaysInMonth returns 28, so Button29 to Button31 keep whatever visibility they
    ''' had.
    ''' </summary>
    Private Sub dtLabelRefresfMonthWise(ByVal intMonth As Integer, ByVal intyear As Integer)
        intTotalday = System.DateTime.DaysInMonth(intyear, intMonth)
        ' i is not declared here, so the loop uses a variable declared outside this method, which
        ' the day-button handlers also assign.
        For i = 1 To 31
            If i <= intTotalday Then
                Select Case i
                    Case 1
                        Button1.Visible = True
                    Case 2
                        Button2.Visible = True
                    Case 3
                        Button3.Visible = True
                    Case 4
                        Button4.Visible = True
                    Case 5
                        Button5.Visible = True
                    Case 6
                        Button6.Visible = True
                    Case 7
                        Button7.Visible = True
                    Case 8
                        Button8.Visible = True
                    Case 9
                        Button9.Visible = True
                    Case 10
                        Button10.Visible = True
                    Case 11
                        Button11.Visible = True
                    Case 12
                        Button12.Visible = True
                    Case 13
                        Button13.Visible = True
                    Case 14
                        Button14.Visible = True
                    Case 15
                        Button15.Visible = True
                    Case 16
                        Button16.Visible = True
                    Case 17
                        Button17.Visible = True
                    Case 18
                        Button18.Visible = True
                    Case 19
                        Button19.Visible = True
                    Case 20
                        Button20.Visible = True
                    Case 21
                        Button21.Visible = True
                    Case 22
                        Button22.Visible = True
                    Case 23
                        Button23.Visible = True
                    Case 24
                        Button24.Visible = True
                    Case 25
                        Button25.Visible = True
                    Case 26
                        Button26.Visible = True
                    Case 27
                        Button27.Visible = True
                    Case 29
                        Button29.Visible = True
                    Case 28
                        Button28.Visible = True
                    Case 30
                        Button30.Visible = True
                    Case 31
                        Button31.Visible = True

                End Select
            End If
        Next
    End Sub
    Private Sub VisibleFalse()
        Button1.Visible = False
        Button2.Visible = False
        Button3.Visible = False
        Button4.Visible = False
        Button5.Visible = False
        Button6.Visible = False
        Button7.Visible = False
        Button8.Visible = False
        Button9.Visible = False
        Button10.Visible = False
        Button11.Visible = False
        Button12.Visible = False
        Button13.Visible = False
        Button14.Visible = False
        Button15.Visible = False
        Button16.Visible = False
        Button17.Visible = False
        Button18.Visible = False
        Button19.Visible = False
        Button20.Visible = False
        Button21.Visible = False
        Button22.Visible = False
        Button23.Visible = False
        Button24.Visible = False
        Button25.Visible = False
        Button26.Visible = False
        Button27.Visible = False
        Button28.Visible = False
        Button29.Visible = False
        Button30.Visible = False
        Button31.Visible = False
    End Sub

    ''' <summary>
    ''' Restores the sizes that btnExpand_Click saved in gw, gh, lw and lh. If Back runs before any
    ''' expand, these fields keep whatever they already held.
    ''' </summary>
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        GroupBox1.Width = gw
        GroupBox1.Height = gh
        ListView1.Width = lw
        ListView1.Height = lh
        GroupBox1.BringToFront()
        ListView1.BringToFront()
        btnBack.Visible = False
        Call RefreshListView1()
    End Sub

    Private Sub btnExpand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExpand.Click
        btnBack.Visible = True
        ' The current sizes are saved before the fixed enlargement so that btnBack_Click can put
        ' them back.
        gh = GroupBox1.Height
        gw = GroupBox1.Width
        lh = ListView1.Height
        lw = ListView1.Width
        bt = btnExpand.Top
        bl = btnExpand.Left
        GroupBox1.Width = 920
        GroupBox1.Height = 624
        ListView1.Width = 920
        ListView1.Height = 600
        GroupBox1.BringToFront()
        ListView1.BringToFront()
        ' Back is placed near the bottom right of the enlarged group box, which is 920 by 624.
        btnBack.Top = 600
        btnBack.Left = 856
    End Sub
    ''' <summary>
    ''' Each day button builds a date from the selected month, the selected year and the day number
    ''' in its own caption. It highlights itself in red after RefreshButton runs, then lists that
    ''' date's data through ListViewRefreshDateWise.
    ''' </summary>
    Private Sub Button25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button25.Click
        IntMonth = cmbMonth.SelectedIndex + 1
        intYear = cmbYear.SelectedIndex + 2007
        i = Val(Button25.Text)
        ' d1 here is a field shared by the day handlers, separate from the local d1 in
        ' btnallote_same_Click.
        d1 = DateSerial(intYear, IntMonth, i)
        Call RefreshButton()
        Button25.BackColor = Color.Red
        Call ListViewRefreshDateWise(d1)
    End Sub

    ''' <summary>
    ''' Same steps as Button25_Click, with the day taken from Button26's caption.
    ''' </summary>
    Private Sub Button26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button26.Click
        IntMonth = cmbMonth.SelectedIndex + 1
        intYear = cmbYear.SelectedIndex + 2007
        i = Val(Button26.Text)
        d1 = DateSerial(intYear, IntMonth, i)
        Call RefreshButton()
        Button26.BackColor = Color.Red
        Call ListViewRefreshDateWise(d1)
    End Sub

    ''' <summary>
    ''' Same steps as Button25_Click, with the day taken from Button2's caption.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        IntMonth = cmbMonth.SelectedIndex + 1
        intYear = cmbYear.SelectedIndex + 2007
        i = Val(Button2.Text)
        d1 = DateSerial(intYear, IntMonth, i)
        Call RefreshButton()
        Button2.BackColor = Color.Red
        Call ListViewRefreshDateWise(d1)
    End Sub
End Class
