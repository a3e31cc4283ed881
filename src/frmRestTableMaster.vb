' Maintains the RestTableMaster table through ListView4, where each row holds a name and an id and
' the last row is always an "[Add]" placeholder. Pressing Enter on a row opens GroupBox2 so
' txtName can be edited, and OK writes the text back into that row. Nothing reaches the database
' until Save, which inserts rows whose id is 0, updates the others, and then reloads the list.
' Delete removes the selected id at once and reloads. The row index, id and add flag are set by
' the Enter handler and read later by OK, so an Enter must come before OK.
Imports System.Data.SqlClient
Public Class frmRestTableMaster

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Dim dr As SqlDataReader
    Dim cmd As SqlCommand
    Dim adp As New SqlDataAdapter
    Dim ds As New DataSet
    ''' <summary>
    ''' Index of the row that Enter opened for editing; OK writes to this row.
    ''' </summary>
    Dim introwid As Integer
    Dim RoomServiceId As Integer
    Dim intcnt As Integer
    Dim intItemid As Integer
    ''' <summary>
    ''' True when the row being edited is the "[Add]" placeholder.
    ''' </summary>
    Dim blItemAddEvent As Boolean
    Dim ListItem1 As ListViewItem
    Dim str As String
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        If txtName.Text = "" Then
            MsgBox(" Blank Value Not Alloud")
            txtName.Select()
            Exit Sub
        End If

        ' introwid is the row Enter opened the editor on, whatever row is selected now.
        ListView4.Items(introwid).Text = txtName.Text
        ' A new row keeps id 0 here, which Save later treats as an insert.
        ListView4.Items(introwid).SubItems(1).Text = intItemid
        If blItemAddEvent Then
            ' The placeholder has just become a real row, so a fresh "[Add]" row is appended; it
            ' lands at introwid + 1 because the placeholder is always last.
            ListItem1 = ListView4.Items.Add("[Add]", 1)
            ListView4.Items(introwid + 1).SubItems.Add("")
        End If
        GroupBox2.Visible = False

        ListView4.Select()
        ListView4.Items(introwid).Selected = False
        ' Moving the selection down one row lets repeated Enter and OK presses walk through the
        ' list.
        ListView4.Items(introwid + 1).Selected = True

    End Sub

    Private Sub ListView4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListView4.KeyDown
        If e.KeyCode = Keys.Enter Then

            Try
                ' With nothing selected, Item(0) throws, and the Catch turns that into a message.
                blItemAddEvent = IIf(ListView4.SelectedItems.Item(0).SubItems(0).Text = "[Add]", True, False)
                introwid = ListView4.SelectedItems.Item(0).Index
            Catch Err As Exception
                MsgBox("Record Not Selected")
                Exit Sub
            End Try

            If blItemAddEvent Then
                intItemid = 0
            Else


                txtName.Text = ListView4.SelectedItems.Item(0).SubItems(0).Text
                ' Val turns the id text into a number, for example "7" gives 7.
                intItemid = Val(ListView4.SelectedItems.Item(0).SubItems(1).Text)


            End If
            GroupBox2.Visible = True
            blItemAddEvent = IIf(ListView4.SelectedItems.Item(0).SubItems(0).Text = "[Add]", True, False)
            If blItemAddEvent Then
                txtName.Clear()
            End If
            txtName.Select()


        End If
    End Sub

    Private Sub RefreshListView4(ByVal str As String)
        Dim sqlcmd = New SqlCommand(str, cn)

        ' intcnt counts rows as they are read, so it indexes the item just added when its id
        ' subitem is attached.
        intcnt = 0
        ListView4.Items.Clear()

        If cn.State = ConnectionState.Open Then cn.Close()
        cn.Open()
        dr = sqlcmd.ExecuteReader(CommandBehavior.Default)
        While dr.Read
            ' NULL names and ids are shown as empty text.
            ListItem1 = ListView4.Items.Add(IIf(Not IsDBNull(dr("name")), dr("name"), ""), 1)
            ListView4.Items(intcnt).SubItems.Add(IIf(Not IsDBNull(dr("Id")), dr("Id"), ""))
            intcnt += 1
        End While

        ' The placeholder has an empty id, and Val reads that as 0.
        ListItem1 = ListView4.Items.Add("[Add]", 1)
        ListView4.Items(intcnt).SubItems.Add("")

        cn.Close()
        ListView4.Select()
        ' Selecting the placeholder means the next Enter starts a new entry.
        ListView4.Items(intcnt).Selected = True
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        txtName.Clear()
        GroupBox2.Visible = False
        ListView4.Focus()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsave.Click
        Dim strTableName As String

        If ListView4.Items.Count < 1 Then
            Exit Sub
        End If

        If cn.State = ConnectionState.Open Then cn.Close()
        cn.Open()

        ' Stops at Count - 2 so the trailing "[Add]" row is skipped; with 3 items, rows 0 and 1
        ' are saved.
        For intcnt = 0 To ListView4.Items.Count - 2
            ListView4.Items(intcnt).Selected = True
            ' The row is read through the selection, and that selection is cleared again at the
            ' end of each pass.
            strTableName = ListView4.SelectedItems.Item(0).Text
            intItemid = Val(ListView4.SelectedItems.Item(0).SubItems(1).Text)


            If intItemid = 0 Then
                ' An id of 0 means the row has never been saved; new tables start with Status 0.
                str = "insert into RestTableMaster(name,Status) values(@name,0)"
            Else
                str = "update  RestTableMaster set name=@name where id=" & intItemid
            End If

            cmd = New SqlCommand(str, cn)
            cmd.Parameters.AddWithValue("@name", strTableName)
            cmd.ExecuteNonQuery()
            ListView4.Items(intcnt).Selected = False
        Next

        cn.Close()
        MsgBox("updated")
        str = "SELECT * From RestTableMaster "
        ' Reloading gives newly inserted rows their database ids, so a second Save updates them
        ' instead of inserting them again.
        Me.RefreshListView4(str)

    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        GroupBox2.Visible = True
        txtName.Select()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            ' Val of the selected row's id; an empty selection throws and ends the delete.
            str = Val(ListView4.SelectedItems.Item(0).SubItems(1).Text)
        Catch Err As Exception
            MsgBox("Item Not Selected")
            Exit Sub
        End Try

        If cn.State = ConnectionState.Open Then cn.Close()
        cn.Open()
        str = "Delete from RestTableMaster where id=" & str
        cmd = New SqlCommand(str, cn)
        cmd.ExecuteNonQuery()

        cn.Close()
        str = "SELECT * From RestTableMaster "
        Me.RefreshListView4(str)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        GroupBox1.Enabled = True
        str = "SELECT * From RestTableMaster "
        Me.RefreshListView4(str)
        ListView4.Focus()
        ListView4.Items(0).Selected = True
    End Sub

    Private Sub txtName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtName.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter in the name box moves focus to Save rather than confirming the edit.
            btnsave.Focus()
        End If
    End Sub

    Private Sub frmRestTableMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Column order matches the subitems: 0 is the name and 1 is the id.
        ListView4.Columns.Add("Name", 110, HorizontalAlignment.Center)
        ListView4.Columns.Add("id", 100, HorizontalAlignment.Center)
        str = "SELECT * From RestTableMaster "
        Me.RefreshListView4(str)
    End Sub

    Private Sub txtName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtName.TextChanged

    End Sub
End Class
