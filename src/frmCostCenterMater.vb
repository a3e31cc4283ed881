' Keeps a list of cost center names in a ListView, backed by the CostCenterMaster table through
' the shared connection cn. RefreshListView4 fills the list and appends a trailing "[Add]"
' placeholder row. Pressing Enter on a row opens an editor group box, and OK writes the typed name
' and id back into that row. Save inserts or updates every row except the placeholder and then
' reloads the list. Delete removes the first checked row unless RoomService rows refer to it. The
' handlers share introwid, intItemid, intcnt and blItemAddEvent, so Enter on the list must run
' before OK.
Option Strict Off
Option Explicit On
Public Class frmCostCenterMater
    Inherits System.Windows.Forms.Form
    Dim dr As SqlClient.SqlDataReader
    Dim cmd As SqlClient.SqlCommand
    Dim introwid, intcnt, intItemid As Integer
    Dim blItemAddEvent As Boolean
    Dim str As String
    Dim i As Integer
    Dim ListItem1 As ListViewItem
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmCostCenterMater_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ListView4.Columns.Add("Name", 256, HorizontalAlignment.Center)
        ' The zero-width "id" column hides the database id in SubItems(1), and save and delete
        ' read it from there.
        ListView4.Columns.Add("id", 0, HorizontalAlignment.Center)
        str = "SELECT * From CostCenterMAster"
        Call RefreshListView4(str)
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        If txtName.Text = "" Then MsgBox(" Blank Value Not Alloud") : txtName.Select() : Exit Sub
        ' introwid is the row Enter opened the editor on, whatever row is selected now.
        ListView4.Items(introwid).Text = txtName.Text
        ListView4.Items(introwid).SubItems(1).Text = intItemid
        ' An edited [Add] row becomes a real row with id 0, so a fresh [Add] row is appended below
        ' it; its added subitem gives the id column that save reads.
        If blItemAddEvent = True Then ListItem1 = ListView4.Items.Add("[Add]", 1) : ListView4.Items(introwid + 1).SubItems.Add("")
        GroupBox2.Visible = False
        ListView4.Select()
        ListView4.Items(introwid).Selected = False
        ' Moving the selection to the next row lets repeated Enter and OK presses walk down the
        ' list.
        ListView4.Items(introwid + 1).Selected = True

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        txtName.Clear()
        GroupBox2.Visible = False
        ListView4.Focus()
    End Sub

    Private Sub btnsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsave.Click
        Dim strname As String
        If ListView4.Items.Count < 1 Then Exit Sub
        If cn.State = ConnectionState.Open Then cn.Close()
        cn.Open()
        ' The bound Count - 2 skips the trailing [Add] row; with three names plus [Add], Count is
        ' 4 and the loop runs over indexes 0 to 2.
        For intcnt = 0 To ListView4.Items.Count - 2
            ListView4.Items(intcnt).Selected = True
            strname = ListView4.SelectedItems(0).Text
            intItemid = Val(ListView4.SelectedItems(0).SubItems(1).Text)
            ' Rows added through the editor carry id 0 (Val of blank text is also 0), so they are
            ' inserted, and the rest are updated by id.
            If intItemid = 0 Then
                str = "insert into CostcenterMaster(name) values(@name)"
            Else
                str = "update  CostcenterMaster set name=@name where id=@id"
            End If
            cmd = New SqlClient.SqlCommand(str, cn)
            cmd.Parameters.AddWithValue("@name", strname)
            cmd.Parameters.AddWithValue("@id", intItemid)
            cmd.ExecuteNonQuery()
            ListView4.Items(intcnt).Selected = False
        Next
        cn.Close()
        MsgBox("updated")
        ' Reloading picks up the ids of newly inserted rows and the [Add] row.
        str = "SELECT * From CostCenterMAster"
        Call RefreshListView4(str)
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If ListView4.Items.Count = 0 Then MsgBox(" Item Not Exist") : Exit Sub
        ' 10000 marks "nothing found"; the loop takes the id of the first checked row and stops,
        ' so one click deletes one row.
        intcnt = 10000
        For i = 0 To ListView4.Items.Count - 2
            ListView4.Items(i).Selected = True
            If ListView4.Items(i).Checked = True Then intcnt = ListView4.Items(i).SubItems(1).Text : Exit For
            ListView4.Items(i).Selected = False
        Next
        If intcnt = 10000 Then MsgBox(" Item Not Selected") : Exit Sub

        If cn.State = 1 Then cn.Close()
        cn.Open()
        str = "select * from RoomService where costcenterid=@id"
        cmd = New SqlClient.SqlCommand(str, cn)
        cmd.Parameters.AddWithValue("@id", intcnt)
        dr = cmd.ExecuteReader(CommandBehavior.Default)
        ' Any RoomService row that points at this cost center blocks the delete.
        If dr.HasRows = True Then
            MsgBox(" Cant Delete CostCenter, It's Used") : cn.Close()
        Else
            cn.Close()
            If cn.State = 1 Then cn.Close()
            cn.Open()
            str = "Delete  from CostCenterMAster where id=@id"
            cmd = New SqlClient.SqlCommand(str, cn)
            cmd.Parameters.AddWithValue("@id", intcnt)
            cmd.ExecuteNonQuery()
            cn.Close()
            str = "SELECT * From CostCenterMAster"
            Call RefreshListView4(str)
        End If
    End Sub

    Private Sub RefreshListView4(ByVal str As String)
        Dim cmd As SqlClient.SqlCommand
        cmd = New SqlClient.SqlCommand(str, cn)
        ' intcnt is the index of the row just added, and after the loop it is the index of the
        ' [Add] row.
        intcnt = 0
        ListView4.Items.Clear()
        If cn.State = ConnectionState.Open Then cn.Close()
        cn.Open()
        dr = cmd.ExecuteReader(CommandBehavior.Default)
        Do While dr.Read
            ' A null name is shown as empty text, and the list icon index is 1.
            ListItem1 = ListView4.Items.Add(IIf(IsDBNull(dr("name")) = False, dr("name"), ""), 1)
            ListView4.Items(intcnt).SubItems.Add(IIf(IsDBNull(dr("Id")) = False, dr("Id"), ""))
            intcnt = intcnt + 1
        Loop
        ListItem1 = ListView4.Items.Add("[Add]", 1)
        ListView4.Items(intcnt).SubItems.Add("")
        ListView4.Items(intcnt).SubItems.Add("")
        cn.Close()
        ListView4.Select()
        ' Leaving the [Add] row selected lets Enter start a new entry straight away.
        ListView4.Items(intcnt).Selected = True
    End Sub
    Private Sub ListView4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListView4.KeyDown
        If e.KeyCode = 13 Then
            ' The text "[Add]" marks the placeholder row; for other rows the name and id are
            ' copied into txtName and intItemid for OK to write back.
            blItemAddEvent = IIf(ListView4.SelectedItems(0).SubItems(0).Text = "[Add]", True, False)
            introwid = ListView4.SelectedItems(0).Index
            If blItemAddEvent = True Then
            Else
                txtName.Text = ListView4.SelectedItems(0).SubItems(0).Text
                intItemid = ListView4.SelectedItems(0).SubItems(1).Text
            End If
            GroupBox2.Visible = True
            blItemAddEvent = IIf(ListView4.SelectedItems(0).SubItems(0).Text = "[Add]", True, False)
            ' For the placeholder, id 0 tells save to insert rather than update.
            If blItemAddEvent = True Then txtName.Clear() : intItemid = 0
            txtName.Select()
        End If
    End Sub

    Private Sub txtName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtName.KeyDown
        ' KeyCode 13 is Enter, which moves focus to OK instead of confirming at once.
        If e.KeyCode = 13 Then btnOk.Focus()
    End Sub
End Class
