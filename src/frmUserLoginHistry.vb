Public Class frmUserLoginHistry

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged


    End Sub

    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click
        If CheckBox1.Checked = True Then
            CONNECT("Select * from userlogin", "userlogin")
        Else
            ' The picker value, including its time of day, is inserted into the query as year-first
            ' text, which reads the same whatever the culture's date order.
            CONNECT("Select * from userlogin where login<='" & Format(DateTimePicker1.Value, DateFormatStore & " HH:mm:ss") & "'", "userlogin")

        End If
        ' Clearing first keeps LV.Items(I) pointing at the item just added for row I, and leaves
        ' no earlier results beside the message below.
        LV.Items.Clear()
        If DATA.Tables(0).Rows.Count = 0 Then
            MsgBox("Data Not Exist")

            Exit Sub
        End If
        Dim I As Integer = 0
        For I = 0 To DATA.Tables(0).Rows.Count - 1
            LV.Items.Add(DATA.Tables(0).Rows(I)("id"))
            LV.Items(I).SubItems.Add(DATA.Tables(0).Rows(I)("Username"))
            LV.Items(I).SubItems.Add(Format(DATA.Tables(0).Rows(I)("login"), "dd/MM/yyyy h:mm:ss tt"))
            LV.Items(I).SubItems.Add(Format(DATA.Tables(0).Rows(I)("Logout"), "dd/MM/yyyy h:mm:ss tt"))
        Next
    End Sub
End Class
