Imports System.Data.SqlClient
Public Class frmWaiterMaster

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Dim dr As SqlDataReader
    Dim cmd As SqlCommand
    ''' <summary>
    ''' introwid is the index of the row opened for editing, kept from the Enter key until OK.
    ''' </summary>
    Dim introwid As Integer
    Dim intcnt As Integer
    ''' <summary>
    ''' intItemid holds the database id of the row being edited, 0 for a new waiter; Save and Delete
    ''' reuse it for their own rows.
    ''' </summary>
    Dim intItemid As Integer
    ''' <summary>
    ''' blItemAddEvent is true while the "[Add]" row is being edited.
    ''' </summary>
    Dim blItemAddEvent As Boolean
    Dim ListItem1 As ListViewItem
    Dim str As String

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' Only the name is required; every other field may be empty.
        If txtName.Text = "" Then
            MsgBox(" Blank Value Not Alloud")
            txtName.Select()
            Exit Sub
        End If

        ' introwid is the row Enter opened the editor on, whatever row is selected now.
        ListView4.Items(introwid).Text = txtName.Text
        ListView4.Items(introwid).SubItems(1).Text = txtAdd1.Text
        ListView4.Items(introwid).SubItems(2).Text = txtPhone.Text
        ListView4.Items(introwid).SubItems(3).Text = txtMobile.Text
        ListView4.Items(introwid).SubItems(4).Text = txtCity.Text
        ' Salary is kept as its Val, so "12,000" becomes 12 because Val stops at the comma.
        ListView4.Items(introwid).SubItems(5).Text = Val(txtSalary.Text)
        ' The id goes back unchanged, 0 for a new waiter, which Save takes as the sign to insert.
        ListView4.Items(introwid).SubItems(6).Text = intItemid
        ' Adding turns the "[Add]" row into a new waiter with id 0, so a fresh "[Add]" row is
        ' appended to keep one at the end.
        If blItemAddEvent Then
            Me.AddRow("[Add]", "", "", "", "", "", "")
        End If
        GroupBox2.Visible = False

        ListView4.Select()
        ListView4.Items(introwid).Selected = False
        ' introwid + 1 always exists: after editing a waiter the next row is at worst "[Add]", and
        ' after editing "[Add]" a new one was just appended.
        ListView4.Items(introwid + 1).Selected = True
    End Sub

    Private Sub AddRow(ByVal name As String, ByVal add1 As String, ByVal phone As String, ByVal mobile As String, ByVal city As String, ByVal salary As String, ByVal id As String)
        ' Every row gets image index 1 and seven columns, in the order the load handler creates
        ' them.
        ListItem1 = ListView4.Items.Add(name, 1)
        ListItem1.SubItems.Add(add1)
        ListItem1.SubItems.Add(phone)
        ListItem1.SubItems.Add(mobile)
        ListItem1.SubItems.Add(city)
        ListItem1.SubItems.Add(salary)
        ListItem1.SubItems.Add(id)
    End Sub

    Private Sub ListView4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListView4.KeyDown
        If e.KeyCode = Keys.Enter Then

            Try
                ' The catch covers pressing Enter with no row selected.
                blItemAddEvent = IIf(ListView4.SelectedItems.Item(0).SubItems(0).Text = "[Add]", True, False)
                introwid = ListView4.SelectedItems.Item(0).Index
            Catch Err As Exception
                MsgBox("Record Not Selected")
                Exit Sub
            End Try

            ' A new waiter starts with empty fields and id 0.
            If blItemAddEvent Then
                intItemid = 0
                txtName.Clear()
                txtAdd1.Clear()
                txtPhone.Clear()
                txtMobile.Clear()
                txtCity.Clear()
                txtSalary.Clear()
            Else
                txtName.Text = ListView4.SelectedItems.Item(0).SubItems(0).Text
                txtAdd1.Text = ListView4.SelectedItems.Item(0).SubItems(1).Text
                txtPhone.Text = ListView4.SelectedItems.Item(0).SubItems(2).Text
                txtMobile.Text = ListView4.SelectedItems.Item(0).SubItems(3).Text
                txtCity.Text = ListView4.SelectedItems.Item(0).SubItems(4).Text
                txtSalary.Text = ListView4.SelectedItems.Item(0).SubItems(5).Text
                ' A missing or non-numeric id gives 0 through Val.
                intItemid = Val(ListView4.SelectedItems.Item(0).SubItems(6).Text)
            End If
            GroupBox2.Visible = True
            txtName.Select()
        End If
    End Sub

    Private Sub RefreshListView4()
        ' Columns are read by name below, so their order in the table does not matter.
        Dim sqlcmd = New SqlCommand("SELECT * From RestWaiterMaster ", cn)

        ' Clearing the list first means each refresh rebuilds it entirely from the table.
        ListView4.Items.Clear()

        If cn.State = ConnectionState.Open Then cn.Close()
        cn.Open()
        dr = sqlcmd.ExecuteReader(CommandBehavior.Default)
        While dr.Read
            ' The database id is kept in the last subitem; Save and Delete read it back from there.
            Me.AddRow(IIf(IsDBNull(dr("Name")), "", dr("Name")), IIf(IsDBNull(dr("Add1")), "", dr("Add1")), _
                IIf(IsDBNull(dr("Phone")), "", dr("Phone")), IIf(IsDBNull(dr("Mobile")), "", dr("Mobile")), _
                IIf(IsDBNull(dr("City")), "", dr("City")), IIf(IsDBNull(dr("Salary")), "", dr("Salary")), dr("Id"))
        End While
        cn.Close()

        ' A trailing "[Add]" row is always appended, so the list is never empty after a refresh.
        Me.AddRow("[Add]", "", "", "", "", "", "")
        ListView4.Select()
        ' Selecting the last row, the "[Add]" row, lets Enter start a new waiter at once.
        ListView4.Items(ListView4.Items.Count - 1).Selected = True
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Cancel leaves the list untouched, so edits made in the box are discarded; the other
        ' boxes are refilled the next time Enter opens a row.
        txtName.Clear()
        GroupBox2.Visible = False
        ListView4.Focus()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsave.Click
        Dim row As ListViewItem

        ' With only the "[Add]" row, Count - 2 is -1 and the loop below runs no times.
        If ListView4.Items.Count < 1 Then
            Exit Sub
        End If

        If cn.State = ConnectionState.Open Then cn.Close()
        cn.Open()

        ' The last row is always the "[Add]" placeholder, so the loop stops one row before it.
        For intcnt = 0 To ListView4.Items.Count - 2
            row = ListView4.Items(intcnt)
            intItemid = Val(row.SubItems(6).Text)

            ' A row with id 0 has never been stored, so it is inserted; every other row is
            ' updated by id.
            If intItemid = 0 Then
                str = "insert into RestWaiterMaster(Name,Add1,Phone,Mobile,City,Salary) values(@Name,@Add1,@Phone,@Mobile,@City,@Salary)"
            Else
                str = "update RestWaiterMaster set Name=@Name,Add1=@Add1,Phone=@Phone,Mobile=@Mobile,City=@City,Salary=@Salary where Id=@Id"
            End If

            cmd = New SqlCommand(str, cn)
            cmd.Parameters.AddWithValue("@Name", row.SubItems(0).Text)
            cmd.Parameters.AddWithValue("@Add1", row.SubItems(1).Text)
            cmd.Parameters.AddWithValue("@Phone", row.SubItems(2).Text)
            cmd.Parameters.AddWithValue("@Mobile", row.SubItems(3).Text)
            cmd.Parameters.AddWithValue("@City", row.SubItems(4).Text)
            ' Salary is rounded to a whole number: "2500.75" is stored as 2501.
            cmd.Parameters.AddWithValue("@Salary", CInt(Val(row.SubItems(5).Text)))
            ' Both statements get the same parameters; the insert simply does not use @Id.
            cmd.Parameters.AddWithValue("@Id", intItemid)
            cmd.ExecuteNonQuery()
        Next

        cn.Close()
        MsgBox("updated")
        ' Reloading picks up the ids of newly inserted rows, so a second Save updates them.
        Me.RefreshListView4()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            ' The "[Add]" row's empty id gives 0 here; with no row selected the catch shows a
            ' message instead.
            intItemid = Val(ListView4.SelectedItems.Item(0).SubItems(6).Text)
        Catch Err As Exception
            MsgBox("Item Not Selected")
            Exit Sub
        End Try

        If cn.State = ConnectionState.Open Then cn.Close()
        cn.Open()
        cmd = New SqlCommand("Delete from RestWaiterMaster where Id=@Id", cn)
        cmd.Parameters.AddWithValue("@Id", intItemid)
        cmd.ExecuteNonQuery()
        cn.Close()
        ' Reloading after a delete also discards unsaved edits in the other rows.
        Me.RefreshListView4()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub txtSalary_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSalary.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter in the last box only moves focus to OK; the row changes when OK is clicked.
            btnOk.Focus()
        End If
    End Sub

    Private Sub frmWaiterMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' These seven columns fix the subitem positions used throughout: 0 name to 5 salary, and 6
        ' the database id.
        ListView4.Columns.Add("Name", 110, HorizontalAlignment.Center)
        ListView4.Columns.Add("Address", 110, HorizontalAlignment.Center)
        ListView4.Columns.Add("Phone", 80, HorizontalAlignment.Center)
        ListView4.Columns.Add("Mobile", 80, HorizontalAlignment.Center)
        ListView4.Columns.Add("City", 80, HorizontalAlignment.Center)
        ListView4.Columns.Add("Salary", 60, HorizontalAlignment.Center)
        ListView4.Columns.Add("id", 40, HorizontalAlignment.Center)
        Me.RefreshListView4()
    End Sub

End Class
