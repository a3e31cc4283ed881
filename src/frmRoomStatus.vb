' Lists each room's name, rent and booked state, filtered by the chosen radio option, and rebuilds
' the list on each Show click.
Imports System.Data.SqlClient
Public Class frmRoomStatus
    Inherits System.Windows.Forms.Form
    Dim cmd As SqlCommand
    Dim dr As SqlDataReader
    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click
        ' In the vaccant column, 1 marks a booked room and 0 a free one, which matches the status
        ' text added below.
        If opsAll.Checked = True Then
            StrSelect = "SELECT  Vaccant,Roomname,Rent FROM Room_mast "
        ElseIf opsBooked.Checked = True Then
            StrSelect = "SELECT  Vaccant,Roomname,Rent FROM Room_mast where vaccant=1"
        ElseIf opsVaccant.Checked = True Then
            StrSelect = "SELECT  Vaccant,Roomname,Rent FROM Room_mast where vaccant=0"
        End If
        ' Closing first lets Open run even if the connection was left open.
        If cn.State = ConnectionState.Open Then
            cn.Close()
        End If
        cn.Open()
        cmd = New SqlCommand(StrSelect, cn)
        dr = cmd.ExecuteReader(CommandBehavior.Default)
        lv.Items.Clear()
        ' i indexes the row just added, so its subitems land on that row; for the third row read,
        ' i is 2.
        Dim i As Integer = 0
        While (dr.Read)
            lv.Items.Add(dr(0), i)
            lv.Items(i).SubItems.Add(dr(1))
            lv.Items(i).SubItems.Add(dr(2))
            If dr(0) = 1 Then
                lv.Items(i).SubItems.Add("Booked")
            Else
                lv.Items(i).SubItems.Add("Vaccant")
            End If
            i += 1
        End While
        cn.Close()
    End Sub
    Private Sub frmRoomStatus_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Checking All here means the first Show click has a query set.
        opsAll.Checked = True
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
