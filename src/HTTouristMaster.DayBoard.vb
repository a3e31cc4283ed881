' Shows the rooms of department Main.DeptId in ListView1 for one chosen day, with each row's icon
' marking whether a reservation covers that day. Each day-button click builds a date from the
' month and year combo boxes and the button's number, greys all 31 day buttons, turns the clicked
' one red and rebuilds the list. The rebuild reads rooms through cn and runs one reservation
' lookup per room through cn1, because the open room reader keeps cn busy. The handlers share the
' fields IntMonth, intYear, i and d1, and every click overwrites them before the list is
' refreshed.
Option Explicit On

Imports System.Data.SqlClient

Partial Public Class HTTouristMaster

    ''' <summary>
    ''' Adds one row per room of the department. Each row holds floor, rent, bed, a "*" for each
    ''' true flag among tv, ac, gizzer, boiler and att_bat, and then the room id. Columns are read
    ''' by ordinal, so the SELECT column order must stay as written.
    ''' </summary>
    Private Sub ListViewRefreshDateWise(ByVal d1 As Date)
        ' Opening a connection that is already open throws, so closing first lets a repeat call
        ' start cleanly.
        If cn.State = ConnectionState.Open Then cn.Close()
        cn.Open()
        cmd = New SqlCommand("select Roomname,floor,rent,bed,tv,ac,gizzer,boiler,att_bat,vaccant,id from room_mast where dept_id = @DeptId ", cn)
        cmd.Parameters.AddWithValue("@DeptId", CStr(Main.DeptId))
        dr = cmd.ExecuteReader(CommandBehavior.Default)

        ListView1.Items.Clear()
        ListView1.Refresh()
        ' Rows are only ever appended, so after each Add, Items(count) is the row just added.
        Dim count As Integer = 0
        Dim RoomId As Integer
        While dr.Read

            RoomId = dr.Item(10)
            ' cn1 is opened for each room and closed at the bottom of the loop, so this Open
            ' relies on the previous iteration having closed it.
            cn1.Open()
            ' dr1 must already hold a reader object when this runs, since IsClosed is read before
            ' dr1 is assigned below.
            If dr1.IsClosed = False Then dr1.Close()
            ' BETWEEN includes both ends. A booking from the 3rd to the 5th therefore marks the
            ' room as reserved on the 3rd, 4th and 5th.
            strselect = "select Room_id from reserve where ( @ResDate between start_date and end_date )and (Room_id = " & RoomId & ")"
            cmd1 = New SqlCommand(strselect, cn1)
            ' The date is sent as text in the DateFormatStore format rather than as a Date value.
            cmd1.Parameters.AddWithValue("@ResDate", Format(d1, DateFormatStore))
            dr1 = cmd1.ExecuteReader(CommandBehavior.Default)

            While dr1.Read
                ' Only the first matching reservation row adds the room before jumping to l1, so a
                ' room with overlapping bookings still appears once.
                If dr.Item(10) = dr1.Item(0) Then
                    ' Icons for reserved rooms: tv and ac gives 0, tv alone 4, gizzer 7, anything
                    ' else 1. The tests run in this order, so a room with tv and gizzer gets 4.
                    If dr.Item(5) = True And dr.Item(4) = True Then
                        ' The second argument of Items.Add(String, Integer) is an image index, and
                        ' the ImageIndex assignment then replaces it.
                        ListView1.Items.Add(dr.Item(0), count).ImageIndex = 0
                    ElseIf dr.Item(4) = True Then
                        ListView1.Items.Add(dr.Item(0), count).ImageIndex = 4
                    ElseIf dr.Item(6) = True Then
                        ListView1.Items.Add(dr.Item(0), count).ImageIndex = 7
                    Else
                        ListView1.Items.Add(dr.Item(0), count).ImageIndex = 1
                    End If

                    ListView1.Items(count).SubItems.Add(dr.Item(1))
                    ListView1.Items(count).SubItems.Add(dr.Item(2))
                    ListView1.Items(count).SubItems.Add(dr.Item(3))
                    ListView1.Items(count).SubItems.Add(IIf(dr.Item(4) = True, "*", ""))
                    ListView1.Items(count).SubItems.Add(IIf(dr.Item(5) = True, "*", ""))
                    ListView1.Items(count).SubItems.Add(IIf(dr.Item(6) = True, "*", ""))
                    ListView1.Items(count).SubItems.Add(IIf(dr.Item(7) = True, "*", ""))
                    ListView1.Items(count).SubItems.Add(IIf(dr.Item(8) = True, "*", ""))
                    ' The room id is kept in the last column so a selected row can be traced back
                    ' to room_mast.
                    ListView1.Items(count).SubItems.Add(dr.Item(10))
                    count = count + 1
                    ' Leaves the read loop at once, skipping any further reservation rows for this
                    ' room.
                    GoTo l1
                End If

            End While

l1:
            ' This branch runs only when no reservation covers d1, so a room already added as
            ' reserved is not added twice.
            If dr1.HasRows = False Then
                ' Icons for free rooms follow the same tests as for reserved ones: 2, 5, 6, 3. For
                ' example, a room with tv and ac gets 0 when booked that day and 2 when free.
                If dr.Item(5) = True And dr.Item(4) = True Then
                    ListView1.Items.Add(dr.Item(0), count).ImageIndex = 2
                ElseIf dr.Item(4) = True Then
                    ListView1.Items.Add(dr.Item(0), count).ImageIndex = 5
                ElseIf dr.Item(6) = True Then
                    ListView1.Items.Add(dr.Item(0), count).ImageIndex = 6
                Else
                    ListView1.Items.Add(dr.Item(0), count).ImageIndex = 3
                End If

                ListView1.Items(count).SubItems.Add(dr.Item(1))
                ListView1.Items(count).SubItems.Add(dr.Item(2))
                ListView1.Items(count).SubItems.Add(dr.Item(3))
                ListView1.Items(count).SubItems.Add(IIf(dr.Item(4) = True, "*", ""))
                ListView1.Items(count).SubItems.Add(IIf(dr.Item(5) = True, "*", ""))
                ListView1.Items(count).SubItems.Add(IIf(dr.Item(6) = True, "*", ""))
                ListView1.Items(count).SubItems.Add(IIf(dr.Item(7) = True, "*", ""))
                ListView1.Items(count).SubItems.Add(IIf(dr.Item(8) = True, "*", ""))


                ListView1.Items(count).SubItems.Add(dr.Item(10))

                count = count + 1

            End If
            ' Closing here lets the next room's iteration reopen cn1.
            cn1.Close()
        End While
        ' cn stays open for the whole outer loop because dr reads through it.
        cn.Close()

    End Sub


    ''' <summary>
    ''' Greys every day button, so the one a handler colours red afterwards is the only highlighted
    ''' day.
    ''' </summary>
    Private Sub RefreshButton()
        Button1.BackColor = Color.Gray
        Button2.BackColor = Color.Gray
        Button3.BackColor = Color.Gray
        Button4.BackColor = Color.Gray
        Button5.BackColor = Color.Gray
        Button6.BackColor = Color.Gray
        Button7.BackColor = Color.Gray
        Button8.BackColor = Color.Gray
        Button9.BackColor = Color.Gray
        Button10.BackColor = Color.Gray
        Button11.BackColor = Color.Gray
        Button12.BackColor = Color.Gray
        Button13.BackColor = Color.Gray
        Button14.BackColor = Color.Gray
        Button15.BackColor = Color.Gray
        Button16.BackColor = Color.Gray
        Button17.BackColor = Color.Gray
        Button18.BackColor = Color.Gray
        Button19.BackColor = Color.Gray
        Button20.BackColor = Color.Gray
        Button21.BackColor = Color.Gray
        Button22.BackColor = Color.Gray
        Button23.BackColor = Color.Gray
        Button24.BackColor = Color.Gray
        Button25.BackColor = Color.Gray
        Button26.BackColor = Color.Gray
        Button27.BackColor = Color.Gray
        Button28.BackColor = Color.Gray
        Button29.BackColor = Color.Gray
        Button30.BackColor = Color.Gray
        Button31.BackColor = Color.Gray
    End Sub

    ''' <summary>
    ''' Month index 0 is January, and year index 0 is 2007, so year index 3 gives 2010. Val turns
    ''' the button's caption into the day number.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        IntMonth = cmbMonth.SelectedIndex + 1
        intYear = cmbYear.SelectedIndex + 2007
        i = Val(Button1.Text)
        ' The date is built from its parts, so it is the same day whatever the culture.
        d1 = DateSerial(intYear, IntMonth, i)
        ' RefreshButton must run before the red colour is set, or the new highlight would be
        ' greyed straight away.
        RefreshButton()
        Button1.BackColor = Color.Red
        ListViewRefreshDateWise(d1)
    End Sub

    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click
        IntMonth = cmbMonth.SelectedIndex + 1
        intYear = cmbYear.SelectedIndex + 2007
        ' If the caption is empty, Val gives 0, and DateSerial turns day 0 into the last day of
        ' the previous month.
        i = Val(Button3.Text)
        d1 = DateSerial(intYear, IntMonth, i)
        RefreshButton()
        Button3.BackColor = Color.Red
        ListViewRefreshDateWise(d1)
    End Sub

    ''' <summary>
    ''' Same steps as Button1_Click, with Button4 highlighted.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button4.Click
        IntMonth = cmbMonth.SelectedIndex + 1
        intYear = cmbYear.SelectedIndex + 2007
        i = Val(Button4.Text)
        d1 = DateSerial(intYear, IntMonth, i)
        RefreshButton()
        Button4.BackColor = Color.Red
        ListViewRefreshDateWise(d1)
    End Sub

    Private Sub Button5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button5.Click
        IntMonth = cmbMonth.SelectedIndex + 1
        intYear = cmbYear.SelectedIndex + 2007
        i = Val(Button5.Text)
        d1 = DateSerial(intYear, IntMonth, i)
        RefreshButton()
        Button5.BackColor = Color.Red
        ListViewRefreshDateWise(d1)
    End Sub

    Private Sub Button6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button6.Click
        IntMonth = cmbMonth.SelectedIndex + 1
        intYear = cmbYear.SelectedIndex + 2007
        i = Val(Button6.Text)
        d1 = DateSerial(intYear, IntMonth, i)
        RefreshButton()
        Button6.BackColor = Color.Red
        ListViewRefreshDateWise(d1)

    End Sub

    ''' <summary>
    ''' DateSerial rolls an out-of-range day forward, so a day past the end of the month lands in
    ''' the following month.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button7.Click
        IntMonth = cmbMonth.SelectedIndex + 1
        intYear = cmbYear.SelectedIndex + 2007
        i = Val(Button7.Text)
        d1 = DateSerial(intYear, IntMonth, i)
        RefreshButton()
        Button7.BackColor = Color.Red
        ListViewRefreshDateWise(d1)
    End Sub

    Private Sub Button8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button8.Click
        IntMonth = cmbMonth.SelectedIndex + 1
        intYear = cmbYear.SelectedIndex + 2007
        i = Val(Button8.Text)
        d1 = DateSerial(intYear, IntMonth, i)
        RefreshButton()
        Button8.BackColor = Color.Red
        ListViewRefreshDateWise(d1)
    End Sub

    Private Sub Button9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button9.Click
        IntMonth = cmbMonth.SelectedIndex + 1
        intYear = cmbYear.SelectedIndex + 2007
        i = Val(Button9.Text)
        d1 = DateSerial(intYear, IntMonth, i)
        RefreshButton()
        Button9.BackColor = Color.Red
        ListViewRefreshDateWise(d1)
    End Sub

    ''' <summary>
    ''' Val stops at the first non-digit, so a caption such as "10a" still gives day 10.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button10.Click
        IntMonth = cmbMonth.SelectedIndex + 1
        intYear = cmbYear.SelectedIndex + 2007
        i = Val(Button10.Text)
        d1 = DateSerial(intYear, IntMonth, i)
        RefreshButton()
        Button10.BackColor = Color.Red
        ListViewRefreshDateWise(d1)
    End Sub

    Private Sub Button11_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button11.Click
        IntMonth = cmbMonth.SelectedIndex + 1
        intYear = cmbYear.SelectedIndex + 2007
        i = Val(Button11.Text)
        d1 = DateSerial(intYear, IntMonth, i)
        RefreshButton()
        Button11.BackColor = Color.Red
        ListViewRefreshDateWise(d1)
    End Sub

    Private Sub Button12_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button12.Click
        IntMonth = cmbMonth.SelectedIndex + 1
        intYear = cmbYear.SelectedIndex + 2007
        i = Val(Button12.Text)
        d1 = DateSerial(intYear, IntMonth, i)
        RefreshButton()
        Button12.BackColor = Color.Red
        ListViewRefreshDateWise(d1)
    End Sub

    ''' <summary>
    ''' Each click recomputes IntMonth and intYear, so changing the combo boxes takes effect only at
    ''' the next day click.
    ''' </summary>
    Private Sub Button13_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button13.Click
        IntMonth = cmbMonth.SelectedIndex + 1
        intYear = cmbYear.SelectedIndex + 2007
        i = Val(Button13.Text)
        d1 = DateSerial(intYear, IntMonth, i)
        RefreshButton()
        Button13.BackColor = Color.Red
        ListViewRefreshDateWise(d1)

    End Sub

    ''' <summary>
    ''' With nothing selected, SelectedIndex is -1, giving month 0 and year 2006. DateSerial(2006,
    ''' 0, 14) then falls on 14 December 2005.
    ''' </summary>
    Private Sub Button14_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button14.Click
        IntMonth = cmbMonth.SelectedIndex + 1
        intYear = cmbYear.SelectedIndex + 2007
        i = Val(Button14.Text)
        d1 = DateSerial(intYear, IntMonth, i)
        RefreshButton()
        Button14.BackColor = Color.Red
        ListViewRefreshDateWise(d1)

    End Sub

    Private Sub Button15_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button15.Click
        IntMonth = cmbMonth.SelectedIndex + 1
        intYear = cmbYear.SelectedIndex + 2007
        i = Val(Button15.Text)
        d1 = DateSerial(intYear, IntMonth, i)
        RefreshButton()
        Button15.BackColor = Color.Red
        ListViewRefreshDateWise(d1)

    End Sub

    ''' <summary>
    ''' The list reflects d1 as of this click and is not rebuilt when the combo boxes change.
    ''' </summary>
    Private Sub Button16_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button16.Click
        IntMonth = cmbMonth.SelectedIndex + 1
        intYear = cmbYear.SelectedIndex + 2007
        i = Val(Button16.Text)
        d1 = DateSerial(intYear, IntMonth, i)
        RefreshButton()
        Button16.BackColor = Color.Red
        ListViewRefreshDateWise(d1)

    End Sub

End Class
