' Handles events for a room-booking form. Day buttons combine their caption with the month and
' year combo boxes into a date in the d1 field, highlight the clicked button and refresh a
' date-filtered list. A refresh button reads the highest bill number to propose the next one, then
' resets the lists, the day buttons and five date pickers. Double-clicking a reservation row fills
' the guest text boxes and changes the reserve button's caption; an expand/back pair enlarges and
' restores the reservation panel through saved geometry fields. Every database handler shares the
' form-level connection cn and opens and closes it itself.
Imports System.Data.SqlClient
Partial Public Class HTTouristMaster

    ''' <summary>
    ''' The day is taken from the button's caption, and IntMonth, intYear, i and d1 are form fields,
    ''' so the last day picked stays in them. Val returns 0 for a caption with no leading digits.
    ''' Example: caption "5", month index 2 and year index 3 give 5 March 2010, whatever the
    ''' culture.
    ''' </summary>
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        ' SelectedIndex is zero-based, so index 0 gives month 1. With nothing selected the index
        ' is -1, IntMonth becomes 0, and DateSerial treats month 0 as December of the previous
        ' year.
        IntMonth = cmbMonth.SelectedIndex + 1
        ' The year list is taken to start at 2007, so index 0 gives 2007. An index of -1 gives
        ' 2006, which DateSerial accepts like any other year.
        intYear = cmbYear.SelectedIndex + 2007
        Me.i = Val(Me.Button17.Text)
        ' DateSerial rolls values that do not fit into the next or previous month instead of
        ' failing. For example, caption "31" with April 2010 selected gives 1 May 2010, and a day
        ' of 0 in March 2010 gives 28 February 2010.
        d1 = DateSerial(Me.intYear, IntMonth, Me.i)
        ' RefreshButton runs before the red colour is set, so the red on the clicked button is the
        ' last colour assigned in this handler.
        Me.RefreshButton()
        Me.Button17.BackColor = Color.Red
        ' The date passes both as the argument and through the d1 field, so other handlers can
        ' still read the last chosen date afterwards.
        Me.ListViewRefreshDateWise(d1)
    End Sub
    ''' <summary>
    ''' Same steps as Button17_Click. Only the button whose caption is read and which is painted red
    ''' differs.
    ''' </summary>
    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        IntMonth = cmbMonth.SelectedIndex + 1
        intYear = cmbYear.SelectedIndex + 2007
        Me.i = Val(Me.Button18.Text)
        d1 = DateSerial(Me.intYear, IntMonth, Me.i)
        Me.RefreshButton()
        Me.Button18.BackColor = Color.Red
        Me.ListViewRefreshDateWise(d1)
    End Sub
    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        IntMonth = cmbMonth.SelectedIndex + 1
        intYear = cmbYear.SelectedIndex + 2007
        Me.i = Val(Me.Button19.Text)
        d1 = DateSerial(Me.intYear, IntMonth, Me.i)
        Me.RefreshButton()
        Me.Button19.BackColor = Color.Red
        Me.ListViewRefreshDateWise(d1)
    End Sub

    ''' <summary>
    ''' As in the other day handlers, the year and month are read again on every click, so changing
    ''' a combo box has no effect until a day button is pressed.
    ''' </summary>
    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        IntMonth = cmbMonth.SelectedIndex + 1
        intYear = cmbYear.SelectedIndex + 2007
        Me.i = Val(Me.Button20.Text)
        d1 = DateSerial(Me.intYear, IntMonth, Me.i)
        Me.RefreshButton()
        Me.Button20.BackColor = Color.Red
        Me.ListViewRefreshDateWise(d1)
    End Sub
    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        IntMonth = cmbMonth.SelectedIndex + 1
        intYear = cmbYear.SelectedIndex + 2007
        Me.i = Val(Me.Button21.Text)
        d1 = DateSerial(Me.intYear, IntMonth, Me.i)
        Me.RefreshButton()
        Me.Button21.BackColor = Color.Red
        Me.ListViewRefreshDateWise(d1)
    End Sub
    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        IntMonth = cmbMonth.SelectedIndex + 1
        intYear = cmbYear.SelectedIndex + 2007
        Me.i = Val(Me.Button22.Text)
        d1 = DateSerial(Me.intYear, IntMonth, Me.i)
        Me.RefreshButton()
        Me.Button22.BackColor = Color.Red
        Me.ListViewRefreshDateWise(d1)
    End Sub
    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click
        IntMonth = cmbMonth.SelectedIndex + 1
        intYear = cmbYear.SelectedIndex + 2007
        Me.i = Val(Me.Button23.Text)
        d1 = DateSerial(Me.intYear, IntMonth, Me.i)
        Me.RefreshButton()
        Me.Button23.BackColor = Color.Red
        Me.ListViewRefreshDateWise(d1)
    End Sub

    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click
        IntMonth = cmbMonth.SelectedIndex + 1
        intYear = cmbYear.SelectedIndex + 2007
        Me.i = Val(Me.Button24.Text)
        d1 = DateSerial(Me.intYear, IntMonth, Me.i)
        Me.RefreshButton()
        Me.Button24.BackColor = Color.Red
        Me.ListViewRefreshDateWise(d1)
    End Sub
  
    ''' <summary>
    ''' Same pattern again. A button whose caption has no leading digits gives day 0, which rolls
    ''' back to the last day of the previous month as described above.
    ''' </summary>
    Private Sub Button27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button27.Click
        IntMonth = cmbMonth.SelectedIndex + 1
        intYear = cmbYear.SelectedIndex + 2007
        Me.i = Val(Me.Button27.Text)
        d1 = DateSerial(Me.intYear, IntMonth, Me.i)
        Me.RefreshButton()
        Me.Button27.BackColor = Color.Red
        Me.ListViewRefreshDateWise(d1)
    End Sub

    Private Sub Button28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button28.Click
        IntMonth = cmbMonth.SelectedIndex + 1
        intYear = cmbYear.SelectedIndex + 2007
        Me.i = Val(Me.Button28.Text)
        d1 = DateSerial(Me.intYear, IntMonth, Me.i)
        Me.RefreshButton()
        Me.Button28.BackColor = Color.Red
        Me.ListViewRefreshDateWise(d1)
    End Sub

    Private Sub Button29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button29.Click
        IntMonth = cmbMonth.SelectedIndex + 1
        intYear = cmbYear.SelectedIndex + 2007
        Me.i = Val(Me.Button29.Text)
        d1 = DateSerial(Me.intYear, IntMonth, Me.i)
        Me.RefreshButton()
        Me.Button29.BackColor = Color.Red
        Me.ListViewRefreshDateWise(d1)
    End Sub


    Private Sub Button30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button30.Click
        IntMonth = cmbMonth.SelectedIndex + 1
        intYear = cmbYear.SelectedIndex + 2007
        Me.i = Val(Me.Button30.Text)
        d1 = DateSerial(Me.intYear, IntMonth, Me.i)
        Me.RefreshButton()
        Me.Button30.BackColor = Color.Red
        Me.ListViewRefreshDateWise(d1)
    End Sub

    ''' <summary>
    ''' The last day handler shown. A caption of "31" in a shorter month moves the date into the
    ''' following month.
    ''' </summary>
    Private Sub Button31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button31.Click
        IntMonth = cmbMonth.SelectedIndex + 1
        intYear = cmbYear.SelectedIndex + 2007
        Me.i = Val(Me.Button31.Text)
        d1 = DateSerial(Me.intYear, IntMonth, Me.i)
        Me.RefreshButton()
        Me.Button31.BackColor = Color.Red
        Me.ListViewRefreshDateWise(d1)
    End Sub

    ''' <summary>
    ''' Proposes the next bill number, then resets the on-screen state: both list refreshes run
    ''' after the connection is closed, and the date pickers are reset last.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' Calling Open on a SqlConnection that is already open throws, so the shared connection is
        ' closed first if a previous handler left it open.
        If cn.State = ConnectionState.Open Then cn.Close()
        cn.Open()
        strselect = "SELECT MAX(bill_no) AS billNo  FROM billing_head"
        cmd = New SqlCommand(strselect, cn)
        ' MAX returns exactly one row, so the loop body runs once.
        dr1 = cmd.ExecuteReader(CommandBehavior.Default)
        While dr1.Read
            ' On an empty billing_head table MAX yields NULL, and numbering starts at 1.
            If IsDBNull(dr1.Item(0)) Then
                txtlastbillno.Text = 1
            Else
                ' Val turns the stored maximum into a number before adding one, e.g. a maximum of
                ' 41 shows 42. The integer is converted to text when assigned.
                txtlastbillno.Text = Val(dr1.Item(0)) + 1
            End If
        End While
        ' Closing the connection also ends the open reader, so dr1 is not used after this point.
        cn.Close()
        Me.RefreshListView1()
        Me.RefreshButton()
       
        ' All five pickers are set to the current date and time, so any earlier date the user
        ' picked is discarded.
        DateTimePicker1.Value = Now
        DateTimePicker2.Value = Now
        DateTimePicker3.Value = Now
        DateTimePicker4.Value = Now
        DateTimePicker5.Value = Now
      
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Loads one Reserve row, chosen by the id in the first column of the selected ListView3 item,
    ''' into the guest fields.
    ''' </summary>
    Private Sub ListView3_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView3.DoubleClick
        Dim id As Integer
        ' With no row selected, Item(0) throws; text that cannot be converted to an Integer also
        ' throws. In both cases the message box appears and nothing is loaded.
        Try
            id = ListView3.SelectedItems.Item(0).Text
        Catch ex As Exception
            MsgBox("Try Again")
            Exit Sub
        End Try
        If cn.State = ConnectionState.Open Then cn.Close()
        cn.Open()
        ' The id is an Integer, so the text joined into the query is always a plain number.
        cmd2 = New SqlCommand("select * from Reserve where id = " & id, cn)
        dr2 = cmd2.ExecuteReader
        While dr2.Read
            ' IIf evaluates both branches before choosing, so each column is read even when it is
            ' NULL. Only the chosen value reaches the text box.
            txtName.Text = IIf(IsDBNull(dr2.Item("party_name")), "", dr2.Item("party_name"))
            txtAdd.Text = IIf(IsDBNull(dr2.Item("Address")), "", dr2.Item("Address"))
            txtCity.Text = IIf(IsDBNull(dr2.Item("city")), "", dr2.Item("city"))
            txtDist.Text = IIf(IsDBNull(dr2.Item("state")), "", dr2.Item("state"))
            ' NULL numeric-looking columns (pin, phone, noday, mobile) show 0, while NULL text
            ' columns show an empty string.
            txtPin.Text = IIf(IsDBNull(dr2.Item("pin")), 0, dr2.Item("pin"))
            txtPhone.Text = IIf(IsDBNull(dr2.Item("phone")), 0, dr2.Item("phone"))
            txtProfe.Text = IIf(IsDBNull(dr2.Item("profession")), "", dr2.Item("profession"))
            ' The noday column fills txtId, so that box shows this column and not the row's id.
            txtId.Text = IIf(IsDBNull(dr2.Item("noday")), 0, dr2.Item("noday"))
            txtnationality.Text = IIf(IsDBNull(dr2.Item("Nationality")), "", dr2.Item("Nationality"))
            txtMobile.Text = IIf(IsDBNull(dr2.Item("mobile")), 0, dr2.Item("mobile"))
            txtFrom.Text = IIf(IsDBNull(dr2.Item("commingFrom")), "", dr2.Item("commingFrom"))
            txtPOV.Text = IIf(IsDBNull(dr2.Item("porposeOfVisite")), "", dr2.Item("porposeOfVisite"))
            txtMale.Text = IIf(IsDBNull(dr2.Item("Male")), "", dr2.Item("Male"))
            txtFemale.Text = IIf(IsDBNull(dr2.Item("Female")), "", dr2.Item("Female"))
            txtChild.Text = IIf(IsDBNull(dr2.Item("Child")), "", dr2.Item("Child"))
            txtamount.Text = IIf(IsDBNull(dr2.Item("Amount")), "", dr2.Item("Amount"))
            txtcheckno.Text = IIf(IsDBNull(dr2.Item("CheckNo")), "", dr2.Item("CheckNo"))
        End While
        ' The caption changes even when no row matched the id, in which case the text boxes keep
        ' their earlier values. ListView1_Click sets it back to "Reserve".
        btnReserv.Text = "Re-Reserve"
        cn.Close()

    End Sub

    ''' <summary>
    ''' Saves the current size and position of grpReseve and ListView3 in form fields, then
    ''' stretches both from the top-left corner and shows the back button.
    ''' </summary>
    Private Sub btnExpand1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExpand1.Click 'Expand Button of Reserve Tab
        ' These eight fields are the only record of the normal layout. btnBack1_Click restores
        ' from them, so each Expand overwrites what Back will return to.
        gh1 = grpReseve.Height
        gw1 = grpReseve.Width
        lh1 = ListView3.Height
        lw1 = ListView3.Width
        gtop = grpReseve.Top
        gleft = grpReseve.Left
        ltop = ListView3.Top
        lleft = ListView3.Left
        grpReseve.Top = 0
        grpReseve.Left = 0
        ListView3.Top = 0
        ListView3.Left = 0
        ' The group is 24 pixels taller than the list (624 against 600), leaving a strip below the
        ' list for the back button.
        grpReseve.Width = 920
        grpReseve.Height = 624
        ListView3.Width = 920
        ListView3.Height = 600
        grpReseve.BringToFront()
        ListView3.BringToFront()
        ' Top 600 places the back button right at the list's bottom edge, inside the 24-pixel
        ' strip of the group.
        btnBack1.Top = 600
        btnBack1.Left = 856
        btnBack1.Visible = True
        btnBack1.BringToFront()
    End Sub

    ''' <summary>
    ''' Puts the group and list back to the geometry saved by the most recent expand. Before any
    ''' expand these fields hold whatever values they were initialised with.
    ''' </summary>
    Private Sub btnBack1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack1.Click     'Back Button of Reserve Tab
        grpReseve.Top = gtop
        grpReseve.Left = gleft
        grpReseve.Width = gw1
        grpReseve.Height = gh1

        ListView3.Width = lw1
        ListView3.Height = lh1
        ListView3.Top = ltop
        ListView3.Left = lleft
        grpReseve.BringToFront()
        ListView3.BringToFront()
       
        ' The back button is hidden again, and btnExpand1 is raised so it is not left behind the
        ' restored panel.
        btnBack1.Visible = False
        btnExpand1.BringToFront()
    End Sub

    ''' <summary>
    ''' The hover handlers below follow one pattern: MouseMove paints a button red on every movement
    ''' over it, and MouseLeave paints it gray when the pointer leaves.
    ''' </summary>
    Private Sub btnBookRoom_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBookRoom.MouseLeave
        btnBookRoom.BackColor = Color.Gray
    End Sub

    ''' <summary>
    ''' MouseMove fires repeatedly while the pointer moves, so the same red is assigned many times;
    ''' after leaving, the button stays gray until the pointer moves over it again.
    ''' </summary>
    Private Sub btnBookRoom_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnBookRoom.MouseMove
        btnBookRoom.BackColor = Color.Red
    End Sub

    Private Sub bntDeposit_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles bntDeposit.MouseLeave
        bntDeposit.BackColor = Color.Gray
    End Sub

    Private Sub bntDeposit_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles bntDeposit.MouseMove
        bntDeposit.BackColor = Color.Red
    End Sub

    Private Sub btnBill_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBill.MouseLeave
        btnBill.BackColor = Color.Gray
    End Sub

    Private Sub btnBill_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnBill.MouseMove
        btnBill.BackColor = Color.Red
    End Sub

    Private Sub btnCheckIn_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCheckIn.MouseLeave
        btnCheckIn.BackColor = Color.Gray
    End Sub


    Private Sub btnCheckIn_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnCheckIn.MouseMove
        btnCheckIn.BackColor = Color.Red
    End Sub

    Private Sub btnCheckOut_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCheckOut.MouseLeave
        btnCheckOut.BackColor = Color.Gray
    End Sub

    Private Sub btnCheckOut_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnCheckOut.MouseMove
        btnCheckOut.BackColor = Color.Red
    End Sub

    ''' <summary>
    ''' The close button gets the same hover colours, in addition to its Click handler that closes
    ''' the form.
    ''' </summary>
    Private Sub btnClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.MouseLeave
        btnClose.BackColor = Color.Gray

    End Sub

    Private Sub btnClose_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnClose.MouseMove
        btnClose.BackColor = Color.Red
    End Sub

    Private Sub btnExtraBed_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExtraBed.MouseLeave
        btnExtraBed.BackColor = Color.Gray
    End Sub

    Private Sub btnExtraBed_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnExtraBed.MouseMove
        btnExtraBed.BackColor = Color.Red
    End Sub

    Private Sub btnExtraCharge_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExtraCharge.MouseLeave
        btnExtraCharge.BackColor = Color.Gray
    End Sub

    Private Sub btnExtraCharge_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnExtraCharge.MouseMove
        btnExtraCharge.BackColor = Color.Red
    End Sub


    Private Sub btnReserv_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReserv.MouseLeave
        btnReserv.BackColor = Color.Gray
    End Sub


    Private Sub btnReserv_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnReserv.MouseMove
        btnReserv.BackColor = Color.Red
    End Sub

    Private Sub btnUpdate_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUpdate.MouseLeave
        btnUpdate.BackColor = Color.Gray
    End Sub

    Private Sub btnUpdate_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnUpdate.MouseMove
        btnUpdate.BackColor = Color.Red
    End Sub

    Private Sub btnRoomChange_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRoomChange.MouseLeave
        btnRoomChange.BackColor = Color.Gray
    End Sub

    Private Sub btnRoomChange_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnRoomChange.MouseMove
        btnRoomChange.BackColor = Color.Red
    End Sub


    ''' <summary>
    ''' The refresh button's hover colours are separate from the work done by btnRefresh_Click.
    ''' </summary>
    Private Sub btnRefresh_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRefresh.MouseLeave
        btnRefresh.BackColor = Color.Gray
    End Sub

    Private Sub btnRefresh_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnRefresh.MouseMove
        btnRefresh.BackColor = Color.Red
    End Sub

    Private Sub btnallote_same_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnallote_same.MouseLeave
        btnallote_same.BackColor = Color.Gray
    End Sub

    Private Sub btnallote_same_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnallote_same.MouseMove
        btnallote_same.BackColor = Color.Red
    End Sub

    Private Sub btnCancelReserve_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelReserve.MouseLeave
        btnCancelReserve.BackColor = Color.Gray
    End Sub

    Private Sub btnCancelReserve_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnCancelReserve.MouseMove
        btnCancelReserve.BackColor = Color.Red
    End Sub

    Private Sub btnDetailRefresh_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDetailRefresh.MouseLeave
        btnDetailRefresh.BackColor = Color.Gray
    End Sub

    Private Sub btnDetailRefresh_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnDetailRefresh.MouseMove
        btnDetailRefresh.BackColor = Color.Red
    End Sub

    Private Sub btnExpand_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExpand.MouseLeave
        btnExpand.BackColor = Color.Gray
    End Sub

    Private Sub btnExpand_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnExpand.MouseMove
        btnExpand.BackColor = Color.Red
    End Sub

    Private Sub btnExpand1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExpand1.MouseLeave
        btnExpand1.BackColor = Color.Gray
    End Sub
    Private Sub btnExpand1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnExpand1.MouseMove
        btnExpand1.BackColor = Color.Red
    End Sub

    ''' <summary>
    ''' Lays GroupBox6 over ListView1's top-left corner and brings it to the front before showing
    ''' it, so it covers the list instead of opening at its designed position.
    ''' </summary>
    Private Sub btnIconInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIconInfo.Click
        GroupBox6.Top = ListView1.Top
        GroupBox6.Left = ListView1.Left
        GroupBox6.BringToFront()
        GroupBox6.Visible = True
    End Sub

    ''' <summary>
    ''' Only hides the panel. Its position stays where btnIconInfo_Click last moved it.
    ''' </summary>
    Private Sub Button33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button33.Click
        GroupBox6.Visible = False
    End Sub

    Private Sub btnIconInfo_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIconInfo.MouseLeave
        btnIconInfo.BackColor = Color.Gray
    End Sub

    Private Sub btnIconInfo_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnIconInfo.MouseMove
        btnIconInfo.BackColor = Color.Red
    End Sub

    ''' <summary>
    ''' A plain click on ListView1 resets the caption that ListView3_DoubleClick changes, so the
    ''' caption tells which list was used last.
    ''' </summary>
    Private Sub ListView1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.Click
        btnReserv.Text = "Reserve"
    End Sub


    Private Sub btnMDeposite_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMDeposite.MouseLeave
        btnMDeposite.BackColor = Color.Gray
    End Sub

    Private Sub btnMDeposite_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnMDeposite.MouseMove
        btnMDeposite.BackColor = Color.Red
    End Sub

    Private Sub btnMCheckOut_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMCheckOut.MouseLeave
        btnMCheckOut.BackColor = Color.Gray
    End Sub

    Private Sub btnMCheckOut_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnMCheckOut.MouseMove
        btnMCheckOut.BackColor = Color.Red
    End Sub

    Private Sub btnPhoto_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPhoto.MouseLeave
        btnPhoto.BackColor = Color.Gray
    End Sub

    Private Sub btnPhoto_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnPhoto.MouseMove
        btnPhoto.BackColor = Color.Red
    End Sub

    Private Sub btnSing_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSing.MouseLeave
        btnSing.BackColor = Color.Gray
    End Sub

    Private Sub btnSing_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnSing.MouseMove
        btnSing.BackColor = Color.Red
    End Sub

    ''' <summary>
    ''' Opens the reservation viewer after setting the shared UserFormType value.
    ''' </summary>
    Private Sub btnReceiptR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReceiptR.Click
        ' UserFormType is assigned before the viewer is created, so it already holds 4 when the
        ' viewer starts.
        UserFormType = 4

        Dim frm As New frmReservcationViewer()
        ' Show is modeless: the handler returns at once, and each click opens another viewer
        ' window.
        frm.Show()
    End Sub
End Class
