Imports System.Data.SqlClient

''' <summary>
''' The rooms to check out: every occupied room whose bill is not checked out yet, with its bill
''' number, guest, check-in date and booked-up-to date, the earliest book_upto first.
''' </summary>
Public Class Temp

    Dim cmd As SqlCommand
    Dim dr As SqlDataReader

    Private Sub Temp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A bill still open keeps the check_out_date 11/11/1999 written at check in.
        StrSelect = "SELECT room_mast.Roomname, billing_head.bill_no, tourist_mast.name, billing_head.check_in_date, billing_head.book_upto FROM billing_head INNER JOIN     room_mast ON billing_head.room_id = room_mast.id INNER JOIN     tourist_mast ON billing_head.tourist_id = tourist_mast.id WHERE (room_mast.vaccant = 1) AND (billing_head.check_out_date = @check_out_date) ORDER BY billing_head.book_upto"
        If cn.State = ConnectionState.Open Then cn.Close()
        cn.Open()
        cmd = New SqlCommand(StrSelect, cn)
        cmd.Parameters.AddWithValue("@check_out_date", New Date(1999, 11, 11))
        dr = cmd.ExecuteReader(CommandBehavior.Default)
        lv.Items.Clear()
        Dim i As Integer = 0
        While dr.Read
            lv.Items.Add(dr("Roomname"))
            lv.Items(i).SubItems.Add(dr("bill_no"))
            lv.Items(i).SubItems.Add(IIf(IsDBNull(dr("name")), "", dr("name")))
            lv.Items(i).SubItems.Add(Format(dr("check_in_date"), "dd/MM/yyyy h:mm tt"))
            lv.Items(i).SubItems.Add(Format(dr("book_upto"), "dd/MM/yyyy h:mm tt"))
            i += 1
        End While
        cn.Close()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
