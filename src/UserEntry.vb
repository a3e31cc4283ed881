Option Explicit On

Imports System.Data.SqlClient
Public Class UserEntry
    Dim dr As SqlDataReader
    Dim cmd As SqlCommand
    Dim StrSelect As String
    ''' <summary>
    ''' Id of the row chosen in btnEdit_Click, read from the list's fourth column and used as the
    ''' key of the update in btnSave_Click.
    ''' </summary>
    Dim IdStor As Integer

    Dim CmbNameStor As String
    Dim PStor As String
    ''' <summary>
    ''' Holds "New" or "Edit", set by btnNew_Click or btnEdit_Click, and decides which branch
    ''' btnSave_Click takes.
    ''' </summary>
    Dim NewEdit As String

    Private Sub btnCancel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel1.Click
        Me.Close()

    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If txtPassword.Text = "" Then
            MsgBox(" Password Is compulsary??")
            Exit Sub
        End If
        If txtUSername.Text = "" Then
            MsgBox("User Name Is compulsary??")
            Exit Sub
        End If
        ' Both inputs must be non-empty before either branch runs.
        If NewEdit = "Edit" Then
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
            cn.Open()

            StrSelect = "update UserAcess set Pass=@Pass,username=@UserName, Admin=@Admin where Id=@Id"
            cmd = New SqlCommand(StrSelect, cn)
            cmd.Parameters.AddWithValue("@Pass", txtPassword.Text)
            cmd.Parameters.AddWithValue("@UserName", txtUSername.Text)
            ' The check state becomes its integer, then text: Unchecked gives "0", Checked gives
            ' "1".
            cmd.Parameters.AddWithValue("@Admin", CStr(CInt(chkAdmin.CheckState)))
            cmd.Parameters.AddWithValue("@Id", IdStor)
            cmd.ExecuteNonQuery()
            cn.Close()

        End If
        ' The lookup matches user name and password together, so a new entry is refused only when
        ' both equal an existing row. The same name with a different password goes on to the
        ' insert.
        If NewEdit = "New" Then
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
            cn.Open()
            StrSelect = "select* from userAcess where UserName=@UserName and Pass=@Pass"
            cmd = New SqlCommand(StrSelect, cn)
            cmd.Parameters.AddWithValue("@UserName", txtUSername.Text)
            cmd.Parameters.AddWithValue("@Pass", txtPassword.Text)
            dr = cmd.ExecuteReader(CommandBehavior.Default)
            If dr.HasRows Then
                MsgBox("User Name and Pass Exist")
                cn.Close()
                Exit Sub
            End If
            cn.Close()

            ' The connection was just closed, so this test does not close it again.
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
            cn.Open()

            ' Every new user gets Deptid 1.
            StrSelect = "insert into UserAcess(UserName,Pass,Deptid,admin) Values(@UserName,@Pass,1,@Admin)"
            cmd = New SqlCommand(StrSelect, cn)
            cmd.Parameters.AddWithValue("@UserName", txtUSername.Text)
            cmd.Parameters.AddWithValue("@Pass", txtPassword.Text)
            cmd.Parameters.AddWithValue("@Admin", CStr(CInt(chkAdmin.CheckState)))
            cmd.ExecuteNonQuery()

        Else
            ' Reached whenever NewEdit is not "New", which includes the Edit path above.
            MsgBox("Data Update", MsgBoxStyle.Critical)
        End If

        ' Reloads the list so it shows the saved row, then returns the form to browse mode.
        lvRefresh()
        Vf(False)
        lv.Visible = True
        GroupBox1.Visible = False
        txtPassword.Clear()
        txtUSername.Clear()

    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        NewEdit = "New"
        Vf(True)
        lv.Visible = False
        GroupBox1.Visible = True
        chkAdmin.CheckState = CheckState.Unchecked
        txtPassword.Clear()
        txtUSername.Clear()
        txtUSername.Focus()
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Try
            ' With no selected row, Item(0) throws, and the Catch leaves when the selection count
            ' is 0.
            If lv.SelectedItems.Item(0).SubItems(0).Text = "" Then Exit Sub
            ' Column 3 holds Id, because lvRefresh adds the columns in the order UserName, Pass,
            ' Admin, Id.
            IdStor = CInt(lv.SelectedItems.Item(0).SubItems(3).Text)
        Catch ex As Exception
            If lv.SelectedItems.Count = 0 Then Exit Sub
        End Try


        Vf(True)
        NewEdit = "Edit"
        txtUSername.Text = lv.SelectedItems.Item(0).SubItems(0).Text
        txtPassword.Text = lv.SelectedItems.Item(0).SubItems(1).Text

        ' The Admin column text is read as a Boolean and mapped to 1 (Checked) or 0 (Unchecked).
        chkAdmin.CheckState = CInt(IIf(CBool(lv.SelectedItems.Item(0).SubItems(2).Text), 1, 0))

        lv.Visible = False
        GroupBox1.Visible = True

    End Sub

    Private Sub UserEntry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GroupBox1.Visible = False
        lv.Visible = True
        lvRefresh()
        Vf(False)
    End Sub
    ''' <summary>
    ''' Rebuilds the list from UserAcess. Column 0 becomes the item text, and columns 1 to 3 become
    ''' subitems, in the index order btnEdit_Click reads them.
    ''' </summary>
    Private Sub lvRefresh()
        If cn.State = ConnectionState.Open Then
            cn.Close()
        End If
        cn.Open()
        StrSelect = "select UserName,Pass,Admin,Id from UserAcess"
        cmd = New SqlCommand(StrSelect, cn)
        dr = cmd.ExecuteReader(CommandBehavior.Default)
        lv.Items.Clear()
        Dim lvrow As Integer = 0

        While (dr.Read)

            ' lvrow tracks the index of the item just added, so its subitems attach to that row.
            lv.Items.Add(dr(0))

            For j As Integer = 1 To 3
                lv.Items(lvrow).SubItems.Add(dr(j))
            Next

            lvrow = lvrow + 1
        End While

        cn.Close()


    End Sub
    ''' <summary>
    ''' True puts the form in entry mode: Save and Cancel are enabled, and New and Edit are
    ''' disabled. False reverses each of these.
    ''' </summary>
    Private Sub Vf(ByVal bool As Boolean)
        btnEdit.Enabled = Not (bool)
        btnSave.Enabled = bool
        btnNew.Enabled = Not (bool)
        btnCancel.Enabled = bool


    End Sub

    ''' <summary>
    ''' Discards the entry, hides the input group and reloads the list.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        GroupBox1.Visible = False
        lv.Visible = True
        lvRefresh()
        Vf(False)
    End Sub


    Private Sub lv_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lv.DoubleClick
        ' A double-click on a row edits it the same way as the Edit button.
        btnEdit_Click(0, e)
    End Sub

End Class
