''' <summary>
''' Looks up the rows of the Histry table for one bill number and lists them in LV, run by the OK
''' button or by pressing Enter in the bill box; the rows are read from DATA.Tables(0) after CONNECT
''' runs the query.
''' </summary>
Public Class frmHistry

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        If txtBillNo.Text = "" Then
            MsgBox("Enter Bill No")
            txtBillNo.Focus()
            Exit Sub
        End If
        ' Val keeps only the leading number, so "12abc" queries bill 12 and text with no leading
        ' digits queries bill 0.
        CONNECT("Select * from Histry where billNo=" & Val(txtBillNo.Text), "Histry")
        ' The list is cleared before the empty check, so a bill with no rows leaves it blank.
        LV.Items.Clear()
        If DATA.Tables(0).Rows.Count = 0 Then
            MsgBox("Data Not Exist")
            txtBillNo.Focus()
            Exit Sub
        End If
        Dim i As Integer = 0
        Dim j As Integer
        For i = 0 To DATA.Tables(0).Rows.Count - 1
            LV.Items.Add(DATA.Tables(0).Rows(i).Item(0))
            ' Columns 1 to 4 go in as they are, while column 5 is shown as day/month/year with a
            ' 12-hour time.
            For j = 1 To 5
                If j = 5 Then
                    LV.Items(i).SubItems.Add(Format(DATA.Tables(0).Rows(i).Item(j), "dd/MM/yyyy h:mm:ss tt"))
                Else
                    LV.Items(i).SubItems.Add(DATA.Tables(0).Rows(i).Item(j))
                End If
            Next j
        Next i
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub txtBillNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBillNo.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnOk_Click(0, e)
        End If
    End Sub
End Class
