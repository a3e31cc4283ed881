''' <summary>
''' Shows a tourist's name, photo and signature for the id typed in txtCustomerNo, read from
''' tourist_mast through the shared connection cn, which is closed and reopened for each lookup;
''' pressing Enter in the id box only moves focus to the Show button.
''' </summary>
Public Class frmPhotoShow
    Private cmd2 As New SqlClient.SqlCommand
    Private dr2 As SqlClient.SqlDataReader

    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click
        ' Opening a connection that is already open throws, so it is closed first.
        If cn.State = ConnectionState.Open Then cn.Close()
        cn.Open()
        cmd2 = New SqlClient.SqlCommand("select photo,Sing,name from tourist_mast where id = @id ", cn)
        cmd2.Parameters.AddWithValue("@id", txtCustomerNo.Text)
        dr2 = cmd2.ExecuteReader()
        ' When several rows match, each one overwrites the last, so the final row's values stay on
        ' screen.
        While dr2.Read()
            Label1.Text = dr2.Item(2)
            ' Photo and signature hold file paths; "0" means none, which empties the box. The
            ' images shown before are released once replaced.
            Dim photo As Image = picPhoto.Image
            Dim sing As Image = picSing.Image
            If dr2.Item(0) = "0" Then
                picPhoto.Image = Nothing
            Else
                picPhoto.Image = Image.FromFile(dr2.Item(0))
            End If
            If dr2.Item(1) = "0" Then
                picSing.Image = Nothing
            Else
                picSing.Image = Image.FromFile(dr2.Item(1))
            End If
            If photo IsNot Nothing Then photo.Dispose()
            If sing IsNot Nothing Then sing.Dispose()
        End While

        Call cn.Close()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub txtCustomerNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCustomerNo.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnShow.Focus()
        End If
    End Sub
End Class
