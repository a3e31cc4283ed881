' Handles check-out and billing for the tourist master form by writing billing_detail rows,
' setting room_mast.vaccant and repainting the room list. A bulk check-out finds the selected
' tourist's rooms whose check_out_date equals a fixed date literal and runs the single-room
' check-out for each one through the form's own handlers. It then sets the tourist's Status to 1.
' The extra-bed, bhet and extra-charge entries each insert a pair of billing_detail rows, with the
' amount in the fourth column of one row and in the fifth column of the other. All methods share
' the form-level connection cn and close it, if it is open, before reopening it.
Partial Public Class HTTouristMaster

    Private Sub btnMCheckOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMCheckOut.Click
        ' Only the date parts are compared, so today's date passes and any earlier date refreshes
        ' the form and aborts.
        If DateTimePicker3.Value.Date < Now.Date Then
            btnRefresh_Click(sender, e)
            MsgBox("Invalid Date Try Again")
            Exit Sub
        End If
        If txtTouristId.Text = "" Then
            MsgBox("Room Not Selected", MsgBoxStyle.Critical)
        Else

            ' mcheckbool is set and totalRoomStore runs before the query, so both happen even if
            ' the reader returns no rows.
            mcheckbool = True
            totalRoomStore()
            cn5.Open()
            strselect = "SELECT room_mast.id,tourist_mast.id, billing_head.room_id,    " & _
            "room_mast.Roomname, billing_head.check_out_date " & _
            "FROM billing_head RIGHT OUTER JOIN     room_mast ON      " & _
            "billing_head.room_id = room_mast.id LEFT OUTER JOIN     tourist_mast ON " & _
            "     billing_head.tourist_id = tourist_mast.id " & _
            "WHERE (billing_head.check_out_date = CONVERT(DATETIME,    " & _
    "'1999-11-11 00:00:00', 102)) AND (tourist_mast.id =@tourist_id )"
            cmd5 = New SqlClient.SqlCommand(strselect, cn5)
            cmd5.Parameters.AddWithValue("@tourist_id", txtTouristId.Text)
            dr5 = cmd5.ExecuteReader(CommandBehavior.Default)
            ' Each matching row copies the room name and room id into the form fields str and
            ' room_id and sets CheckOut before the double-click and single check-out handlers are
            ' called with 0 as sender.
            Do While dr5.Read()
                str = dr5(3)
                room_id = dr5(0)
                CheckOut = True
                ListView1_DoubleClick(0, e)
                btnCheckOut_Click(0, e)

                For i = 0 To 100000
                    j = j + 1
                Next
            Loop

            cn5.Close()
            ' cn is used by the handlers called in the loop, so it is closed, if it is still open,
            ' before it is reopened for the status update.
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
            cn.Open()
            cmd2 = New SqlClient.SqlCommand("UPDATE tourist_mast SET Status=1 where id =@tourist_id", cn)
            cmd2.Parameters.AddWithValue("@tourist_id", txtTouristId.Text)
            cmd2.ExecuteNonQuery()
            cn.Close()
            DateTimePicker2.Value = Now
        End If
    End Sub

    Private Sub btnCheckOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheckOut.Click
        Dim ss As Double
        Dim d As Double = 0
        Dim deposit As Double
        Dim roomStatus As Integer

        ' Check-out goes ahead only when rent_gen(False) returns False and st is not 1. Otherwise
        ' nothing is written.
        If rent_gen(False) Then

        ElseIf st = 1 Then
            Exit Sub

        Else
            btnCheckOut.Enabled = False
            cmd3 = New SqlClient.SqlCommand("select * from billing_detail where tourist_id = @tourist_id and head_id = '" & 1 & "'", cn)
            cmd3.Parameters.AddWithValue("@tourist_id", TextBox15.Text)

            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
            cn.Open()

            dr = cmd3.ExecuteReader
            While dr.Read
                ' Over the head_id 1 rows, deposit sums column 4 minus column 5, and ss then
                ' becomes its negative. For example, rows (500, 200) and (0, 100) give deposit 300
                ' and ss -300.
                deposit = dr(4) - dr(5) + deposit
            End While
            ss = ss - deposit

            cn.Close()
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
            cn.Open()
            Dim deposit1 As Integer
            ' deposit1 is an Integer, so Val of the label is rounded. For example, "1250.75"
            ' becomes 1251.
            deposit1 = Val(LblDeposite.Text)
            ' roomStatus is only declared in this method, so the branch uses its default of 0.
            If roomStatus = 0 Then
                cmd1 = New SqlClient.SqlCommand("update room_mast set vaccant = '" & 0 & "' where id = @room_id ", cn)
            Else
                cmd1 = New SqlClient.SqlCommand("update room_mast set vaccant = '" & 1 & "' where id = @room_id ", cn)
            End If
            cmd1.Parameters.AddWithValue("@room_id", TextBox10.Text)
            ' A positive label puts deposit1 in the fifth column of the head 1 row and in the
            ' fourth column of the head 7 row. d stays 0 and fills the other column.
            If Val(LblDeposite.Text) > 0 Then
                cmd2 = New SqlClient.SqlCommand("insert into billing_detail values(@tourist_id,'" & 1 & "','" & Now & "','" & d & "','" & deposit1 & "','" & ss & "','" & UserId & "','" & DeptId & "')", cn)
                cmd2.Parameters.AddWithValue("@tourist_id", TextBox15.Text)
                cmd4 = New SqlClient.SqlCommand("insert into billing_detail values(@tourist_id,'" & 7 & "','" & Now & "','" & deposit1 & "','" & d & "','" & ss & "','" & UserId & "','" & DeptId & "')", cn)
                cmd4.Parameters.AddWithValue("@tourist_id", TextBox15.Text)
                MsgBox("Return Rs." & LblDeposite.Text)


                cmd2.ExecuteNonQuery()
                cmd4.ExecuteNonQuery()


            Else

                ' Math.Abs stores a non-positive label as a positive amount. For example, -300 is
                ' written as 300 in the fourth column of the head 1 row and the fifth column of
                ' the head 7 row.
                cmd2 = New SqlClient.SqlCommand("insert into billing_detail values(@tourist_id,'" & 1 & "','" & Now & "','" & Math.Abs(deposit1) & "','" & Math.Abs(d) & "','" & ss & "','" & UserId & "','" & DeptId & "')", cn)
                cmd2.Parameters.AddWithValue("@tourist_id", TextBox15.Text)
                cmd4 = New SqlClient.SqlCommand("insert into billing_detail values(@tourist_id,'" & 7 & "','" & Now & "','" & Math.Abs(d) & "','" & Math.Abs(deposit1) & "','" & ss & "','" & UserId & "','" & DeptId & "')", cn)
                cmd4.Parameters.AddWithValue("@tourist_id", TextBox15.Text)
                MsgBox("Collect Rs." & LblDeposite.Text)

                cmd2.ExecuteNonQuery()
                cmd4.ExecuteNonQuery()

            End If
            ' The room update runs only after both billing inserts have succeeded on the same open
            ' cn.
            cmd1.ExecuteNonQuery()

            MsgBox("Checked Out Sucessfully")
            cn.Close()
            RefreshListView1()
            ' After a check-out, btnExtraCharge is the only one of these buttons left enabled.
            btnBookRoom.Enabled = False
            bntDeposit.Enabled = False
            btnMDeposite.Enabled = False
            btnMDeposite.Enabled = False
            btnExtraBed.Enabled = False
            btnCheckIn.Enabled = False
            btnCheckOut.Enabled = False
            btnExtraCharge.Enabled = True
            btnRoomChange.Enabled = False

        End If
    End Sub
    Private Sub btnExtraBed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExtraBed.Click
        Dim net_rent, pre_rent, rcn As Double
        Dim str As String
        rcn = 0
        pre_rent = 0
        net_rent = 0
        ' The prompt defaults to 0. Cancel returns an empty string and exits before cn is touched.
        str = InputBox("ENTER VALUE FOR EXTRA BED", "HOLIDAY HOME", rcn)
        If str = "" Then Exit Sub

        If cn.State = ConnectionState.Open Then
            cn.Close()
        End If
        cn.Open()
        ' pre_rent is fixed at 0, so net_rent equals Val(str). Non-numeric text gives Val 0, and
        ' rows are still inserted with zero amounts.
        net_rent = Val(str) - pre_rent
        ' The head 2 row holds the amount in the fourth column, and the head 1 row holds it in the
        ' fifth. Both are dated from DateTimePicker1.
        cmd = New SqlClient.SqlCommand("insert into billing_detail values(@tourist_id,'" & 2 & "','" & DateTimePicker1.Value & "','" & Val(str) & "','" & pre_rent & "','" & net_rent & "','" & UserId & "','" & DeptId & "')", cn)
        cmd.Parameters.AddWithValue("@tourist_id", TextBox15.Text)
        cmd1 = New SqlClient.SqlCommand("insert into billing_detail values(@tourist_id,'" & 1 & "','" & DateTimePicker1.Value & "','" & pre_rent & "','" & Val(str) & "','" & net_rent & "','" & UserId & "','" & DeptId & "')", cn)
        cmd1.Parameters.AddWithValue("@tourist_id", TextBox15.Text)

        cmd.ExecuteNonQuery()
        cmd1.ExecuteNonQuery()

        cmd1 = New SqlClient.SqlCommand("select * from billing_detail where tourist_id= @tourist_id ", cn)
        cmd1.Parameters.AddWithValue("@tourist_id", TextBox15.Text)

        ' The reader is opened into dr2 and cn is closed right after, before DISPLAY runs.
        dr2 = cmd1.ExecuteReader(CommandBehavior.Default)
        cn.Close()
        DISPLAY()

    End Sub

    ''' <summary>
    ''' These two menu items switch ListView1 between detail columns and large icons.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ListView1.View = View.Details
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        ListView1.View = View.LargeIcon
    End Sub

    ''' <summary>
    ''' No Handles clause is present, so nothing in this class wires it to an event.
    ''' </summary>
    Private Sub btnBhet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim net_rent, pre_rent As Double
        Dim str As String = ""
        pre_rent = 0
        net_rent = 0
        str = InputBox("ENTER BHET", "HOLIDAY HOME", 50)
        If str = "" Then Exit Sub

        If cn.State = ConnectionState.Open Then
            cn.Close()
        End If
        cn.Open()
        ' The String-to-Double conversion here throws InvalidCastException on non-numeric input,
        ' unlike the Val call in btnExtraBed_Click.
        net_rent = str - pre_rent
        ' The entered text goes to SQL as the @amount parameter, under head 4 in the fourth column
        ' and under head 1 in the fifth.
        cmd = New SqlClient.SqlCommand("insert into billing_detail values(@tourist_id,'" & 4 & "','" & DateTimePicker1.Value & "',@amount,'" & pre_rent & "','" & net_rent & "','" & UserId & "','" & DeptId & "')", cn)
        cmd.Parameters.AddWithValue("@tourist_id", TextBox15.Text)
        cmd.Parameters.AddWithValue("@amount", str)
        cmd1 = New SqlClient.SqlCommand("insert into billing_detail values(@tourist_id,'" & 1 & "','" & DateTimePicker1.Value & "','" & pre_rent & "',@amount,'" & net_rent & "','" & UserId & "','" & DeptId & "')", cn)
        cmd1.Parameters.AddWithValue("@tourist_id", TextBox15.Text)
        cmd1.Parameters.AddWithValue("@amount", str)

        cmd.ExecuteNonQuery()
        cmd1.ExecuteNonQuery()

        cmd1 = New SqlClient.SqlCommand("select * from billing_detail where tourist_id= @tourist_id ", cn)
        cmd1.Parameters.AddWithValue("@tourist_id", TextBox15.Text)

        dr2 = cmd1.ExecuteReader(CommandBehavior.Default)
        cn.Close()
        DISPLAY()

    End Sub

    Private Sub btnExtraCharge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExtraCharge.Click
        ' pre_rent is never assigned here, so it stays 0 and net_rent equals the entered amount.
        Dim net_rent, pre_rent As Double
        Dim str As String
        str = InputBox("ENTER VALUE FOR EXTRA CHARGE", "HOLIDAY HOME", 50)
        If str = "" Then Exit Sub

        If cn.State = ConnectionState.Open Then
            cn.Close()
        End If
        cn.Open()
        net_rent = str - pre_rent
        ' This writes the same pair of rows as btnBhet_Click, but under head 5 instead of 4.
        cmd = New SqlClient.SqlCommand("insert into billing_detail values(@tourist_id,'" & 5 & "','" & DateTimePicker1.Value & "',@amount,'" & pre_rent & "','" & net_rent & "','" & UserId & "','" & DeptId & "')", cn)
        cmd.Parameters.AddWithValue("@tourist_id", TextBox15.Text)
        cmd.Parameters.AddWithValue("@amount", str)
        cmd1 = New SqlClient.SqlCommand("insert into billing_detail values(@tourist_id,'" & 1 & "','" & DateTimePicker1.Value & "','" & pre_rent & "',@amount,'" & net_rent & "','" & UserId & "','" & DeptId & "')", cn)
        cmd1.Parameters.AddWithValue("@tourist_id", TextBox15.Text)
        cmd1.Parameters.AddWithValue("@amount", str)

        cmd.ExecuteNonQuery()
        cmd1.ExecuteNonQuery()

        cmd1 = New SqlClient.SqlCommand("select * from billing_detail where tourist_id= @tourist_id ", cn)
        cmd1.Parameters.AddWithValue("@tourist_id", TextBox15.Text)

        dr2 = cmd1.ExecuteReader(CommandBehavior.Default)
        cn.Close()
        DISPLAY()

    End Sub

    Private Sub RefreshListView1()
        Dim i As Integer
        If cn.State = ConnectionState.Open Then
            cn.Close()
        End If
        cn.Open()
        ' Only rooms of the current DeptId are loaded, sorted by roomname.
        cmd = New SqlClient.SqlCommand("select roomname,floor,rent,bed,tv,ac,gizzer,boiler,att_bat,vaccant,id from room_mast where dept_id = '" & DeptId & "' order by roomname", cn)
        dr = cmd.ExecuteReader(CommandBehavior.Default)
        ListView1.Items.Clear()
        ListView1.Refresh()
        i = 0
        Do While dr.Read()
            ' Column 9 is vaccant, and columns 4 and 5 are tv and ac. For vaccant 1, tv with ac
            ' gives image 0, tv alone gives 4 and anything else gives 1. For vaccant 0, the same
            ' cases give 2, 5 and 3.
            If dr(9) = 1 Then
                If (dr(5) = True) And (dr(4) = True) Then
                    ' Add(text, i) first sets image index i, and ImageIndex then replaces it. i
                    ' counts the items added so far, so Items(i) below is the item just added.
                    ListView1.Items.Add(dr(0), i).ImageIndex = 0
                Else
                    If dr(4) = True Then
                        ListView1.Items.Add(dr(0), i).ImageIndex = 4
                    Else
                        ListView1.Items.Add(dr(0), i).ImageIndex = 1
                    End If
                End If


            ElseIf dr(9) = 0 Then
                If (dr(5) = True) And (dr(4) = True) Then
                    ListView1.Items.Add(dr(0), i).ImageIndex = 2
                Else
                    If dr(4) = True Then
                        ListView1.Items.Add(dr(0), i).ImageIndex = 5
                    Else
                        ListView1.Items.Add(dr(0), i).ImageIndex = 3
                    End If
                End If
            End If
            ' The sub-items are floor, rent and bed, then a "*" for each true flag (tv, ac,
            ' gizzer, boiler, att_bat), then the room id as the last column.
            ListView1.Items(i).SubItems.Add(dr(1))
            ListView1.Items(i).SubItems.Add(dr(2))
            ListView1.Items(i).SubItems.Add(dr(3))
            ListView1.Items(i).SubItems.Add(IIf(dr(4) = True, "*", ""))
            ListView1.Items(i).SubItems.Add(IIf(dr(5) = True, "*", ""))
            ListView1.Items(i).SubItems.Add(IIf(dr(6) = True, "*", ""))
            ListView1.Items(i).SubItems.Add(IIf(dr(7) = True, "*", ""))
            ListView1.Items(i).SubItems.Add(IIf(dr(8) = True, "*", ""))
            ListView1.Items(i).SubItems.Add(dr(10))
            i = i + 1
        Loop
        cn.Close()

    End Sub

    Private Sub btnBill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBill.Click
        ' The tourist id and bill number are copied into the form fields inttourist_id and
        ' intBill_No before the bill form opens. Val turns a non-numeric id into 0.
        inttourist_id = Val(txtTouristId.Text)
        RefreshListView1()

        intBill_No = txtBillNo.Text


        ' The bill viewer is opened with Show, which does not block, so this handler returns while
        ' that form stays open.
        Dim obj As New htvieverbill
        obj.Show()


    End Sub

    End Class
