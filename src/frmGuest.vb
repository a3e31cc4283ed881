Imports System.Data.SqlClient

''' <summary>
''' Lists the guests of tourist_mast: UserFormType 3 (Old Guest) those checked out, Status 1;
''' UserFormType 4 (Curent Guest) those still in, Status 0. MenuName is the caption.
''' </summary>
Public Class frmGuest

    Dim cmd As SqlCommand
    Dim dr As SqlDataReader

    Private Sub frmGuest_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = MenuName
        StrSelect = "SELECT tourist_mast.name, billing_head.bill_no, room_mast.Roomname, billing_head.check_in_date FROM tourist_mast INNER JOIN     billing_head ON billing_head.tourist_id = tourist_mast.id INNER JOIN     room_mast ON billing_head.room_id = room_mast.id WHERE (tourist_mast.Status = @Status) ORDER BY billing_head.bill_no"
        ' The shared connection cn may have been left open elsewhere; closing it first keeps Open
        ' from failing on an already open connection.
        If cn.State = ConnectionState.Open Then cn.Close()
        cn.Open()
        cmd = New SqlCommand(StrSelect, cn)
        ' Only UserFormType 3 selects Status 1; every other value, 4 included, lists the Status 0
        ' guests.
        cmd.Parameters.AddWithValue("@Status", IIf(UserFormType = 3, 1, 0))
        dr = cmd.ExecuteReader(CommandBehavior.Default)
        lv.Items.Clear()
        ' i follows the index of the item just added, which holds because the list is cleared
        ' first and Add appends at the end.
        Dim i As Integer = 0
        While dr.Read
            lv.Items.Add(IIf(IsDBNull(dr("name")), "", dr("name")))
            lv.Items(i).SubItems.Add(dr("bill_no"))
            lv.Items(i).SubItems.Add(dr("Roomname"))
            ' The check-in time shows as day/month/year with a 12-hour clock and AM or PM.
            lv.Items(i).SubItems.Add(Format(dr("check_in_date"), "dd/MM/yyyy h:mm tt"))
            i += 1
        End While
        cn.Close()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
