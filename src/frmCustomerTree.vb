' Builds a tree of rooms, each holding the bills whose check-in date falls between the two
' pickers, each bill holding its check-in date. The show button reads each room on the shared
' connection cn and, per room, runs a bill query on cn1, using the shared Str for both SQL texts.
' Enter in the pickers moves focus toward the button.
Imports System.Data.SqlClient
Public Class frmCustomerTree
    Dim dr, dr1 As SqlDataReader
    Dim cmd, cmd1 As SqlCommand
    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click
        Dim i, j As Integer
        TreeView1.Nodes.Clear()
        ' Closing first lets Open succeed when an earlier run left the connection open.
        If cn.State = ConnectionState.Open Then cn.Close()
        cn.Open()
        Str = " Select * from Room_mast"
        cmd = New SqlCommand(Str, cn)
        ' This reader stays open on cn for the whole room loop, so each bill query runs on cn1.
        dr = cmd.ExecuteReader(CommandBehavior.Default)
        i = 0
        Do While dr.Read
            ' Nodes are cleared and then added in read order, so this room's node sits at index i.
            TreeView1.Nodes.Add(New TreeNode(dr("Roomname")))
            Str = "SELECT tourist_mast.name, billing_head.bill_no, " & _
                  "    billing_head.check_in_date, billing_head.check_out_date " & _
                  "FROM billing_head INNER JOIN " & _
                  "    room_mast ON " & _
                  "    billing_head.room_id = room_mast.id LEFT OUTER JOIN " & _
                  "    tourist_mast ON " & _
                  "    billing_head.tourist_id = tourist_mast.id " & _
                  "WHERE (room_mast.id = @room_id) and (check_in_date between @from_date and @to_date)"
            cmd1 = New SqlCommand(Str, cn1)
            cmd1.Parameters.AddWithValue("@room_id", dr("id"))
            ' The range runs from midnight of the first day to the last moment a datetime holds
            ' on the second day; BETWEEN includes both.
            cmd1.Parameters.AddWithValue("@from_date", Me.DateTimePicker1.Value.Date)
            ' A second picker set to the 5th gives 23:59:59.997 on the 5th.
            cmd1.Parameters.AddWithValue("@to_date", Me.DateTimePicker2.Value.Date.AddDays(1).AddMilliseconds(-3))
            If cn1.State = ConnectionState.Open Then cn1.Close()
            cn1.Open()
            dr1 = cmd1.ExecuteReader(CommandBehavior.Default)
            j = 0
            Do While dr1.Read
                ' j indexes the bill node just added, so its check-in child attaches under it.
                TreeView1.Nodes(i).Nodes.Add(New TreeNode("Bill No :- " & dr1("Bill_no") & ",       Name :- " & dr1("name")))
                TreeView1.Nodes(i).Nodes(j).Nodes.Add(New TreeNode("Check In Date :- " & dr1("check_in_date")))
                j = j + 1
            Loop
            cn1.Close()
            i = i + 1
        Loop
        cn.Close()
        System.Windows.Forms.Cursor.Current = Cursors.Default
        TreeView1.EndUpdate()
    End Sub

    ''' <summary>
    ''' Pressing Enter moves from the first picker to the second, then to the button.
    ''' </summary>
    Private Sub DateTimePicker1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateTimePicker1.KeyDown
        If e.KeyCode = Keys.Enter Then
            DateTimePicker2.Select()
        End If
    End Sub
    Private Sub DateTimePicker2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateTimePicker2.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnShow.Focus()
        End If
    End Sub

End Class
