Imports System.Data.SqlClient

''' <summary>
''' A restaurant bill: a table, a waiter, a walk-in customer (Guest 0) or a hotel guest found by
''' room name (Guest 1), and items from RoomService with their quantities. Save writes
''' RestCustomer, RestBillHead and RestBillDet and marks the table busy; Bill closes the bill,
''' frees its table and hands the bill number to VfrmRestViewer.
''' </summary>
Public Class frmRestoRant

    Dim cmd As SqlCommand
    Dim dr As SqlDataReader
    Dim adp As SqlDataAdapter
    ''' <summary>
    ''' One DataSet holds the waiter, item and free-table lists that the three combo boxes are bound
    ''' to.
    ''' </summary>
    Dim ds As New DataSet
    ''' <summary>
    ''' GuestId and RoomId are filled by FindGuest and written by Save; both stay 0 for a walk-in
    ''' customer or a failed lookup.
    ''' </summary>
    Dim GuestId As Integer
    Dim RoomId As Integer

    Private Sub frmRestoRant_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' With the connection closed, each Fill opens it and closes it again by itself.
        If cn.State = ConnectionState.Open Then cn.Close()
        ' The waiter combo has no ValueMember; Save stores the waiter's name text, not an id.
        adp = New SqlDataAdapter("Select Id,Name from RestWaiterMaster", cn)
        adp.Fill(ds, "RestWaiterMaster")
        cmbWaiter.DataSource = ds.Tables("RestWaiterMaster")
        cmbWaiter.DisplayMember = "Name"

        adp = New SqlDataAdapter("Select Id,Name,Rate from RoomService", cn)
        adp.Fill(ds, "RoomService")
        cmbItem.DataSource = ds.Tables("RoomService")
        cmbItem.DisplayMember = "Name"
        cmbItem.ValueMember = "Id"

        ' RefreshTable must run before the binding below so that the RestTableMaster table already
        ' exists in ds.
        Me.RefreshTable()
        cmbTable.DataSource = ds.Tables("RestTableMaster")
        cmbTable.DisplayMember = "Name"
        cmbTable.ValueMember = "Id"

        opsCustomer.Checked = True
    End Sub

    ''' <summary>
    ''' Only free tables (Status 0) can be picked; Save makes a table busy and Bill frees it.
    ''' </summary>
    Private Sub RefreshTable()
        ' Clearing the rows, rather than dropping the table, keeps cmbTable bound to the same
        ' table and stops Fill from appending the free tables a second time.
        If ds.Tables.Contains("RestTableMaster") Then ds.Tables("RestTableMaster").Clear()
        If cn.State = ConnectionState.Open Then cn.Close()
        adp = New SqlDataAdapter("Select Id,Name from RestTableMaster where Status=0", cn)
        adp.Fill(ds, "RestTableMaster")
    End Sub

    Private Sub cmbItem_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbItem.SelectedIndexChanged
        If cmbItem.SelectedIndex = -1 Then
            txtRate.Text = ""
        Else
            ' SelectedIndex is used as a row index into RoomService, which works because cmbItem
            ' is bound to that table in the same order.
            txtRate.Text = ds.Tables("RoomService").Rows(cmbItem.SelectedIndex)("Rate")
        End If
    End Sub

    Private Sub opsGuest_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opsGuest.CheckedChanged
        txtRoom.Enabled = opsGuest.Checked
    End Sub

    ''' <summary>
    ''' Finds the guest staying in the room named in txtRoom: the occupied room's bill that is not
    ''' checked out yet (check_out_date still 11/11/1999). Shows the guest's name and address.
    ''' </summary>
    Private Function FindGuest() As Boolean
        ' Reset first, so a room with no open bill leaves GuestId at 0 for the check below.
        GuestId = 0
        RoomId = 0
        If cn.State = ConnectionState.Open Then cn.Close()
        cn.Open()
        cmd = New SqlCommand("SELECT billing_head.tourist_id, billing_head.room_id, tourist_mast.name, tourist_mast.address FROM billing_head INNER JOIN     room_mast ON billing_head.room_id = room_mast.id INNER JOIN     tourist_mast ON billing_head.tourist_id = tourist_mast.id WHERE (room_mast.Roomname = @Roomname) AND (room_mast.vaccant = 1) AND (billing_head.check_out_date = @check_out_date)", cn)
        cmd.Parameters.AddWithValue("@Roomname", txtRoom.Text)
        cmd.Parameters.AddWithValue("@check_out_date", New Date(1999, 11, 11))
        dr = cmd.ExecuteReader(CommandBehavior.Default)
        ' If several bills match, the last row read wins.
        While dr.Read
            GuestId = dr(0)
            RoomId = dr(1)
            txtCustomerName.Text = IIf(IsDBNull(dr(2)), "", dr(2))
            txtAdd.Text = IIf(IsDBNull(dr(3)), "", dr(3))
        End While
        cn.Close()
        ' On failure the name and address boxes keep whatever they held before.
        If GuestId = 0 Then
            MsgBox("Invalid Room Name " & txtRoom.Text, MsgBoxStyle.Critical)
            txtRoom.Select()
            Return False
        End If
        Return True
    End Function

    Private Sub txtRoom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRoom.KeyDown
        If e.KeyCode = Keys.Enter Then
            FindGuest()
        End If
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim Qty As Integer
        Dim i As Integer

        If cmbItem.SelectedIndex = -1 Then
            MsgBox("Item Not Selected")
            cmbItem.Select()
            Exit Sub
        End If
        ' Val reads only a leading number: "3 plates" gives 3 and "abc" gives 0, which is refused;
        ' "2.7" is rounded to 3 on assignment to the Integer.
        Qty = Val(txtQty.Text)
        If Qty <= 0 Then
            MsgBox(" Blank Value Not Alloud")
            txtQty.Select()
            Exit Sub
        End If

        ' Columns: item, rate, quantity, amount, and the RoomService id Save writes as ItemId.
        i = lv.Items.Count
        lv.Items.Add(cmbItem.Text)
        lv.Items(i).SubItems.Add(Val(txtRate.Text))
        lv.Items(i).SubItems.Add(Qty)
        ' Amount is rate times quantity, e.g. rate 120 and quantity 3 give 360, and the same 360
        ' is added to the running total in lblTotal.
        lv.Items(i).SubItems.Add(Val(txtRate.Text) * Qty)
        ' SelectedValue is the RoomService Id, as cmbItem's ValueMember is Id.
        lv.Items(i).SubItems.Add(cmbItem.SelectedValue)
        lblTotal.Text = Val(lblTotal.Text) + Val(txtRate.Text) * Qty

        txtQty.Clear()
        cmbItem.Select()
    End Sub

    Private Sub txtQty_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtQty.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter in the quantity box runs the same checks and the same add as the Add button.
            btnAdd_Click(0, System.EventArgs.Empty)
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim BillNo As Integer
        Dim RestCustId As Integer
        Dim RestBillHeadId As Integer
        Dim i As Integer

        If cmbTable.SelectedIndex = -1 Then
            MsgBox("Table Not Selected", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If lv.Items.Count = 0 Then
            MsgBox("Item Not Selected")
            cmbItem.Select()
            Exit Sub
        End If
        ' The room is looked up again on Save, so a room typed without pressing Enter is still
        ' checked, and a wrong room stops the save.
        If opsGuest.Checked Then
            If Not FindGuest() Then Exit Sub
        Else
            GuestId = 0
            RoomId = 0
        End If

        If cn.State = ConnectionState.Open Then cn.Close()
        cn.Open()
        cmd = New SqlCommand("insert into RestCustomer(CustomerName,Add1,Guest) values(@CustomerName,@Add1,@Guest)", cn)
        cmd.Parameters.AddWithValue("@CustomerName", txtCustomerName.Text)
        cmd.Parameters.AddWithValue("@Add1", txtAdd.Text)
        ' Guest is stored as the option's Boolean, true for a hotel guest.
        cmd.Parameters.AddWithValue("@Guest", opsGuest.Checked)
        cmd.ExecuteNonQuery()

        ' The highest Id is taken as the customer row just inserted, and the bill head then points
        ' to it.
        cmd = New SqlCommand("SELECT MAX(Id) FROM RestCustomer", cn)
        RestCustId = cmd.ExecuteScalar()

        ' The bill number is the highest one plus one, or 1 when there is no bill yet.
        BillNo = 1
        cmd = New SqlCommand("SELECT MAX(BillNo) FROM RestBillHead", cn)
        dr = cmd.ExecuteReader(CommandBehavior.Default)
        While dr.Read
            If Not IsDBNull(dr(0)) Then BillNo = dr(0) + 1
        End While
        ' The reader has to be closed before the next command runs on the same connection.
        dr.Close()

        ' BillStatus 0 marks the bill open; the Bill button sets it to 1.
        cmd = New SqlCommand("insert into RestBillHead(BillNo,RestCustId,RestTableId,Date1,GuestId,RoomId,WaiterName,BillStatus) values(@BillNo,@RestCustId,@RestTableId,@Date1,@GuestId,@RoomId,@WaiterName,0)", cn)
        cmd.Parameters.AddWithValue("@BillNo", BillNo)
        cmd.Parameters.AddWithValue("@RestCustId", RestCustId)
        cmd.Parameters.AddWithValue("@RestTableId", cmbTable.SelectedValue)
        cmd.Parameters.AddWithValue("@Date1", Now)
        cmd.Parameters.AddWithValue("@GuestId", GuestId)
        cmd.Parameters.AddWithValue("@RoomId", RoomId)
        cmd.Parameters.AddWithValue("@WaiterName", cmbWaiter.Text)
        cmd.ExecuteNonQuery()

        cmd = New SqlCommand("SELECT MAX(Id) FROM RestBillHead", cn)
        RestBillHeadId = cmd.ExecuteScalar()

        ' Rate, quantity and item id are read back from the list's subitem text, columns 1, 2 and
        ' 4; the amount column is not stored.
        For i = 0 To lv.Items.Count - 1
            cmd = New SqlCommand("insert into RestBillDet(RestBillHeadId,ItemName,Rate,Qty,Date2,ItemId) values(@RestBillHeadId,@ItemName,@Rate,@Qty,@Date2,@ItemId)", cn)
            cmd.Parameters.AddWithValue("@RestBillHeadId", RestBillHeadId)
            cmd.Parameters.AddWithValue("@ItemName", lv.Items(i).Text)
            cmd.Parameters.AddWithValue("@Rate", CDec(Val(lv.Items(i).SubItems(1).Text)))
            cmd.Parameters.AddWithValue("@Qty", CInt(Val(lv.Items(i).SubItems(2).Text)))
            cmd.Parameters.AddWithValue("@Date2", Now)
            cmd.Parameters.AddWithValue("@ItemId", CInt(Val(lv.Items(i).SubItems(4).Text)))
            cmd.ExecuteNonQuery()
        Next

        ' The table turns busy, so the RefreshTable call below drops it from cmbTable until its
        ' bill is closed.
        cmd = New SqlCommand("update RestTableMaster set Status=1 where Id=@Id", cn)
        cmd.Parameters.AddWithValue("@Id", cmbTable.SelectedValue)
        cmd.ExecuteNonQuery()
        cn.Close()

        ' The new bill number is left in txtBillNo so the Bill button can close this bill straight
        ' away.
        txtBillNo.Text = BillNo
        MsgBox("Inserted")
        lv.Items.Clear()
        lblTotal.Text = "0"
        Me.RefreshTable()
    End Sub

    Private Sub btnBill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBill.Click
        ' Val gives 0 for empty or non-numeric text, so such a number is refused before anything
        ' is updated.
        If Val(txtBillNo.Text) = 0 Then
            MsgBox("Enter Bill No")
            txtBillNo.Select()
            Exit Sub
        End If

        If cn.State = ConnectionState.Open Then cn.Close()
        cn.Open()
        ' The bill's table is free again once the bill is closed.
        cmd = New SqlCommand("update RestTableMaster set Status=0 where Id in (select RestTableId from RestBillHead where BillNo=@BillNo)", cn)
        cmd.Parameters.AddWithValue("@BillNo", CInt(Val(txtBillNo.Text)))
        cmd.ExecuteNonQuery()
        ' Every head row with this BillNo is closed, whichever table it used.
        cmd = New SqlCommand("update RestBillHead set BillStatus=1 where BillNo=@BillNo", cn)
        cmd.Parameters.AddWithValue("@BillNo", CInt(Val(txtBillNo.Text)))
        cmd.ExecuteNonQuery()
        cn.Close()
        Me.RefreshTable()

        ' VfrmRestViewer shows the restaurant bill RestBill for UserFormType 6.
        RestBill = Val(txtBillNo.Text)
        UserFormType = 6
        Dim obj As New VfrmRestViewer
        obj.Show()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
