' Maintains the room service items, each with a name and a rate, for a cost center chosen in a
' combo box. Load fills the combo and finds the service head id. Button1 then loads that cost
' center's rows into ListView4, which always ends with an "[Add]" placeholder row. Pressing Enter
' on a row opens GroupBox2 as an editor, and btnOk writes the edits only into the list. btnSave
' then inserts or updates every row but the placeholder and reloads the list, while btnDelete
' removes the selected row from the database at once.
Option Strict Off
Option Explicit On
Public Class frmRoomServiceMaster
    Dim dr As SqlClient.SqlDataReader
    Dim cmd As SqlClient.SqlCommand
    Dim adp As New SqlClient.SqlDataAdapter
    Dim ds As New DataSet
    ''' <summary>
    ''' Index of the row being edited. The Enter handler sets it and btnOk reads it.
    ''' </summary>
    Dim introwid As Integer
    Dim RoomServiceId As Integer ' As Find Room Service Head Id 
    Dim intcnt As Integer
    ''' <summary>
    ''' Database id of the row being edited. A value of 0 marks a new row, which btnSave turns into
    ''' an insert.
    ''' </summary>
    Dim intItemid As Integer
    ''' <summary>
    ''' True when the edited row is the "[Add]" placeholder, so btnOk appends a fresh placeholder
    ''' after it.
    ''' </summary>
    Dim blItemAddEvent As Boolean
    Dim ListItem1 As ListViewItem
    ''' <summary>
    ''' Shared by several handlers for SQL text. btnDelete also uses it briefly to hold the id.
    ''' </summary>
    Dim str As String


    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click

        If txtName.Text = "" Then
            MsgBox(" Blank Value Not Alloud")
            txtName.Select()
            Exit Sub
        End If
        ' When the placeholder row is edited, it is overwritten in place and keeps id 0, so Save
        ' inserts it.
        ' introwid is the row Enter opened the editor on, whatever row is selected now.
        ListView4.Items(introwid).Text = Me.txtName.Text
        ListView4.Items(introwid).SubItems(1).Text = Val(txtrate.Text)
        ListView4.Items(introwid).SubItems(2).Text = intItemid
        ' The placeholder is always the last row, so the new one lands at introwid + 1. For
        ' example, with 3 data rows the placeholder is index 3, and after OK the new placeholder
        ' becomes index 4.
        If blItemAddEvent Then
            ListItem1 = ListView4.Items.Add("[Add]", 1)
            ListView4.Items(introwid + 1).SubItems.Add("")
            ListView4.Items(introwid + 1).SubItems.Add("")
        End If
        GroupBox2.Visible = False
        ListView4.Select()
        ListView4.Items(introwid).Selected = False
        ' The next row always exists. It is either the row after an edited data row, which may be
        ' the placeholder, or the placeholder just appended.
        ListView4.Items(introwid + 1).Selected = True

    End Sub

    Private Sub ListView4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListView4.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter needs a selected row, since SelectedItems(0) throws when the selection is
            ' empty.
            blItemAddEvent = IIf(ListView4.SelectedItems(0).SubItems(0).Text = "[Add]", True, False)
            introwid = ListView4.SelectedItems(0).Index
            If blItemAddEvent Then
                intItemid = 0
            Else
                txtName.Text = ListView4.SelectedItems(0).SubItems(0).Text
                txtrate.Text = ListView4.SelectedItems(0).SubItems(1).Text
                ' Val turns the empty id text of a row added but not yet saved into 0.
                intItemid = Val(ListView4.SelectedItems(0).SubItems(2).Text)
            End If
            GroupBox2.Visible = True
            blItemAddEvent = IIf(ListView4.SelectedItems(0).SubItems(0).Text = "[Add]", True, False)
            If blItemAddEvent Then
                txtName.Clear()
                txtrate.Clear()
            End If
            txtName.Select()
        End If
    End Sub

    ''' <summary>
    ''' Runs the given query and rebuilds the list, with name, rate and Id in columns 0 to 2 and
    ''' NULLs shown as empty text. intcnt counts the rows added, so after the loop it equals the
    ''' placeholder's index.
    ''' </summary>
    Private Sub RefreshListView4(ByVal str As String)
        Dim cmd As New SqlClient.SqlCommand(str, cn)
        intcnt = 0
        ListView4.Items.Clear()
        ' Closing first keeps Open from throwing when the shared connection was left open.
        If cn.State = ConnectionState.Open Then cn.Close()
        cn.Open()
        dr = cmd.ExecuteReader(CommandBehavior.Default)
        Do While dr.Read
            ListItem1 = ListView4.Items.Add(IIf(Not IsDBNull(dr("name")), dr("name"), ""), 1)
            ListView4.Items(intcnt).SubItems.Add(IIf(Not IsDBNull(dr("rate")), dr("rate"), ""))
            ListView4.Items(intcnt).SubItems.Add(IIf(Not IsDBNull(dr("Id")), dr("Id"), ""))
            intcnt = intcnt + 1
        Loop
        ListItem1 = ListView4.Items.Add("[Add]", 1)
        ListView4.Items(intcnt).SubItems.Add("")
        ListView4.Items(intcnt).SubItems.Add("")
        cn.Close()
        ListView4.Select()
        ListView4.Items(intcnt).Selected = True
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        txtName.Clear()
        txtrate.Clear()
        GroupBox2.Visible = False
        ListView4.Focus()
    End Sub

    ''' <summary>
    ''' Walks every row except the last one, which is the placeholder. A row with id 0 becomes an
    ''' insert under the current cost center and RoomServiceId, and any other row becomes an update
    ''' by id.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsave.Click
        Dim Name As String
        ' Val's Double is converted to Integer, so fractional rates are rounded, for example 12.7
        ' becomes 13.
        Dim Rate As Integer
        ' Before Button1 loads a cost center the list is empty, and Save does nothing.
        If ListView4.Items.Count < 1 Then Exit Sub
        If cn.State = ConnectionState.Open Then cn.Close()
        cn.Open()
        For intcnt = 0 To ListView4.Items.Count - 2
            ' Each row is selected, read through SelectedItems(0), then deselected again at the
            ' end of the loop.
            ListView4.Items(intcnt).Selected = True
            Name = ListView4.SelectedItems(0).Text
            Rate = Val(ListView4.SelectedItems(0).SubItems(1).Text)
            intItemid = Val(ListView4.SelectedItems(0).SubItems(2).Text)
            If intItemid = 0 Then
                str = "insert into RoomService(name,Rate,ServiceHeadId,CostcenterId) values(@name,@rate," & RoomServiceId & ",@costcenter)"
            Else
                str = "update  RoomService set name=@name,Rate=@rate where id=" & intItemid
            End If
            cmd = New SqlClient.SqlCommand(str, cn)
            cmd.Parameters.AddWithValue("@name", Name)
            cmd.Parameters.AddWithValue("@rate", Rate)
            If intItemid = 0 Then cmd.Parameters.AddWithValue("@costcenter", cmbCostCenter.SelectedValue)
            cmd.ExecuteNonQuery()
            ListView4.Items(intcnt).Selected = False
        Next
        cn.Close()
        MsgBox("updated")
        ' Reloading picks up the ids of newly inserted rows and the [Add] row.
        str = "SELECT * From RoomService where CostcenterId=" & cmbCostCenter.SelectedValue
        RefreshListView4(str)

    End Sub


    Private Sub frmRoomServiceMaster_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The combo is bound with Id as its value and name as its text, so SelectedValue supplies
        ' the CostcenterId used in queries.
        adp = New SqlClient.SqlDataAdapter("Select Id,name from CostCenterMaster", cn)
        adp.Fill(ds, "CostCenterMaster")
        cmbCostCenter.DataSource = ds.Tables("CostCenterMaster")
        cmbCostCenter.DisplayMember = "name"
        cmbCostCenter.ValueMember = "Id"

        ListView4.Columns.Add("Name", 110, HorizontalAlignment.Center)
        ListView4.Columns.Add("Rate", 150, HorizontalAlignment.Center)
        ListView4.Columns.Add("id", 100, HorizontalAlignment.Center)

        ' An empty CostCenterMaster table leaves SelectedIndex at -1, and the form closes.
        If cmbCostCenter.SelectedIndex = -1 Then
            MsgBox(" CostCenter Not Found ", MsgBoxStyle.Critical)
            Me.Close()
        Else
            cmbCostCenter.SelectedIndex = 0
        End If

        RoomServiceId = 0
        If cn.State = ConnectionState.Open Then cn.Close()
        cn.Open()
        str = "select * from head where head_name='Room Service'"
        cmd = New SqlClient.SqlCommand(str, cn)
        dr = cmd.ExecuteReader
        ' If several heads match, the last one read wins.
        Do While dr.Read = True
            RoomServiceId = dr("head_id")
        Loop
        cn.Close()
        ' If no matching head row exists, a fixed id is used instead.
        If RoomServiceId = 0 Then RoomServiceId = 4
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        GroupBox2.Visible = True
        txtName.Select()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            ' Throws when no row is selected, and the Catch reports it. For the placeholder the id
            ' text is empty, so Val gives 0.
            str = Val(ListView4.SelectedItems.Item(0).SubItems(2).Text)
        Catch ex As Exception
            MsgBox("Item Not Selected")
            Exit Sub
        End Try
        If cn.State = ConnectionState.Open Then cn.Close()
        cn.Open()
        ' Deletes the row from the database at once, without waiting for Save, then reloads the
        ' list.
        str = "Delete from roomService where id=" & str
        cmd = New SqlClient.SqlCommand(str, cn)
        cmd.ExecuteNonQuery()
        cn.Close()
        str = "SELECT * From RoomService where CostcenterId=" & cmbCostCenter.SelectedValue
        RefreshListView4(str)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If cmbCostCenter.Text = "" Then
            MsgBox(" CostCenter Not selected")
            Exit Sub
        End If
        ' Locks the cost center choice (GroupBox3) while the item editing controls (GroupBox1) are
        ' enabled.
        GroupBox3.Enabled = False
        GroupBox1.Enabled = True
        str = "SELECT * From RoomService where CostcenterId=" & cmbCostCenter.SelectedValue
        RefreshListView4(str)
        ListView4.Focus()
        ' Row 0 is the first data row, or the placeholder when the cost center has no items.
        ListView4.Items(0).Selected = True
    End Sub

    Private Sub cmbCostCenter_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbCostCenter.KeyDown
        If e.KeyCode = Keys.Enter Then
            Button1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter moves focus from name to rate and then to OK, matching the combo's Enter jump to
    ''' Button1.
    ''' </summary>
    Private Sub txtName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtName.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtrate.Select()
        End If
    End Sub

    Private Sub txtrate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtrate.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnOk.Select()
        End If
    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub
End Class
