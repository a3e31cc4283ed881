' Maintains the room_mast table through one form: text boxes and five check boxes show a single
' room row, a grid lists all rooms, and buttons add, edit, delete, search and step through rows.
' Each command and adapter here runs on the shared connection cn, which every handler closes if
' open and then reopens before its own work. Two form fields carry state between handlers:
' recNumber, the 1-based position of the shown row in an unordered select of the whole table, and
' StorRoomId, the value from column index 10 of that row, which delete and update use as its id.
' Button11 or Button4 unlocks the inputs, and Button2 or Button12 then saves and locks them again.
Imports System.Data.SqlClient
Public Class HTRoomMaster
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' 1-based position of the shown row among the rows of "select * from room_mast", in whatever
    ''' order the server returns them; navigation counts rows up to it. It is never kept in range,
    ''' so Next past the last row or Previous before the first just moves it and navigation then
    ''' finds no row to show.
    ''' </summary>
    Dim recNumber As Integer
    ''' <summary>
    ''' Copied from column index 10 whenever a row is loaded into the fields; Button3 deletes and
    ''' Button12 updates by it, so both act on the last row loaded, not on anything selected in the
    ''' grid.
    ''' </summary>
    Dim StorRoomId As Integer
    Dim dr As SqlDataReader
    Dim dr1 As SqlDataReader
    ''' <summary>
    ''' Shared command, replaced by a new SqlCommand before each use, so parameters added in one
    ''' handler never carry over to the next.
    ''' </summary>
    Dim cmd As  New SqlCommand
    Dim cmd1 As New SqlCommand
    Dim da As New SqlDataAdapter
    Dim ds As New DataSet

    Private Sub HTRoomMaster_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Top = 47
        recNumber = 1
        listrefress()
        cmd = New SqlCommand("select *from room_mast", cn)
        ' SqlConnection.Open throws on a connection that is already open, and listrefress, just
        ' called, leaves cn open, so cn is closed first; every handler repeats this check.
        If cn.State = ConnectionState.Open Then cn.Close()
        cn.Open()
        dr = cmd.ExecuteReader(CommandBehavior.Default)
        ' On an empty table the handler leaves here, before the lock-down below, so the inputs and
        ' Button2 keep the state the designer gave them.
        If dr.HasRows = False Then
            MsgBox("Room Not Exist", MsgBoxStyle.Critical)
            cn.Close()
            Exit Sub
        End If
        Try
            dr.Read()
            ' Columns are read by position: 0 name, 1 floor, 2 rent, 3 bed, 4 to 8 feed CheckBox1
            ' to CheckBox5, and 10 the id, so a change in the table's column order shifts every
            ' reader in this form. A null in any of them throws and is shown by the Catch.
            txtRoomName.Text = dr.Item(0)
            txtFloor.Text = dr.Item(1)
            txtRent.Text = dr.Item(2)
            txtBed.Text = dr.Item(3)
            CheckBox1.CheckState = IIf(dr.Item(4), CheckState.Checked, CheckState.Unchecked)
            CheckBox2.CheckState = IIf(dr.Item(5), CheckState.Checked, CheckState.Unchecked)
            CheckBox3.CheckState = IIf(dr.Item(6), CheckState.Checked, CheckState.Unchecked)
            CheckBox4.CheckState = IIf(dr.Item(7), CheckState.Checked, CheckState.Unchecked)
            CheckBox5.CheckState = IIf(dr.Item(8), CheckState.Checked, CheckState.Unchecked)
            StorRoomId = dr(10)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        cn.Close()
        ' The row is shown read-only; Button11 or Button4 unlocks the inputs again.
        txtRoomName.ReadOnly = True
        txtFloor.ReadOnly = True
        txtRent.ReadOnly = True
        txtBed.ReadOnly = True
        CheckBox1.Enabled = False
        CheckBox2.Enabled = False
        CheckBox3.Enabled = False
        CheckBox4.Enabled = False
        CheckBox5.Enabled = False
        Button2.Enabled = False
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Val reads only the leading number of the text, so "1500.5" gives 1500.5, "12 beds" gives
        ' 12 and text with no leading digits gives 0; a bad amount is saved as that number instead
        ' of raising an error.
        Dim Rent As Double = Val(txtRent.Text)
        Dim bed As Double = Val(txtBed.Text)
        ' A ticked box becomes -1 and a clear one 0, placed into the SQL text as literals.
        Dim qrytv As String = IIf(CheckBox1.Checked = True, "-1", "0")
        Dim qryac As String = IIf(CheckBox2.Checked = True, "-1", "0")
        Dim qrygiz As String = IIf(CheckBox3.Checked = True, "-1", "0")
        Dim qryboil As String = IIf(CheckBox4.Checked = True, "-1", "0")
        Dim qryatt_bat As String = IIf(CheckBox5.Checked = True, "-1", "0")
        ' No column list is given, so the eleven values must follow room_mast's column order:
        ' name, floor, rent, bed, the values of CheckBox1 to CheckBox5, a constant 0, then DeptId.
        ' Only name and floor are passed as parameters; the rest are built into the text.
        cmd = New SqlCommand("insert into room_mast values(@roomname,@floor,'" & Rent & "','" & bed & "'," & qrytv & "," & qryac & "," & qrygiz & "," & qryboil & "," & qryatt_bat & ",0," & DeptId & ")", cn)
        cmd.Parameters.AddWithValue("@roomname", txtRoomName.Text)
        cmd.Parameters.AddWithValue("@floor", txtFloor.Text)
        If cn.State = ConnectionState.Open Then cn.Close()
        cn.Open()
        Try
            ' A failed insert only shows the exception; the inputs are still locked and the form
            ' refreshed below, so the typed values are replaced by the first row.
            cmd.ExecuteNonQuery()
            MsgBox("Inserted")
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally

        End Try
        txtRoomName.ReadOnly = True
        txtFloor.ReadOnly = True
        txtRent.ReadOnly = True
        txtBed.ReadOnly = True
        CheckBox1.Enabled = False
        CheckBox2.Enabled = False
        CheckBox3.Enabled = False
        CheckBox4.Enabled = False
        CheckBox5.Enabled = False
        Button11.Enabled = True
        Button3.Enabled = True
        Button4.Enabled = True
        Button5.Enabled = True
        Button2.Enabled = False
        listrefress()
        cn.Close()
        ' Reloads the grid and shows the first row with recNumber 1, so the new room is displayed
        ' afterwards only if it comes first in the select.
        btnRefresh_Click(sender, e)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim x As Integer
        x = MsgBox("Sure To Delete Room ?", MsgBoxStyle.YesNo)
        ' Matches on the id of the shown row, so another room of the same name stays. The
        ' command only runs if the user answered Yes.
        cmd = New SqlCommand("delete from room_mast where id= @id", cn)
        cmd.Parameters.AddWithValue("@id", StorRoomId)
        If x = vbYes Then
            If cn.State = ConnectionState.Open Then cn.Close()
            cn.Open()
            Try
                cmd.ExecuteNonQuery()
                MsgBox("Room Deleted Sucessfuly")
                ' Steps back two places before navigation redraws the fields, for example from 4
                ' to 2; btnRefresh_Click at the end then loads the first row and sets recNumber to
                ' 1, so that is the row left showing.
                recNumber -= 2
                listrefress()
                cn.Close()
                navigation()
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try

        End If
        ' Runs whether or not the user answered Yes, so a No still reloads the grid and jumps back
        ' to the first row.
        btnRefresh_Click(sender, e)
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        txtRoomName.ReadOnly = False
        txtFloor.ReadOnly = False
        txtRent.ReadOnly = False
        txtBed.ReadOnly = False
        CheckBox1.Enabled = True
        CheckBox2.Enabled = True
        CheckBox3.Enabled = True
        CheckBox4.Enabled = True
        CheckBox5.Enabled = True
        ' Clears every input so Button2 inserts only what is typed; Button3, Button4 and Button5
        ' are disabled so no delete, edit or search runs while a new row is pending.
        txtRoomName.Text = ""
        txtFloor.Text = ""
        txtRent.Text = ""
        txtBed.Text = ""
        CheckBox1.CheckState = CheckState.Unchecked
        CheckBox2.CheckState = CheckState.Unchecked
        CheckBox3.CheckState = CheckState.Unchecked
        CheckBox4.CheckState = CheckState.Unchecked
        CheckBox5.CheckState = CheckState.Unchecked
        txtRoomName.Focus()
        Button11.Enabled = False
        Button2.Enabled = True
        Button3.Enabled = False
        Button4.Enabled = False
        Button5.Enabled = False
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' Local cmd and dr hide the form fields inside this handler only.
        Dim cmd As New SqlCommand
        cmd = New SqlCommand("select * from room_mast", cn)
        If cn.State = ConnectionState.Open Then cn.Close()
        cn.Open()
        Try
            Dim dr As SqlDataReader
            dr = cmd.ExecuteReader()

            ' There is no empty-table check here: on an empty table Read returns False, reading
            ' dr(0) throws and the Catch shows it, yet recNumber is still set to 1 below.
            dr.Read()
            txtRoomName.Text = dr(0)
            txtFloor.Text = dr(1)
            txtRent.Text = dr(2)
            txtBed.Text = dr(3)
            CheckBox1.CheckState = IIf(dr(4), CheckState.Checked, CheckState.Unchecked)
            CheckBox2.CheckState = IIf(dr(5), CheckState.Checked, CheckState.Unchecked)
            CheckBox3.CheckState = IIf(dr(6), CheckState.Checked, CheckState.Unchecked)
            CheckBox4.CheckState = IIf(dr(7), CheckState.Checked, CheckState.Unchecked)
            CheckBox5.CheckState = IIf(dr(8), CheckState.Checked, CheckState.Unchecked)
            StorRoomId = dr(10)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        recNumber = 1
        cn.Close()

    End Sub

    ''' <summary>
    ''' Walks the whole result so the last row read is left in the fields, and its position in
    ''' recNumber. On an empty table the loop never runs and the fields stay as they were.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        cmd = New SqlCommand("select *from room_mast", cn)

        If cn.State = ConnectionState.Open Then cn.Close()
        cn.Open()
        Dim a As Integer
        a = 1
        Try
            dr = cmd.ExecuteReader()
            While dr.Read = True
                txtRoomName.Text = dr.Item(0)
                txtFloor.Text = dr.Item(1)
                txtRent.Text = dr.Item(2)
                txtBed.Text = dr.Item(3)
                CheckBox1.CheckState = IIf(dr.Item(4), CheckState.Checked, CheckState.Unchecked)
                CheckBox2.CheckState = IIf(dr.Item(5), CheckState.Checked, CheckState.Unchecked)
                CheckBox3.CheckState = IIf(dr.Item(6), CheckState.Checked, CheckState.Unchecked)
                CheckBox4.CheckState = IIf(dr.Item(7), CheckState.Checked, CheckState.Unchecked)
                CheckBox5.CheckState = IIf(dr.Item(8), CheckState.Checked, CheckState.Unchecked)
                StorRoomId = dr(10)
                a += 1
            End While
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ' a ends one past the number of rows read, so with 7 rows it reaches 8 and recNumber
        ' becomes 7; on an empty table a stays 1 and recNumber becomes 0.
        recNumber = a - 1
        cn.Close()
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click

        ' No upper check: at row 5 of 5, two presses give 7 and the fields keep room 5, and
        ' Previous must then be pressed twice to show room 5 again.
        recNumber += 1
        navigation()
    End Sub
    ''' <summary>
    ''' Re-reads the whole table on every step and copies only the row whose 1-based count equals
    ''' recNumber; with recNumber 3 the first two rows are skipped and the third is shown. Without
    ''' an ORDER BY, the position only stays meaningful while the server returns rows in the same
    ''' order each time.
    ''' </summary>
    Private Sub navigation()
        cmd = New SqlCommand("select * from room_mast", cn)
        If cn.State = ConnectionState.Open Then cn.Close()
        cn.Open()
        Dim A As Integer
        A = 1
        Try
            dr = cmd.ExecuteReader()
            ' Reading continues past the match, so every call reads to the end of the table.
            While dr.Read = True
                If A = recNumber Then
                    txtRoomName.Text = dr(0)
                    txtFloor.Text = dr(1)
                    txtRent.Text = dr(2)
                    txtBed.Text = dr(3)
                    CheckBox1.CheckState = IIf(dr(4), CheckState.Checked, CheckState.Unchecked)
                    CheckBox2.CheckState = IIf(dr(5), CheckState.Checked, CheckState.Unchecked)
                    CheckBox3.CheckState = IIf(dr(6), CheckState.Checked, CheckState.Unchecked)
                    CheckBox4.CheckState = IIf(dr(7), CheckState.Checked, CheckState.Unchecked)
                    CheckBox5.CheckState = IIf(dr(8), CheckState.Checked, CheckState.Unchecked)
                    StorRoomId = dr(10)
                End If
                A += 1
            End While

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        cn.Close()

    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        ' No lower check: from 1 it goes to 0, navigation matches no row and the first room stays
        ' shown.
        recNumber -= 1
        navigation()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim s As String
        s = InputBox("ENETR THE ROOM NAME OR NO")
        ' The answer is tried twice, first as an exact room name through a parameter, then as an
        ' id; if several rooms share the name, the loop leaves the last one read in the fields.
        cmd = New SqlCommand("select *from room_mast where Roomname = @roomname", cn)
        cmd.Parameters.AddWithValue("@roomname", s)
        If cn.State = ConnectionState.Open Then cn.Close()
        cn.Open()
        Try
            dr = cmd.ExecuteReader()
            While dr.Read = True
                txtRoomName.Text = dr.Item(0)
                txtFloor.Text = dr.Item(1)
                txtRent.Text = dr.Item(2)
                txtBed.Text = dr.Item(3)
                CheckBox1.CheckState = IIf(dr.Item(4), CheckState.Checked, CheckState.Unchecked)
                CheckBox2.CheckState = IIf(dr.Item(5), CheckState.Checked, CheckState.Unchecked)
                CheckBox3.CheckState = IIf(dr.Item(6), CheckState.Checked, CheckState.Unchecked)
                CheckBox4.CheckState = IIf(dr.Item(7), CheckState.Checked, CheckState.Unchecked)
                CheckBox5.CheckState = IIf(dr.Item(8), CheckState.Checked, CheckState.Unchecked)
                StorRoomId = dr(10)
            End While

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        dr.Close()
        cn.Close()
        ' Val turns the answer into a number: "12" gives 12, "12B" gives 12, and a name with no
        ' leading digits gives 0. A row found here overwrites one found by name, and if neither
        ' query matches, the fields and StorRoomId keep their earlier values.
        cmd = New SqlCommand("select *from room_mast where id = '" & Val(s) & "'", cn)
        If cn.State = ConnectionState.Open Then cn.Close()
        cn.Open()
        Try
            dr = cmd.ExecuteReader()
            While dr.Read = True
                txtRoomName.Text = dr.Item(0)
                txtFloor.Text = dr.Item(1)
                txtRent.Text = dr.Item(2)
                txtBed.Text = dr.Item(3)
                CheckBox1.CheckState = IIf(dr.Item(4), CheckState.Checked, CheckState.Unchecked)
                CheckBox2.CheckState = IIf(dr.Item(5), CheckState.Checked, CheckState.Unchecked)
                CheckBox3.CheckState = IIf(dr.Item(6), CheckState.Checked, CheckState.Unchecked)
                CheckBox4.CheckState = IIf(dr.Item(7), CheckState.Checked, CheckState.Unchecked)
                CheckBox5.CheckState = IIf(dr.Item(8), CheckState.Checked, CheckState.Unchecked)
                StorRoomId = dr(10)
            End While

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        dr.Close()
        cn.Close()
        ' NEXT and PREVIOUS count positions in "select * from room_mast", so the shown row's
        ' position there is looked up by its id.
        CONNECT("select * from room_mast", "room_mast")
        For recNumber = 1 To DATA.Tables(0).Rows.Count
            ' If no row holds StorRoomId, the loop runs out and VB leaves recNumber at the row
            ' count plus one, for example 9 for 8 rows, so Next then shows nothing until Previous
            ' brings it back into range.
            If DATA.Tables(0).Rows(recNumber - 1)(10) = StorRoomId Then Exit For
        Next
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        txtRoomName.ReadOnly = False
        txtFloor.ReadOnly = False
        txtRent.ReadOnly = False
        txtBed.ReadOnly = False
        CheckBox1.Enabled = True
        CheckBox2.Enabled = True
        CheckBox3.Enabled = True
        CheckBox4.Enabled = True
        CheckBox5.Enabled = True
        txtRoomName.Focus()
        Button11.Enabled = False
        Button2.Enabled = False
        ' Button2 is hidden and Button12 shown in its place, so the save button in edit mode
        ' updates the current row instead of inserting; Button12_Click swaps them back.
        Button2.Visible = False
        Button3.Enabled = False
        Button4.Enabled = False
        Button5.Enabled = False
        Button12.Enabled = True
        Button12.Visible = True
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        Dim Rent As Double = Val(txtRent.Text)
        Dim bed As Double = Val(txtBed.Text)
        ' Unlike insert, a ticked box is written here as the quoted text '1' and a clear one as
        ' '0'.
        Dim qrytv As String = IIf(CheckBox1.Checked = True, "1", "0")
        Dim qryac As String = IIf(CheckBox2.Checked = True, "1", "0")
        Dim qrygiz As String = IIf(CheckBox3.Checked = True, "1", "0")
        Dim qryboil As String = IIf(CheckBox4.Checked = True, "1", "0")
        Dim qryatt_bat As String = IIf(CheckBox5.Checked = True, "1", "0")
        ' Only name and floor are parameters; rent, bed and the flags are built into the text, and
        ' the row is chosen by StorRoomId, the id of the last row loaded into the fields.
        cmd = New SqlCommand("update room_mast set Roomname = @roomname,floor=@floor,rent = '" & Rent & "',bed = '" & bed & "',tv = '" & qrytv & "',ac = '" & qryac & "',gizzer = '" & qrygiz & "',boiler = '" & qryboil & "',att_bat = '" & qryatt_bat & " ' where id = '" & StorRoomId & "'", cn)
        cmd.Parameters.AddWithValue("@roomname", txtRoomName.Text)
        cmd.Parameters.AddWithValue("@floor", txtFloor.Text)
        If cn.State = ConnectionState.Open Then cn.Close()
        cn.Open()
        Try
            cmd.ExecuteNonQuery()
            MsgBox("Updated")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ' recNumber and the fields are not reloaded, so after a failed update the typed but
        ' unsaved values stay on screen, now locked again below.
        listrefress()
        cn.Close()
        Button12.Enabled = False
        Button12.Visible = False
        Button2.Visible = True
        txtRoomName.ReadOnly = True
        txtFloor.ReadOnly = True
        txtRent.ReadOnly = True
        txtBed.ReadOnly = True
        CheckBox1.Enabled = False
        CheckBox2.Enabled = False
        CheckBox3.Enabled = False
        CheckBox4.Enabled = False
        CheckBox5.Enabled = False
        Button11.Enabled = True
        Button3.Enabled = True
        Button4.Enabled = True
        Button5.Enabled = True
    End Sub
    Private Sub listrefress()
        ' Local da and ds, not the form's fields, so each call binds the grid to a new DataSet.
        Dim da As New SqlDataAdapter
        Dim ds As New DataSet
        ' Fill uses cn as it finds it and leaves it open, so callers close it themselves or rely
        ' on the next handler's state check.
        If cn.State = ConnectionState.Open Then cn.Close()
        cn.Open()
        ' Only nine columns are selected, with display names; id is left out, so the grid cannot
        ' be used to find StorRoomId.
        da = New SqlDataAdapter("SELECT Roomname, floor AS Floor, rent AS Rent, bed AS Bed, " & _
           "   tv AS TV, ac AS AC, gizzer AS Gizzer,  " & _
           "   att_bat AS [Attch-BathRoom], boiler AS Boiler FROM room_mast ", cn)
        da.Fill(ds, "abc")
        DataGrid1.DataSource = ds.Tables(0)
    End Sub

    ''' <summary>
    ''' Called after insert and delete as well, so it reloads the grid and shows the first row,
    ''' whose position recNumber then holds.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        listrefress()
        cmd = New SqlCommand("select *from room_mast", cn)
        If cn.State = ConnectionState.Open Then cn.Close()
        cn.Open()
        dr = cmd.ExecuteReader(CommandBehavior.Default)
        ' On an empty table, for example after deleting the last room, the handler leaves here
        ' with recNumber and StorRoomId still holding their earlier values.
        If dr.HasRows = False Then
            MsgBox("Room Not Exist", MsgBoxStyle.Critical)
            cn.Close()
            Exit Sub
        End If
        Try
            dr.Read()
            txtRoomName.Text = dr.Item(0)
            txtFloor.Text = dr.Item(1)
            txtRent.Text = dr.Item(2)
            txtBed.Text = dr.Item(3)
            CheckBox1.CheckState = IIf(dr.Item(4), CheckState.Checked, CheckState.Unchecked)
            CheckBox2.CheckState = IIf(dr.Item(5), CheckState.Checked, CheckState.Unchecked)
            CheckBox3.CheckState = IIf(dr.Item(6), CheckState.Checked, CheckState.Unchecked)
            CheckBox4.CheckState = IIf(dr.Item(7), CheckState.Checked, CheckState.Unchecked)
            CheckBox5.CheckState = IIf(dr.Item(8), CheckState.Checked, CheckState.Unchecked)
            StorRoomId = dr(10)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        recNumber = 1
        cn.Close()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub txtRoomName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRoomName.KeyDown
        ' Enter moves focus through the entry fields in order: name, floor, rent, bed, then
        ' CheckBox1 to CheckBox5; CheckBox5 has no such handler, so Enter there does not move on.
        If e.KeyCode = Keys.Enter Then
            txtFloor.Select()
        End If
    End Sub

    Private Sub txtFloor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFloor.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtRent.Select()
        End If
    End Sub

    Private Sub txtRent_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRent.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtBed.Select()
        End If
    End Sub

    Private Sub txtBed_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBed.KeyDown
        If e.KeyCode = Keys.Enter Then
            CheckBox1.Focus()
        End If
    End Sub

    Private Sub CheckBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBox1.KeyDown
        ' Enter only moves focus here and does not toggle the box.
        If e.KeyCode = Keys.Enter Then
            CheckBox2.Select()
        End If
    End Sub

    Private Sub CheckBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBox2.KeyDown
        If e.KeyCode = Keys.Enter Then
            CheckBox3.Select()
        End If
    End Sub

    Private Sub CheckBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBox3.KeyDown
        If e.KeyCode = Keys.Enter Then
            CheckBox4.Select()
        End If
    End Sub

    Private Sub CheckBox4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBox4.KeyDown
        If e.KeyCode = Keys.Enter Then
            CheckBox5.Select()
        End If
    End Sub
End Class
