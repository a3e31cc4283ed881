' Handles the money and room side of a tourist stay. rent_gen prices and posts rent at checkout
' using billing_head, billing_detail and room_mast; htDataUpdate writes one day's debit or credit
' for an account into TraHeadTable and TraTable; and the button handlers move a stay to another
' room and create, edit or cancel rows in reserve. They share form-level commands, readers and the
' connections cn and cn1. Most steps on cn close it if it is open before reopening it, so a reader
' left open by an earlier step cannot block the next command.
Imports System.Data.SqlClient

Partial Public Class HTTouristMaster

    ''' <summary>
    ''' Settles rent for the bill in TextBox15. It stores DateTimePicker3 as check_out_date before
    ''' pricing, and restores the old date if the dates run backwards or the prompt is cancelled. It
    ''' returns bool when rent is posted and Not bool on cancel. It returns False, the Boolean
    ''' default, when TextBox15 is empty or the dates are refused. st is 0 on entry and becomes 1
    ''' only for refused dates.
    ''' </summary>
    Private Function rent_gen(ByVal bool As Boolean) As Boolean

        Dim rcheckin As Double
        Dim check_in_date, new_check_date As DateTime
        Dim discd As Double
        Dim no_day As Double
        Dim no_day_diff As Integer
        Dim checkout1 As DateTime
        mcheckbool = True
        Dim rent As Decimal
        Dim ss As String

        st = 0

        If Me.TextBox15.Text = "" Then
        Else

            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
            cn.Open()

            ' The current check_out_date is kept in checkout1 so it can be put back. With several
            ' rows the last one wins; with none, checkout1 stays at DateTime's default.
            cmd2 = New SqlCommand("select check_out_date from billing_head where id =@id", cn)
            cmd2.Parameters.AddWithValue("@id", TextBox15.Text)
            dr = cmd2.ExecuteReader(CommandBehavior.Default)

            While dr.Read
                checkout1 = dr(0)
            End While
            cn.Close()

            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
            cn.Open()
            ' The new date is written first so that the billing_head read below returns the
            ' check-in and this checkout in columns 7 and 8.
            cmd = New SqlCommand("update billing_head set check_out_date = @check_out_date where id = @id ", cn)
            cmd.Parameters.AddWithValue("@check_out_date", Me.DateTimePicker3.Value)
            cmd.Parameters.AddWithValue("@id", TextBox15.Text)
            cmd.ExecuteNonQuery()
            cn.Close()

            cmd = New SqlCommand("select * from room_mast where id = @id", cn)
            cmd.Parameters.AddWithValue("@id", Me.TextBox10.Text)

            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
            cn.Open()

            dr = cmd.ExecuteReader

            While dr.Read

                ' Column 2 of the current room's row is the rent rate; Val turns a non-numeric
                ' value into 0.
                rent = Val(dr(2))

            End While
            cn.Close()

            cmd1 = New SqlCommand("select *from billing_detail where tourist_id = @id", cn)
            cmd1.Parameters.AddWithValue("@id", TextBox15.Text)
            cmd2 = New SqlCommand("select *from billing_head where id = @id", cn)
            cmd2.Parameters.AddWithValue("@id", TextBox15.Text)

            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
            cn.Open()


            dr1 = cmd2.ExecuteReader()
            While dr1.Read
                check_in_date = dr1(7)
                new_check_date = dr1(8)
            End While

            ' ss holds Over12's result for the two dates and later multiplies the rent.
            ' no_day_diff compares calendar dates only, so a same-day checkout gives 0 and passes.
            ss = Over12(check_in_date, new_check_date)
            no_day_diff = DateDiff(DateInterval.Day, check_in_date.Date, new_check_date.Date)

            ' A negative difference rolls check_out_date back to checkout1 and sets st to 1
            ' without posting anything.
            If no_day_diff < 0 Then

                MsgBox("Check Out Not Possible(Invalid Date)", MsgBoxStyle.Critical)
                cn.Close()

                If cn.State = ConnectionState.Open Then
                    cn.Close()
                End If
                cn.Open()
                cmd = New SqlCommand("update billing_head set check_out_date = @check_out_date where id = @id ", cn)
                cmd.Parameters.AddWithValue("@check_out_date", checkout1)
                cmd.Parameters.AddWithValue("@id", TextBox15.Text)
                cmd.ExecuteNonQuery()
                cn.Close()
                st = 1
                Exit Function

            Else
                cn.Close()

                ' Example: rent 500 and ss "2" give no_day 1000, which appears as the prompt's
                ' default for the clerk to accept or overwrite.
                no_day = rent * (ss)
                ss = InputBox("your Room_No :- " & str & "    rent is", "Rent", no_day)
                ' An empty answer, which is also what Cancel returns, undoes the checkout date and
                ' returns Not bool.
                If ss = "" Then

                    If cn.State = ConnectionState.Open Then
                        cn.Close()
                    End If
                    cn.Open()
                    cmd = New SqlCommand("update billing_head set check_out_date = @check_out_date where id = @id ", cn)
                    cmd.Parameters.AddWithValue("@check_out_date", checkout1)
                    cmd.Parameters.AddWithValue("@id", TextBox15.Text)
                    cmd.ExecuteNonQuery()
                    cn.Close()

                    Return Not bool

                Else

                    ' The typed amount becomes the posted rent. discd starts at 0, so it ends as
                    ' the negative of the rent: 900 gives -900.
                    rent = Val(ss)
                    discd = discd - rent

                    ' Two billing_detail rows are written, typed 3 and 1. rent and rcheckin, which
                    ' is never assigned and so is 0, swap places between them, and discd is the
                    ' same in both. Only the bill id is a parameter; the other values are joined
                    ' into the SQL text.
                    cmd = New SqlCommand("insert into billing_detail values(@id,'" & 3 & "' , '" & Now() & "','" & rent & "','" & rcheckin & "','" & discd & "','" & UserId & "','" & DeptId & "')", cn)
                    cmd.Parameters.AddWithValue("@id", Me.TextBox15.Text)
                    cmd4 = New SqlCommand("insert into billing_detail values(@id,'" & 1 & "' , '" & Now() & "','" & rcheckin & "','" & rent & "','" & discd & "','" & UserId & "','" & DeptId & "')", cn)
                    cmd4.Parameters.AddWithValue("@id", Me.TextBox15.Text)
                    If cn.State = ConnectionState.Open Then
                        cn.Close()
                    End If
                    cn.Open()
                    cmd.ExecuteNonQuery()
                    cmd4.ExecuteNonQuery()

                    ' Reading every billing_detail row only sets intbill_id to the number in
                    ' TextBox15. If the table is empty, intbill_id keeps its previous value.
                    cmd1 = New SqlCommand("select * from billing_detail order by id ", cn)
                    dr = cmd1.ExecuteReader()

                    While dr.Read
                        intbill_id = Val(Me.TextBox15.Text)
                    End While

                    cn.Close()
                    DISPLAY()
                    Return bool
                End If

            End If

        End If

    End Function

    ''' <summary>
    ''' Posts amt for account acid under the head row for month mn and day dy, creating that head if
    ''' it is missing. A positive amt goes to Debit; zero or negative goes to Credit as its absolute
    ''' value. An existing line for the same head and account is overwritten with the other side set
    ''' to 0, so amt -250 gives Credit 250 and Debit 0.
    ''' </summary>
    Private Sub htDataUpdate(ByVal mn As Integer, ByVal dy As Integer, ByVal amt As Double, ByVal acid As Integer)
        Dim trahid As Integer
        Dim amid As Integer
        Dim VNo As String
        ' VNo is month and day, each padded to two digits: mn 3 and dy 7 give "0307".
        VNo = IIf(mn < 10, "0" & mn, CStr(mn)) & IIf(dy < 10, "0" & dy, CStr(dy))
        cn1.Open()
        ' The head is matched by month, day and VNo only, so a row from any year with that date is
        ' reused. A new head is dated in the current year through DateSerial.
        strselect = "select *from  " & TraHeadTable & "  where month(date)= " & mn & " and day(date)= " & dy & " and VNo='" & VNo & "'"
        cmd = New SqlCommand(strselect, cn1)
        dr1 = cmd.ExecuteReader(CommandBehavior.Default)
        If dr1.HasRows = False Then
            dr1.Close()
            strselect = "insert into  " & TraHeadTable & " (VNo,DATE,DipartmentId) values('" & VNo & "','" & DateSerial(Today.Year, mn, dy) & " '," & DeptId & " )"
            cmd = New SqlCommand(strselect, cn1)
            cmd.ExecuteNonQuery()
        End If
        cn1.Close()
        cn1.Open()
        ' Selecting again after the possible insert yields the head's Id whether it was found or
        ' just created; trahid ties the line row to it.
        strselect = "select VNo,Id from  " & TraHeadTable & "  where month(Date)= " & mn & " and day(Date)= " & dy & " and VNo='" & VNo & "'"
        cmd = New SqlCommand(strselect, cn1)
        dr1 = cmd.ExecuteReader(CommandBehavior.Default)
        dr1.Read()
        amid = dr1(0)
        trahid = dr1(1)
        dr1.Close()
        strselect = "select * from  " & TraTable & "  where TraheadId=" & trahid & " and AccountId=" & acid
        cmd = New SqlCommand(strselect, cn1)
        dr1 = cmd.ExecuteReader(CommandBehavior.Default)
        dr1.Read()
        ' HasRows chooses between insert and update, so this method creates at most one line per
        ' head and account.
        If dr1.HasRows = False Then
            If amt > 0 Then
                strselect = " insert into  " & TraTable & " (TraHeadId,AccountId,Debit) values(" & trahid & "," & acid & "," & Math.Abs(amt) & ")"
            Else
                strselect = " insert into  " & TraTable & " (TraHeadId,AccountId,Credit) values(" & trahid & "," & acid & "," & Math.Abs(amt) & ")"
            End If
        Else
            If amt > 0 Then
                strselect = " update  " & TraTable & "  set Debit=" & Math.Abs(amt) & ", Credit= 0 where TraheadId=" & trahid & " and AccountId=" & acid
            Else
                strselect = " update  " & TraTable & "  set Credit=" & Math.Abs(amt) & ", Debit= 0 where TraheadId=" & trahid & " and AccountId=" & acid
            End If
        End If
        dr1.Close()
        cmd = New SqlCommand(strselect, cn1)
        cmd.ExecuteNonQuery()
        cn1.Close()
    End Sub


    ''' <summary>
    ''' Moves the stay in TextBox15 from the room in TextBox10 to a room the user names. The named
    ''' room must exist and have 0 in column 9, and its column 10 value becomes the new room_id.
    ''' After the move the old room's vaccant is set to 0 and the new one's to 1. The change is then
    ''' logged through Main.Histry with the old and new names, and the list is refreshed.
    ''' </summary>
    Private Sub btnRoomChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRoomChange.Click


        Dim roomname As Integer

        cmd = New SqlCommand("select * from room_mast where id = @id", cn)
        cmd.Parameters.AddWithValue("@id", Me.TextBox10.Text)

        If cn.State = ConnectionState.Open Then
            cn.Close()
        End If
        cn.Open()
        dr = cmd.ExecuteReader(CommandBehavior.Default)

        While dr.Read
            ' This is a confirmation only, showing column 0 of the current room's row; Cancel
            ' leaves everything unchanged.
            If MsgBox("Do You Want To Change Room :- " & dr(0), MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then
                cn.Close()
                Exit Sub
            End If

        End While
        cn.Close()


        rn = InputBox("Enter Room Name ", "CHANGE ROOM")

        If rn = "" Then
            Exit Sub
        End If

        ' NewDisc and OldDisc carry the two room names to Main.Histry after the move.
        NewDisc = rn
        OldDisc = Me.txtRoomName.Text

        cmd = New SqlCommand("select * from room_mast where Roomname = @name", cn)
        cmd.Parameters.AddWithValue("@name", rn)
        If cn.State = ConnectionState.Open Then
            cn.Close()
        End If
        cn.Open()
        dr = cmd.ExecuteReader(CommandBehavior.Default)

        If dr.HasRows = False Then
            MsgBox("Invalid Room Name " & rn, MsgBoxStyle.Critical)
            cn.Close()
            Exit Sub
        End If

        While dr.Read

            ' If several rooms share the name, the last free one's id is used, but any booked
            ' match stops the change and clears txtAdd.
            If dr(9) = 0 Then
                roomname = dr(10)

            Else
                MsgBox("Room Already Booked,Can Not Book", MsgBoxStyle.Critical)
                Me.txtAdd.Clear()
                cn.Close()
                Exit Sub
            End If
        End While
        cn.Close()

        ' The stay moves only if billing_head still has both this bill id and the current room.
        ' Otherwise nothing is changed: the room_mast updates and the history entry are skipped.
        cmd = New SqlCommand("update billing_head set room_id = '" & roomname & "' where room_id = '" & Val(Me.TextBox10.Text) & "' and id = '" & Val(Me.TextBox15.Text) & "' ", cn)
        cmd1 = New SqlCommand("update room_mast set vaccant = 0 where id = '" & Val(Me.TextBox10.Text) & "' ", cn)
        cmd2 = New SqlCommand("update room_mast set vaccant = 1 where id = '" & roomname & "' ", cn)
        If cn.State = ConnectionState.Open Then
            cn.Close()
        End If
        cn.Open()
        If cmd.ExecuteNonQuery() = 0 Then
            cn.Close()
            Exit Sub
        End If
        cmd1.ExecuteNonQuery()
        cmd2.ExecuteNonQuery()
        cn.Close()

        Main.Histry(Me.txtBillNo.Text, "Room Name", OldDisc, NewDisc)
        RefreshListView1()

    End Sub

    ''' <summary>
    ''' The button caption selects the mode. "Reserve" inserts a reserve row for the selected room
    ''' and dates, and "Re-Reserve" edits an existing row. Either way the caption returns to
    ''' "Reserve" at the end, so edit mode lasts one click.
    ''' </summary>
    Private Sub btnReserv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReserv.Click
        Dim room_idd As Integer
        Dim rstart, rend As Date
        Dim cou As Integer
        Dim bCount As Integer
        Dim rcount As Integer

        If btnReserv.Text = "Reserve" Then

            '''CODE TO CHECK WHETHER ROOM IS SELECTED or not '
            cou = 0

            ' cou counts unselected items before the first selected one. It reaches Items.Count
            ' only when nothing is selected: 4 items with none selected give 4.
            For bCount = 0 To ListView1.Items.Count - 1
                If ListView1.Items(bCount).Selected = True Then
                    Exit For
                Else
                    cou = cou + 1
                End If
            Next

            If cou = ListView1.Items.Count Then
                MsgBox("Room Not Selected", MsgBoxStyle.Critical)
                Exit Sub
            End If
            ' Subitem 9 of the selected row supplies the room id used for the clash check and the
            ' insert.
            room_idd = ListView1.SelectedItems(0).SubItems(9).Text
            rstart = Me.DateTimePicker4.Value
            rend = Me.DateTimePicker5.Value

            ' Only the date parts are compared, so a reservation that starts and ends on the same
            ' day is allowed.
            If rstart.Date > rend.Date Then
                MsgBox("Check Date", MsgBoxStyle.Critical)
                Exit Sub
            End If

            Call check_date(room_idd, Me.DateTimePicker4.Value, DateTimePicker5.Value)

            ' A value of 1 in rstate after check_date is reported as booked. It is cleared to 0 so
            ' the next attempt does not see the old refusal.
            If rstate = 1 Then

                MsgBox("Room Already Booked, Not Allowed", MsgBoxStyle.Critical)
                rstate = 0
                Exit Sub

            End If

            If MsgBox(" Are You Sure To Reserve Room On This Dare :- " & Format(Me.DateTimePicker4.Value.Date, DateFormatShow) & "  To  " & Format(Me.DateTimePicker5.Value.Date, DateFormatShow), MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then
                Return
            End If

            ' Empty count boxes and txtId are filled with 0 on the form itself before their values
            ' go into the insert.
            If txtMale.Text = "" Then txtMale.Text = 0
            If txtFemale.Text = "" Then txtFemale.Text = 0
            If txtChild.Text = "" Then txtChild.Text = 0
            If txtId.Text = "" Then txtId.Text = 0


            ' Free-text fields are parameters, while the room id, dates, user, department, amount
            ' and counts are joined into the SQL text. The row starts with ReserveCancel 'booked'
            ' and resDate set to today.
            strselect = "insert into reserve(room_id,start_date,end_date,party_name,address,city,user_id,dept_id,phone,Amount,CheckNo,ReserveCancel,NoDay,Male,Female,Child,resDate,Nationality,Mobile,CommingFrom,PorposeOfVisite,State,profession)values(" & Val(room_idd) & ",'" & Me.DateTimePicker4.Value.Date & "','" & Me.DateTimePicker5.Value.Date & "',@name,@address,@city," & UserId & "," & DeptId & ",@phone,'" & Val(Me.txtamount.Text) & "',@checkno,'booked'," & Val(Me.txtId.Text) & "," & Val(txtMale.Text) & "," & Val(txtFemale.Text) & "," & Val(txtChild.Text) & ",'" & Today & "',@nationality,@mobile,@from,@pov,@state,@profession )"
            cmd = New SqlCommand(strselect, cn)
            cmd.Parameters.AddWithValue("@name", Me.txtName.Text)
            cmd.Parameters.AddWithValue("@address", Me.txtAdd.Text)
            cmd.Parameters.AddWithValue("@city", txtCity.Text)
            cmd.Parameters.AddWithValue("@phone", Me.txtPhone.Text)
            cmd.Parameters.AddWithValue("@checkno", Me.txtcheckno.Text)
            cmd.Parameters.AddWithValue("@nationality", txtnationality.Text)
            cmd.Parameters.AddWithValue("@mobile", txtMobile.Text)
            cmd.Parameters.AddWithValue("@from", Me.txtFrom.Text)
            cmd.Parameters.AddWithValue("@pov", txtPOV.Text)
            cmd.Parameters.AddWithValue("@state", txtDist.Text)
            cmd.Parameters.AddWithValue("@profession", txtProfe.Text)
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
            cn.Open()
            cmd.ExecuteNonQuery()
            cn.Close()
            MsgBox("Room Reseved", vbOKOnly)

            ' The list is refreshed for the room in TextBox10 and txtRoomName, not for the room
            ' picked in ListView1.
            reslist_refresh(Val(Me.TextBox10.Text), Me.txtRoomName.Text)


        ElseIf btnReserv.Text = "Re-Reserve" Then

            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
            cn.Open()

            ' Re-Reserve changes only the amount and cheque number of the row of ListView3 that was
            ' double-clicked. Subitem 0 is the reservation id and subitem 12 is the room id.
            bCount = ListView3.SelectedItems(0).SubItems(0).Text
            rcount = ListView3.SelectedItems(0).SubItems(12).Text

            ' Both the reservation id and the room id must match for the row to change.
            strselect = "update reserve set amount=@amount , checkNo=@checkno where id=" & bCount & " and room_id =" & rcount & ""
            cmd = New SqlCommand(strselect, cn)
            cmd.Parameters.AddWithValue("@amount", Me.txtamount.Text)
            cmd.Parameters.AddWithValue("@checkno", Me.txtcheckno.Text)
            cmd.ExecuteNonQuery()
            cn.Close()

        End If

        btnReserv.Text = "Reserve"


    End Sub

    ''' <summary>
    ''' Deletes a reservation by the id typed in, after checking that a row exists; the row is
    ''' removed outright, not marked through ReserveCancel. The local str hides any class member of
    ''' the same name, such as the str shown in rent_gen's prompt.
    ''' </summary>
    Private Sub btnCancelReserve_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelReserve.Click
        Dim ConTypeId As Integer
        Dim str As String
        str = InputBox("Enter Reservation Id to cancel Reservation")

        If str = "" Then
            Exit Sub
        End If

        ' Val keeps only leading digits, so "12a" gives 12 and non-numeric input gives 0. An id
        ' with no row gets the Wrong Id message.
        ConTypeId = Val(str)


        cmd = New SqlCommand("select * from  reserve where id = '" & ConTypeId & "'", cn)
        If cn.State = ConnectionState.Open Then
            cn.Close()
        End If
        cn.Open()
        dr = cmd.ExecuteReader()

        If dr.HasRows = False Then
            cn.Close()
            MsgBox("Wrong Id", MsgBoxStyle.Critical)
        Else

            cn.Close()

            cmd = New SqlCommand("delete from  reserve where id = '" & ConTypeId & "'", cn)
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
            cn.Open()
            cmd.ExecuteNonQuery()
            cn.Close()
            MsgBox("Reservation Canceled", vbOKOnly)

            ' The refresh uses the room on the form, whichever room the cancelled reservation
            ' held.
            reslist_refresh(Val(Me.TextBox10.Text), Me.txtRoomName.Text)
        End If
    End Sub



End Class
