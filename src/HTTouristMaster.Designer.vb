Partial Class HTTouristMaster
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents Button22 As System.Windows.Forms.Button
    Friend WithEvents Button23 As System.Windows.Forms.Button
    Friend WithEvents Button24 As System.Windows.Forms.Button
    Friend WithEvents Button25 As System.Windows.Forms.Button
    Friend WithEvents Button26 As System.Windows.Forms.Button
    Friend WithEvents Button27 As System.Windows.Forms.Button
    Friend WithEvents Button28 As System.Windows.Forms.Button
    Friend WithEvents Button29 As System.Windows.Forms.Button
    Friend WithEvents Button30 As System.Windows.Forms.Button
    Friend WithEvents Button31 As System.Windows.Forms.Button
    Friend WithEvents cmbYear As System.Windows.Forms.ComboBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnExpand1 As System.Windows.Forms.Button
    Friend WithEvents btnBack1 As System.Windows.Forms.Button
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents btnExpand As System.Windows.Forms.Button
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Button33 As System.Windows.Forms.Button
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents btnIconInfo As System.Windows.Forms.Button
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtamount As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents txtcheckno As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents txtlastbillno As System.Windows.Forms.TextBox

    'This method is required by the Windows Form Designer.
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(HTTouristMaster))
        Me.components = New System.ComponentModel.Container
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.txtOldCustomer = New System.Windows.Forms.TextBox
        Me.btnShow = New System.Windows.Forms.Button
        Me.cmbOldCustomer = New System.Windows.Forms.ComboBox
        Me.ListView5 = New System.Windows.Forms.ListView
        Me.btnOkOldCustomer = New System.Windows.Forms.Button
        Me.BTnCancelOldGuest = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Button33 = New System.Windows.Forms.Button
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.btnIconInfo = New System.Windows.Forms.Button
        Me.btnExpand = New System.Windows.Forms.Button
        Me.btnBack = New System.Windows.Forms.Button
        Me.grpRoomPosition = New System.Windows.Forms.GroupBox
        Me.cmbMonth = New System.Windows.Forms.ComboBox
        Me.cmbYear = New System.Windows.Forms.ComboBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.Button9 = New System.Windows.Forms.Button
        Me.Button10 = New System.Windows.Forms.Button
        Me.Button11 = New System.Windows.Forms.Button
        Me.Button12 = New System.Windows.Forms.Button
        Me.Button13 = New System.Windows.Forms.Button
        Me.Button14 = New System.Windows.Forms.Button
        Me.Button15 = New System.Windows.Forms.Button
        Me.Button16 = New System.Windows.Forms.Button
        Me.Button17 = New System.Windows.Forms.Button
        Me.Button18 = New System.Windows.Forms.Button
        Me.Button19 = New System.Windows.Forms.Button
        Me.Button20 = New System.Windows.Forms.Button
        Me.Button21 = New System.Windows.Forms.Button
        Me.Button22 = New System.Windows.Forms.Button
        Me.Button23 = New System.Windows.Forms.Button
        Me.Button24 = New System.Windows.Forms.Button
        Me.Button25 = New System.Windows.Forms.Button
        Me.Button26 = New System.Windows.Forms.Button
        Me.Button27 = New System.Windows.Forms.Button
        Me.Button28 = New System.Windows.Forms.Button
        Me.Button29 = New System.Windows.Forms.Button
        Me.Button30 = New System.Windows.Forms.Button
        Me.Button31 = New System.Windows.Forms.Button
        Me.grpReseve = New System.Windows.Forms.GroupBox
        Me.DateTimePicker4 = New System.Windows.Forms.DateTimePicker
        Me.DateTimePicker5 = New System.Windows.Forms.DateTimePicker
        Me.btnExpand1 = New System.Windows.Forms.Button
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtamount = New System.Windows.Forms.TextBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.txtcheckno = New System.Windows.Forms.TextBox
        Me.btnReserv = New System.Windows.Forms.Button
        Me.btnCancelReserve = New System.Windows.Forms.Button
        Me.btnReceiptR = New System.Windows.Forms.Button
        Me.ListView3 = New System.Windows.Forms.ListView
        Me.btnBack1 = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.txtname1 = New System.Windows.Forms.TextBox
        Me.Label50 = New System.Windows.Forms.Label
        Me.cmbGender = New System.Windows.Forms.ComboBox
        Me.Label51 = New System.Windows.Forms.Label
        Me.txtAge = New System.Windows.Forms.TextBox
        Me.btnok1 = New System.Windows.Forms.Button
        Me.btncancel1 = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtRoomName = New System.Windows.Forms.Label
        Me.chkOldCustomer = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtAdd = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtCity = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtDist = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtPin = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtPhone = New System.Windows.Forms.TextBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.txtMobile = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtProfe = New System.Windows.Forms.TextBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.txtnationality = New System.Windows.Forms.TextBox
        Me.Label47 = New System.Windows.Forms.Label
        Me.txtFrom = New System.Windows.Forms.TextBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.txtPOV = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtId = New System.Windows.Forms.TextBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.txtTotalPerson = New System.Windows.Forms.TextBox
        Me.btnOk = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.ListView4 = New System.Windows.Forms.ListView
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtMale = New System.Windows.Forms.Label
        Me.txtFemale = New System.Windows.Forms.Label
        Me.txtChild = New System.Windows.Forms.Label
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnEdit = New System.Windows.Forms.Button
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtBillNo = New System.Windows.Forms.TextBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.txtlastbillno = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtTouristId = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.TextBox10 = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.TextBox15 = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtExtraBed = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker
        Me.Label12 = New System.Windows.Forms.Label
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker
        Me.Label13 = New System.Windows.Forms.Label
        Me.DateTimePicker3 = New System.Windows.Forms.DateTimePicker
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.picPhoto = New System.Windows.Forms.PictureBox
        Me.picSing = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.btnPhoto = New System.Windows.Forms.Button
        Me.btnSing = New System.Windows.Forms.Button
        Me.lblPhotoPath = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.ListView2 = New System.Windows.Forms.ListView
        Me.Label16 = New System.Windows.Forms.Label
        Me.LblDeposite = New System.Windows.Forms.Label
        Me.btnDetailRefresh = New System.Windows.Forms.Button
        Me.btnBookRoom = New System.Windows.Forms.Button
        Me.btnCheckIn = New System.Windows.Forms.Button
        Me.bntDeposit = New System.Windows.Forms.Button
        Me.btnMDeposite = New System.Windows.Forms.Button
        Me.btnBill = New System.Windows.Forms.Button
        Me.btnExtraBed = New System.Windows.Forms.Button
        Me.btnExtraCharge = New System.Windows.Forms.Button
        Me.btnRoomService = New System.Windows.Forms.Button
        Me.btnRoomChange = New System.Windows.Forms.Button
        Me.btnallote_same = New System.Windows.Forms.Button
        Me.btnCheckOut = New System.Windows.Forms.Button
        Me.btnMCheckOut = New System.Windows.Forms.Button
        Me.btnRefresh = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnUpdate = New System.Windows.Forms.Button
        Me.Name1 = New System.Windows.Forms.ColumnHeader
        Me.Gender1 = New System.Windows.Forms.ColumnHeader
        Me.Age1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.grpRoomPosition.SuspendLayout()
        Me.grpReseve.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox9
        '
        Me.GroupBox9.BackColor = System.Drawing.Color.Silver
        Me.GroupBox9.Controls.Add(Me.txtOldCustomer)
        Me.GroupBox9.Controls.Add(Me.btnShow)
        Me.GroupBox9.Controls.Add(Me.cmbOldCustomer)
        Me.GroupBox9.Controls.Add(Me.ListView5)
        Me.GroupBox9.Controls.Add(Me.btnOkOldCustomer)
        Me.GroupBox9.Controls.Add(Me.BTnCancelOldGuest)
        Me.GroupBox9.Location = New System.Drawing.Point(378, 40)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(380, 258)
        Me.GroupBox9.TabIndex = 0
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Earlier Guest - type the start of the name, Find, then pick"
        Me.GroupBox9.Visible = False
        '
        'txtOldCustomer
        '
        Me.txtOldCustomer.BackColor = System.Drawing.Color.White
        Me.txtOldCustomer.Location = New System.Drawing.Point(8, 20)
        Me.txtOldCustomer.Name = "txtOldCustomer"
        Me.txtOldCustomer.Size = New System.Drawing.Size(200, 20)
        Me.txtOldCustomer.TabIndex = 0
        Me.txtOldCustomer.Text = ""
        '
        'btnShow
        '
        Me.btnShow.BackColor = System.Drawing.Color.Gray
        Me.btnShow.ForeColor = System.Drawing.Color.Lime
        Me.btnShow.Location = New System.Drawing.Point(214, 18)
        Me.btnShow.Name = "btnShow"
        Me.btnShow.Size = New System.Drawing.Size(80, 24)
        Me.btnShow.TabIndex = 1
        Me.btnShow.Text = "Find"
        '
        'cmbOldCustomer
        '
        Me.cmbOldCustomer.Location = New System.Drawing.Point(8, 48)
        Me.cmbOldCustomer.Name = "cmbOldCustomer"
        Me.cmbOldCustomer.Size = New System.Drawing.Size(364, 21)
        Me.cmbOldCustomer.TabIndex = 2
        '
        'ListView5
        '
        Me.ListView5.BackColor = System.Drawing.Color.White
        Me.ListView5.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10})
        Me.ListView5.FullRowSelect = True
        Me.ListView5.GridLines = True
        Me.ListView5.HideSelection = False
        Me.ListView5.Location = New System.Drawing.Point(8, 76)
        Me.ListView5.MultiSelect = False
        Me.ListView5.Name = "ListView5"
        Me.ListView5.Size = New System.Drawing.Size(364, 140)
        Me.ListView5.TabIndex = 3
        Me.ListView5.View = System.Windows.Forms.View.Details
        '
        'btnOkOldCustomer
        '
        Me.btnOkOldCustomer.BackColor = System.Drawing.Color.Gray
        Me.btnOkOldCustomer.ForeColor = System.Drawing.Color.Lime
        Me.btnOkOldCustomer.Location = New System.Drawing.Point(204, 224)
        Me.btnOkOldCustomer.Name = "btnOkOldCustomer"
        Me.btnOkOldCustomer.Size = New System.Drawing.Size(80, 26)
        Me.btnOkOldCustomer.TabIndex = 4
        Me.btnOkOldCustomer.Text = "OK"
        '
        'BTnCancelOldGuest
        '
        Me.BTnCancelOldGuest.BackColor = System.Drawing.Color.Gray
        Me.BTnCancelOldGuest.ForeColor = System.Drawing.Color.Lime
        Me.BTnCancelOldGuest.Location = New System.Drawing.Point(292, 224)
        Me.BTnCancelOldGuest.Name = "BTnCancelOldGuest"
        Me.BTnCancelOldGuest.Size = New System.Drawing.Size(80, 26)
        Me.BTnCancelOldGuest.TabIndex = 5
        Me.BTnCancelOldGuest.Text = "Cancel"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBox6)
        Me.GroupBox1.Controls.Add(Me.ListView1)
        Me.GroupBox1.Controls.Add(Me.btnIconInfo)
        Me.GroupBox1.Controls.Add(Me.btnExpand)
        Me.GroupBox1.Controls.Add(Me.btnBack)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(370, 300)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = ""
        '
        'GroupBox6
        '
        Me.GroupBox6.BackColor = System.Drawing.Color.Silver
        Me.GroupBox6.Controls.Add(Me.Label24)
        Me.GroupBox6.Controls.Add(Me.Label25)
        Me.GroupBox6.Controls.Add(Me.Label26)
        Me.GroupBox6.Controls.Add(Me.Label27)
        Me.GroupBox6.Controls.Add(Me.Label28)
        Me.GroupBox6.Controls.Add(Me.Label29)
        Me.GroupBox6.Controls.Add(Me.Label30)
        Me.GroupBox6.Controls.Add(Me.Label31)
        Me.GroupBox6.Controls.Add(Me.Label32)
        Me.GroupBox6.Controls.Add(Me.Label33)
        Me.GroupBox6.Controls.Add(Me.Label34)
        Me.GroupBox6.Controls.Add(Me.Label35)
        Me.GroupBox6.Controls.Add(Me.Label36)
        Me.GroupBox6.Controls.Add(Me.Label37)
        Me.GroupBox6.Controls.Add(Me.Label38)
        Me.GroupBox6.Controls.Add(Me.Label39)
        Me.GroupBox6.Controls.Add(Me.Label40)
        Me.GroupBox6.Controls.Add(Me.Label41)
        Me.GroupBox6.Controls.Add(Me.Button33)
        Me.GroupBox6.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(300, 178)
        Me.GroupBox6.TabIndex = 0
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Room Icons"
        Me.GroupBox6.Visible = False
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(8, 16)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(140, 20)
        Me.Label24.TabIndex = 0
        Me.Label24.Text = "Occupied / Reserved"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(152, 16)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(140, 20)
        Me.Label25.TabIndex = 1
        Me.Label25.Text = "Vacant"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label26
        '
        Me.Label26.ImageIndex = 0
        Me.Label26.ImageList = Me.ImageList1
        Me.Label26.Location = New System.Drawing.Point(8, 38)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(24, 24)
        Me.Label26.TabIndex = 2
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(36, 40)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(112, 20)
        Me.Label27.TabIndex = 3
        Me.Label27.Text = "AC and TV"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label28
        '
        Me.Label28.ImageIndex = 4
        Me.Label28.ImageList = Me.ImageList1
        Me.Label28.Location = New System.Drawing.Point(8, 66)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(24, 24)
        Me.Label28.TabIndex = 4
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(36, 68)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(112, 20)
        Me.Label29.TabIndex = 5
        Me.Label29.Text = "TV"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label30
        '
        Me.Label30.ImageIndex = 7
        Me.Label30.ImageList = Me.ImageList1
        Me.Label30.Location = New System.Drawing.Point(8, 94)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(24, 24)
        Me.Label30.TabIndex = 6
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(36, 96)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(112, 20)
        Me.Label31.TabIndex = 7
        Me.Label31.Text = "Gizzer (day view)"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label32
        '
        Me.Label32.ImageIndex = 1
        Me.Label32.ImageList = Me.ImageList1
        Me.Label32.Location = New System.Drawing.Point(8, 122)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(24, 24)
        Me.Label32.TabIndex = 8
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(36, 124)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(112, 20)
        Me.Label33.TabIndex = 9
        Me.Label33.Text = "Plain"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label34
        '
        Me.Label34.ImageIndex = 2
        Me.Label34.ImageList = Me.ImageList1
        Me.Label34.Location = New System.Drawing.Point(152, 38)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(24, 24)
        Me.Label34.TabIndex = 10
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(180, 40)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(112, 20)
        Me.Label35.TabIndex = 11
        Me.Label35.Text = "AC and TV"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label36
        '
        Me.Label36.ImageIndex = 5
        Me.Label36.ImageList = Me.ImageList1
        Me.Label36.Location = New System.Drawing.Point(152, 66)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(24, 24)
        Me.Label36.TabIndex = 12
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(180, 68)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(112, 20)
        Me.Label37.TabIndex = 13
        Me.Label37.Text = "TV"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label38
        '
        Me.Label38.ImageIndex = 6
        Me.Label38.ImageList = Me.ImageList1
        Me.Label38.Location = New System.Drawing.Point(152, 94)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(24, 24)
        Me.Label38.TabIndex = 14
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(180, 96)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(112, 20)
        Me.Label39.TabIndex = 15
        Me.Label39.Text = "Gizzer (day view)"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label40
        '
        Me.Label40.ImageIndex = 3
        Me.Label40.ImageList = Me.ImageList1
        Me.Label40.Location = New System.Drawing.Point(152, 122)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(24, 24)
        Me.Label40.TabIndex = 16
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(180, 124)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(112, 20)
        Me.Label41.TabIndex = 17
        Me.Label41.Text = "Plain"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button33
        '
        Me.Button33.BackColor = System.Drawing.Color.Gray
        Me.Button33.ForeColor = System.Drawing.Color.Lime
        Me.Button33.Location = New System.Drawing.Point(220, 148)
        Me.Button33.Name = "Button33"
        Me.Button33.Size = New System.Drawing.Size(72, 24)
        Me.Button33.TabIndex = 18
        Me.Button33.Text = "Close"
        '
        'ListView1
        '
        Me.ListView1.BackColor = System.Drawing.Color.White
        Me.ListView1.ContextMenu = Me.ContextMenu1
        Me.ListView1.FullRowSelect = True
        Me.ListView1.GridLines = True
        Me.ListView1.HideSelection = False
        Me.ListView1.LargeImageList = Me.ImageList1
        Me.ListView1.Location = New System.Drawing.Point(0, 0)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(370, 270)
        Me.ListView1.TabIndex = 1
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'btnIconInfo
        '
        Me.btnIconInfo.BackColor = System.Drawing.Color.Gray
        Me.btnIconInfo.ForeColor = System.Drawing.Color.Lime
        Me.btnIconInfo.Location = New System.Drawing.Point(6, 273)
        Me.btnIconInfo.Name = "btnIconInfo"
        Me.btnIconInfo.Size = New System.Drawing.Size(80, 24)
        Me.btnIconInfo.TabIndex = 2
        Me.btnIconInfo.Text = "Icon Info"
        '
        'btnExpand
        '
        Me.btnExpand.BackColor = System.Drawing.Color.Gray
        Me.btnExpand.ForeColor = System.Drawing.Color.Lime
        Me.btnExpand.Location = New System.Drawing.Point(284, 273)
        Me.btnExpand.Name = "btnExpand"
        Me.btnExpand.Size = New System.Drawing.Size(80, 24)
        Me.btnExpand.TabIndex = 3
        Me.btnExpand.Text = "Expand"
        '
        'btnBack
        '
        Me.btnBack.BackColor = System.Drawing.Color.Gray
        Me.btnBack.ForeColor = System.Drawing.Color.Lime
        Me.btnBack.Location = New System.Drawing.Point(856, 600)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(64, 24)
        Me.btnBack.TabIndex = 4
        Me.btnBack.Text = "Back"
        Me.btnBack.Visible = False
        '
        'grpRoomPosition
        '
        Me.grpRoomPosition.Controls.Add(Me.cmbMonth)
        Me.grpRoomPosition.Controls.Add(Me.cmbYear)
        Me.grpRoomPosition.Controls.Add(Me.Button1)
        Me.grpRoomPosition.Controls.Add(Me.Button2)
        Me.grpRoomPosition.Controls.Add(Me.Button3)
        Me.grpRoomPosition.Controls.Add(Me.Button4)
        Me.grpRoomPosition.Controls.Add(Me.Button5)
        Me.grpRoomPosition.Controls.Add(Me.Button6)
        Me.grpRoomPosition.Controls.Add(Me.Button7)
        Me.grpRoomPosition.Controls.Add(Me.Button8)
        Me.grpRoomPosition.Controls.Add(Me.Button9)
        Me.grpRoomPosition.Controls.Add(Me.Button10)
        Me.grpRoomPosition.Controls.Add(Me.Button11)
        Me.grpRoomPosition.Controls.Add(Me.Button12)
        Me.grpRoomPosition.Controls.Add(Me.Button13)
        Me.grpRoomPosition.Controls.Add(Me.Button14)
        Me.grpRoomPosition.Controls.Add(Me.Button15)
        Me.grpRoomPosition.Controls.Add(Me.Button16)
        Me.grpRoomPosition.Controls.Add(Me.Button17)
        Me.grpRoomPosition.Controls.Add(Me.Button18)
        Me.grpRoomPosition.Controls.Add(Me.Button19)
        Me.grpRoomPosition.Controls.Add(Me.Button20)
        Me.grpRoomPosition.Controls.Add(Me.Button21)
        Me.grpRoomPosition.Controls.Add(Me.Button22)
        Me.grpRoomPosition.Controls.Add(Me.Button23)
        Me.grpRoomPosition.Controls.Add(Me.Button24)
        Me.grpRoomPosition.Controls.Add(Me.Button25)
        Me.grpRoomPosition.Controls.Add(Me.Button26)
        Me.grpRoomPosition.Controls.Add(Me.Button27)
        Me.grpRoomPosition.Controls.Add(Me.Button28)
        Me.grpRoomPosition.Controls.Add(Me.Button29)
        Me.grpRoomPosition.Controls.Add(Me.Button30)
        Me.grpRoomPosition.Controls.Add(Me.Button31)
        Me.grpRoomPosition.Location = New System.Drawing.Point(4, 302)
        Me.grpRoomPosition.Name = "grpRoomPosition"
        Me.grpRoomPosition.Size = New System.Drawing.Size(370, 100)
        Me.grpRoomPosition.TabIndex = 2
        Me.grpRoomPosition.TabStop = False
        Me.grpRoomPosition.Text = "Rooms Free / Reserved On A Day"
        '
        'cmbMonth
        '
        Me.cmbMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMonth.Items.AddRange(New Object() {"January", "February", "March", "April", "May", "June", "July", "August", "September", "October", "November", "December"})
        Me.cmbMonth.Location = New System.Drawing.Point(8, 16)
        Me.cmbMonth.Name = "cmbMonth"
        Me.cmbMonth.Size = New System.Drawing.Size(120, 21)
        Me.cmbMonth.TabIndex = 0
        '
        'cmbYear
        '
        Me.cmbYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbYear.Items.AddRange(New Object() {"2007", "2008", "2009", "2010", "2011", "2012", "2013", "2014", "2015", "2016", "2017", "2018", "2019", "2020", "2021", "2022", "2023", "2024", "2025", "2026", "2027", "2028", "2029", "2030"})
        Me.cmbYear.Location = New System.Drawing.Point(134, 16)
        Me.cmbYear.Name = "cmbYear"
        Me.cmbYear.Size = New System.Drawing.Size(70, 21)
        Me.cmbYear.TabIndex = 1
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Gray
        Me.Button1.ForeColor = System.Drawing.Color.Lime
        Me.Button1.Location = New System.Drawing.Point(8, 44)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(22, 24)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "1"
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Gray
        Me.Button2.ForeColor = System.Drawing.Color.Lime
        Me.Button2.Location = New System.Drawing.Point(30, 44)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(22, 24)
        Me.Button2.TabIndex = 3
        Me.Button2.Text = "2"
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Gray
        Me.Button3.ForeColor = System.Drawing.Color.Lime
        Me.Button3.Location = New System.Drawing.Point(52, 44)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(22, 24)
        Me.Button3.TabIndex = 4
        Me.Button3.Text = "3"
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.Gray
        Me.Button4.ForeColor = System.Drawing.Color.Lime
        Me.Button4.Location = New System.Drawing.Point(74, 44)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(22, 24)
        Me.Button4.TabIndex = 5
        Me.Button4.Text = "4"
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.Gray
        Me.Button5.ForeColor = System.Drawing.Color.Lime
        Me.Button5.Location = New System.Drawing.Point(96, 44)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(22, 24)
        Me.Button5.TabIndex = 6
        Me.Button5.Text = "5"
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.Gray
        Me.Button6.ForeColor = System.Drawing.Color.Lime
        Me.Button6.Location = New System.Drawing.Point(118, 44)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(22, 24)
        Me.Button6.TabIndex = 7
        Me.Button6.Text = "6"
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.Gray
        Me.Button7.ForeColor = System.Drawing.Color.Lime
        Me.Button7.Location = New System.Drawing.Point(140, 44)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(22, 24)
        Me.Button7.TabIndex = 8
        Me.Button7.Text = "7"
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.Gray
        Me.Button8.ForeColor = System.Drawing.Color.Lime
        Me.Button8.Location = New System.Drawing.Point(162, 44)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(22, 24)
        Me.Button8.TabIndex = 9
        Me.Button8.Text = "8"
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.Gray
        Me.Button9.ForeColor = System.Drawing.Color.Lime
        Me.Button9.Location = New System.Drawing.Point(184, 44)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(22, 24)
        Me.Button9.TabIndex = 10
        Me.Button9.Text = "9"
        '
        'Button10
        '
        Me.Button10.BackColor = System.Drawing.Color.Gray
        Me.Button10.ForeColor = System.Drawing.Color.Lime
        Me.Button10.Location = New System.Drawing.Point(206, 44)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(22, 24)
        Me.Button10.TabIndex = 11
        Me.Button10.Text = "10"
        '
        'Button11
        '
        Me.Button11.BackColor = System.Drawing.Color.Gray
        Me.Button11.ForeColor = System.Drawing.Color.Lime
        Me.Button11.Location = New System.Drawing.Point(228, 44)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(22, 24)
        Me.Button11.TabIndex = 12
        Me.Button11.Text = "11"
        '
        'Button12
        '
        Me.Button12.BackColor = System.Drawing.Color.Gray
        Me.Button12.ForeColor = System.Drawing.Color.Lime
        Me.Button12.Location = New System.Drawing.Point(250, 44)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(22, 24)
        Me.Button12.TabIndex = 13
        Me.Button12.Text = "12"
        '
        'Button13
        '
        Me.Button13.BackColor = System.Drawing.Color.Gray
        Me.Button13.ForeColor = System.Drawing.Color.Lime
        Me.Button13.Location = New System.Drawing.Point(272, 44)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(22, 24)
        Me.Button13.TabIndex = 14
        Me.Button13.Text = "13"
        '
        'Button14
        '
        Me.Button14.BackColor = System.Drawing.Color.Gray
        Me.Button14.ForeColor = System.Drawing.Color.Lime
        Me.Button14.Location = New System.Drawing.Point(294, 44)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(22, 24)
        Me.Button14.TabIndex = 15
        Me.Button14.Text = "14"
        '
        'Button15
        '
        Me.Button15.BackColor = System.Drawing.Color.Gray
        Me.Button15.ForeColor = System.Drawing.Color.Lime
        Me.Button15.Location = New System.Drawing.Point(316, 44)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(22, 24)
        Me.Button15.TabIndex = 16
        Me.Button15.Text = "15"
        '
        'Button16
        '
        Me.Button16.BackColor = System.Drawing.Color.Gray
        Me.Button16.ForeColor = System.Drawing.Color.Lime
        Me.Button16.Location = New System.Drawing.Point(338, 44)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(22, 24)
        Me.Button16.TabIndex = 17
        Me.Button16.Text = "16"
        '
        'Button17
        '
        Me.Button17.BackColor = System.Drawing.Color.Gray
        Me.Button17.ForeColor = System.Drawing.Color.Lime
        Me.Button17.Location = New System.Drawing.Point(8, 70)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(22, 24)
        Me.Button17.TabIndex = 18
        Me.Button17.Text = "17"
        '
        'Button18
        '
        Me.Button18.BackColor = System.Drawing.Color.Gray
        Me.Button18.ForeColor = System.Drawing.Color.Lime
        Me.Button18.Location = New System.Drawing.Point(30, 70)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(22, 24)
        Me.Button18.TabIndex = 19
        Me.Button18.Text = "18"
        '
        'Button19
        '
        Me.Button19.BackColor = System.Drawing.Color.Gray
        Me.Button19.ForeColor = System.Drawing.Color.Lime
        Me.Button19.Location = New System.Drawing.Point(52, 70)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(22, 24)
        Me.Button19.TabIndex = 20
        Me.Button19.Text = "19"
        '
        'Button20
        '
        Me.Button20.BackColor = System.Drawing.Color.Gray
        Me.Button20.ForeColor = System.Drawing.Color.Lime
        Me.Button20.Location = New System.Drawing.Point(74, 70)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(22, 24)
        Me.Button20.TabIndex = 21
        Me.Button20.Text = "20"
        '
        'Button21
        '
        Me.Button21.BackColor = System.Drawing.Color.Gray
        Me.Button21.ForeColor = System.Drawing.Color.Lime
        Me.Button21.Location = New System.Drawing.Point(96, 70)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(22, 24)
        Me.Button21.TabIndex = 22
        Me.Button21.Text = "21"
        '
        'Button22
        '
        Me.Button22.BackColor = System.Drawing.Color.Gray
        Me.Button22.ForeColor = System.Drawing.Color.Lime
        Me.Button22.Location = New System.Drawing.Point(118, 70)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(22, 24)
        Me.Button22.TabIndex = 23
        Me.Button22.Text = "22"
        '
        'Button23
        '
        Me.Button23.BackColor = System.Drawing.Color.Gray
        Me.Button23.ForeColor = System.Drawing.Color.Lime
        Me.Button23.Location = New System.Drawing.Point(140, 70)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(22, 24)
        Me.Button23.TabIndex = 24
        Me.Button23.Text = "23"
        '
        'Button24
        '
        Me.Button24.BackColor = System.Drawing.Color.Gray
        Me.Button24.ForeColor = System.Drawing.Color.Lime
        Me.Button24.Location = New System.Drawing.Point(162, 70)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(22, 24)
        Me.Button24.TabIndex = 25
        Me.Button24.Text = "24"
        '
        'Button25
        '
        Me.Button25.BackColor = System.Drawing.Color.Gray
        Me.Button25.ForeColor = System.Drawing.Color.Lime
        Me.Button25.Location = New System.Drawing.Point(184, 70)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(22, 24)
        Me.Button25.TabIndex = 26
        Me.Button25.Text = "25"
        '
        'Button26
        '
        Me.Button26.BackColor = System.Drawing.Color.Gray
        Me.Button26.ForeColor = System.Drawing.Color.Lime
        Me.Button26.Location = New System.Drawing.Point(206, 70)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(22, 24)
        Me.Button26.TabIndex = 27
        Me.Button26.Text = "26"
        '
        'Button27
        '
        Me.Button27.BackColor = System.Drawing.Color.Gray
        Me.Button27.ForeColor = System.Drawing.Color.Lime
        Me.Button27.Location = New System.Drawing.Point(228, 70)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(22, 24)
        Me.Button27.TabIndex = 28
        Me.Button27.Text = "27"
        '
        'Button28
        '
        Me.Button28.BackColor = System.Drawing.Color.Gray
        Me.Button28.ForeColor = System.Drawing.Color.Lime
        Me.Button28.Location = New System.Drawing.Point(250, 70)
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(22, 24)
        Me.Button28.TabIndex = 29
        Me.Button28.Text = "28"
        '
        'Button29
        '
        Me.Button29.BackColor = System.Drawing.Color.Gray
        Me.Button29.ForeColor = System.Drawing.Color.Lime
        Me.Button29.Location = New System.Drawing.Point(272, 70)
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(22, 24)
        Me.Button29.TabIndex = 30
        Me.Button29.Text = "29"
        '
        'Button30
        '
        Me.Button30.BackColor = System.Drawing.Color.Gray
        Me.Button30.ForeColor = System.Drawing.Color.Lime
        Me.Button30.Location = New System.Drawing.Point(294, 70)
        Me.Button30.Name = "Button30"
        Me.Button30.Size = New System.Drawing.Size(22, 24)
        Me.Button30.TabIndex = 31
        Me.Button30.Text = "30"
        '
        'Button31
        '
        Me.Button31.BackColor = System.Drawing.Color.Gray
        Me.Button31.ForeColor = System.Drawing.Color.Lime
        Me.Button31.Location = New System.Drawing.Point(316, 70)
        Me.Button31.Name = "Button31"
        Me.Button31.Size = New System.Drawing.Size(22, 24)
        Me.Button31.TabIndex = 32
        Me.Button31.Text = "31"
        '
        'grpReseve
        '
        Me.grpReseve.Controls.Add(Me.DateTimePicker4)
        Me.grpReseve.Controls.Add(Me.DateTimePicker5)
        Me.grpReseve.Controls.Add(Me.btnExpand1)
        Me.grpReseve.Controls.Add(Me.Label20)
        Me.grpReseve.Controls.Add(Me.txtamount)
        Me.grpReseve.Controls.Add(Me.Label42)
        Me.grpReseve.Controls.Add(Me.txtcheckno)
        Me.grpReseve.Controls.Add(Me.btnReserv)
        Me.grpReseve.Controls.Add(Me.btnCancelReserve)
        Me.grpReseve.Controls.Add(Me.btnReceiptR)
        Me.grpReseve.Controls.Add(Me.ListView3)
        Me.grpReseve.Controls.Add(Me.btnBack1)
        Me.grpReseve.Location = New System.Drawing.Point(4, 404)
        Me.grpReseve.Name = "grpReseve"
        Me.grpReseve.Size = New System.Drawing.Size(370, 248)
        Me.grpReseve.TabIndex = 3
        Me.grpReseve.TabStop = False
        Me.grpReseve.Text = "Reservation (From Date - To Date)"
        '
        'DateTimePicker4
        '
        Me.DateTimePicker4.CustomFormat = "dd/MM/yyyy"
        Me.DateTimePicker4.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker4.Location = New System.Drawing.Point(8, 16)
        Me.DateTimePicker4.Name = "DateTimePicker4"
        Me.DateTimePicker4.Size = New System.Drawing.Size(110, 20)
        Me.DateTimePicker4.TabIndex = 0
        '
        'DateTimePicker5
        '
        Me.DateTimePicker5.CustomFormat = "dd/MM/yyyy"
        Me.DateTimePicker5.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker5.Location = New System.Drawing.Point(124, 16)
        Me.DateTimePicker5.Name = "DateTimePicker5"
        Me.DateTimePicker5.Size = New System.Drawing.Size(110, 20)
        Me.DateTimePicker5.TabIndex = 1
        '
        'btnExpand1
        '
        Me.btnExpand1.BackColor = System.Drawing.Color.Gray
        Me.btnExpand1.ForeColor = System.Drawing.Color.Lime
        Me.btnExpand1.Location = New System.Drawing.Point(290, 14)
        Me.btnExpand1.Name = "btnExpand1"
        Me.btnExpand1.Size = New System.Drawing.Size(72, 24)
        Me.btnExpand1.TabIndex = 2
        Me.btnExpand1.Text = "Expand"
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(8, 42)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(70, 20)
        Me.Label20.TabIndex = 3
        Me.Label20.Text = "Advance Rs."
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtamount
        '
        Me.txtamount.BackColor = System.Drawing.Color.White
        Me.txtamount.Location = New System.Drawing.Point(80, 42)
        Me.txtamount.Name = "txtamount"
        Me.txtamount.Size = New System.Drawing.Size(70, 20)
        Me.txtamount.TabIndex = 4
        Me.txtamount.Text = ""
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(156, 42)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(64, 20)
        Me.Label42.TabIndex = 5
        Me.Label42.Text = "Cheque No"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtcheckno
        '
        Me.txtcheckno.BackColor = System.Drawing.Color.White
        Me.txtcheckno.Location = New System.Drawing.Point(222, 42)
        Me.txtcheckno.Name = "txtcheckno"
        Me.txtcheckno.Size = New System.Drawing.Size(140, 20)
        Me.txtcheckno.TabIndex = 6
        Me.txtcheckno.Text = ""
        '
        'btnReserv
        '
        Me.btnReserv.BackColor = System.Drawing.Color.Gray
        Me.btnReserv.ForeColor = System.Drawing.Color.Lime
        Me.btnReserv.Location = New System.Drawing.Point(8, 68)
        Me.btnReserv.Name = "btnReserv"
        Me.btnReserv.Size = New System.Drawing.Size(80, 26)
        Me.btnReserv.TabIndex = 7
        Me.btnReserv.Text = "Reserve"
        '
        'btnCancelReserve
        '
        Me.btnCancelReserve.BackColor = System.Drawing.Color.Gray
        Me.btnCancelReserve.ForeColor = System.Drawing.Color.Lime
        Me.btnCancelReserve.Location = New System.Drawing.Point(92, 68)
        Me.btnCancelReserve.Name = "btnCancelReserve"
        Me.btnCancelReserve.Size = New System.Drawing.Size(134, 26)
        Me.btnCancelReserve.TabIndex = 8
        Me.btnCancelReserve.Text = "Cancel Reservation"
        '
        'btnReceiptR
        '
        Me.btnReceiptR.BackColor = System.Drawing.Color.Gray
        Me.btnReceiptR.ForeColor = System.Drawing.Color.Lime
        Me.btnReceiptR.Location = New System.Drawing.Point(230, 68)
        Me.btnReceiptR.Name = "btnReceiptR"
        Me.btnReceiptR.Size = New System.Drawing.Size(134, 26)
        Me.btnReceiptR.TabIndex = 9
        Me.btnReceiptR.Text = "Reservation Receipt"
        '
        'ListView3
        '
        Me.ListView3.BackColor = System.Drawing.Color.White
        Me.ListView3.FullRowSelect = True
        Me.ListView3.GridLines = True
        Me.ListView3.HideSelection = False
        Me.ListView3.Location = New System.Drawing.Point(8, 98)
        Me.ListView3.MultiSelect = False
        Me.ListView3.Name = "ListView3"
        Me.ListView3.Size = New System.Drawing.Size(354, 142)
        Me.ListView3.TabIndex = 10
        Me.ListView3.View = System.Windows.Forms.View.Details
        '
        'btnBack1
        '
        Me.btnBack1.BackColor = System.Drawing.Color.Gray
        Me.btnBack1.ForeColor = System.Drawing.Color.Lime
        Me.btnBack1.Location = New System.Drawing.Point(856, 600)
        Me.btnBack1.Name = "btnBack1"
        Me.btnBack1.Size = New System.Drawing.Size(64, 24)
        Me.btnBack1.TabIndex = 11
        Me.btnBack1.Text = "Back"
        Me.btnBack1.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.GroupBox3)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.txtRoomName)
        Me.GroupBox2.Controls.Add(Me.chkOldCustomer)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.txtName)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.txtAdd)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.txtCity)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.txtDist)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.txtPin)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.txtPhone)
        Me.GroupBox2.Controls.Add(Me.Label46)
        Me.GroupBox2.Controls.Add(Me.txtMobile)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.txtProfe)
        Me.GroupBox2.Controls.Add(Me.Label45)
        Me.GroupBox2.Controls.Add(Me.txtnationality)
        Me.GroupBox2.Controls.Add(Me.Label47)
        Me.GroupBox2.Controls.Add(Me.txtFrom)
        Me.GroupBox2.Controls.Add(Me.Label48)
        Me.GroupBox2.Controls.Add(Me.txtPOV)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.txtId)
        Me.GroupBox2.Controls.Add(Me.Label44)
        Me.GroupBox2.Controls.Add(Me.txtTotalPerson)
        Me.GroupBox2.Controls.Add(Me.btnOk)
        Me.GroupBox2.Controls.Add(Me.btnCancel)
        Me.GroupBox2.Controls.Add(Me.ListView4)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.txtMale)
        Me.GroupBox2.Controls.Add(Me.txtFemale)
        Me.GroupBox2.Controls.Add(Me.txtChild)
        Me.GroupBox2.Controls.Add(Me.btnSave)
        Me.GroupBox2.Controls.Add(Me.btnEdit)
        Me.GroupBox2.Location = New System.Drawing.Point(378, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(380, 388)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Guest"
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Silver
        Me.GroupBox3.Controls.Add(Me.Label49)
        Me.GroupBox3.Controls.Add(Me.txtname1)
        Me.GroupBox3.Controls.Add(Me.Label50)
        Me.GroupBox3.Controls.Add(Me.cmbGender)
        Me.GroupBox3.Controls.Add(Me.Label51)
        Me.GroupBox3.Controls.Add(Me.txtAge)
        Me.GroupBox3.Controls.Add(Me.btnok1)
        Me.GroupBox3.Controls.Add(Me.btncancel1)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 234)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(226, 146)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Person"
        Me.GroupBox3.Visible = False
        '
        'Label49
        '
        Me.Label49.Location = New System.Drawing.Point(8, 20)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(50, 20)
        Me.Label49.TabIndex = 0
        Me.Label49.Text = "Name"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtname1
        '
        Me.txtname1.BackColor = System.Drawing.Color.White
        Me.txtname1.Location = New System.Drawing.Point(60, 20)
        Me.txtname1.Name = "txtname1"
        Me.txtname1.Size = New System.Drawing.Size(158, 20)
        Me.txtname1.TabIndex = 1
        Me.txtname1.Text = ""
        '
        'Label50
        '
        Me.Label50.Location = New System.Drawing.Point(8, 48)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(50, 20)
        Me.Label50.TabIndex = 2
        Me.Label50.Text = "Gender"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbGender
        '
        Me.cmbGender.Items.AddRange(New Object() {"Male", "Female", "Child"})
        Me.cmbGender.Location = New System.Drawing.Point(60, 48)
        Me.cmbGender.Name = "cmbGender"
        Me.cmbGender.Size = New System.Drawing.Size(80, 21)
        Me.cmbGender.TabIndex = 3
        '
        'Label51
        '
        Me.Label51.Location = New System.Drawing.Point(146, 48)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(28, 20)
        Me.Label51.TabIndex = 4
        Me.Label51.Text = "Age"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAge
        '
        Me.txtAge.BackColor = System.Drawing.Color.White
        Me.txtAge.Location = New System.Drawing.Point(176, 48)
        Me.txtAge.Name = "txtAge"
        Me.txtAge.Size = New System.Drawing.Size(42, 20)
        Me.txtAge.TabIndex = 5
        Me.txtAge.Text = ""
        '
        'btnok1
        '
        Me.btnok1.BackColor = System.Drawing.Color.Gray
        Me.btnok1.ForeColor = System.Drawing.Color.Lime
        Me.btnok1.Location = New System.Drawing.Point(60, 84)
        Me.btnok1.Name = "btnok1"
        Me.btnok1.Size = New System.Drawing.Size(72, 26)
        Me.btnok1.TabIndex = 6
        Me.btnok1.Text = "OK"
        '
        'btncancel1
        '
        Me.btncancel1.BackColor = System.Drawing.Color.Gray
        Me.btncancel1.ForeColor = System.Drawing.Color.Lime
        Me.btncancel1.Location = New System.Drawing.Point(136, 84)
        Me.btncancel1.Name = "btncancel1"
        Me.btncancel1.Size = New System.Drawing.Size(82, 26)
        Me.btncancel1.TabIndex = 7
        Me.btncancel1.Text = "Cancel"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(8, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(84, 20)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Room"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtRoomName
        '
        Me.txtRoomName.BackColor = System.Drawing.Color.White
        Me.txtRoomName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtRoomName.Location = New System.Drawing.Point(94, 16)
        Me.txtRoomName.Name = "txtRoomName"
        Me.txtRoomName.Size = New System.Drawing.Size(92, 20)
        Me.txtRoomName.TabIndex = 2
        Me.txtRoomName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkOldCustomer
        '
        Me.chkOldCustomer.Location = New System.Drawing.Point(192, 16)
        Me.chkOldCustomer.Name = "chkOldCustomer"
        Me.chkOldCustomer.Size = New System.Drawing.Size(180, 20)
        Me.chkOldCustomer.TabIndex = 3
        Me.chkOldCustomer.Text = "Earlier Guest"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 20)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Name"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtName
        '
        Me.txtName.BackColor = System.Drawing.Color.White
        Me.txtName.Location = New System.Drawing.Point(94, 40)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(278, 20)
        Me.txtName.TabIndex = 5
        Me.txtName.Text = ""
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 20)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Address"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAdd
        '
        Me.txtAdd.BackColor = System.Drawing.Color.White
        Me.txtAdd.Location = New System.Drawing.Point(94, 64)
        Me.txtAdd.Name = "txtAdd"
        Me.txtAdd.Size = New System.Drawing.Size(278, 20)
        Me.txtAdd.TabIndex = 7
        Me.txtAdd.Text = ""
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 88)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(84, 20)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "City"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCity
        '
        Me.txtCity.BackColor = System.Drawing.Color.White
        Me.txtCity.Location = New System.Drawing.Point(94, 88)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(92, 20)
        Me.txtCity.TabIndex = 9
        Me.txtCity.Text = ""
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(192, 88)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(84, 20)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "State"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDist
        '
        Me.txtDist.BackColor = System.Drawing.Color.White
        Me.txtDist.Location = New System.Drawing.Point(278, 88)
        Me.txtDist.Name = "txtDist"
        Me.txtDist.Size = New System.Drawing.Size(94, 20)
        Me.txtDist.TabIndex = 11
        Me.txtDist.Text = ""
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 112)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(84, 20)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Pin"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPin
        '
        Me.txtPin.BackColor = System.Drawing.Color.White
        Me.txtPin.Location = New System.Drawing.Point(94, 112)
        Me.txtPin.Name = "txtPin"
        Me.txtPin.Size = New System.Drawing.Size(92, 20)
        Me.txtPin.TabIndex = 13
        Me.txtPin.Text = ""
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(192, 112)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(84, 20)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Phone"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPhone
        '
        Me.txtPhone.BackColor = System.Drawing.Color.White
        Me.txtPhone.Location = New System.Drawing.Point(278, 112)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(94, 20)
        Me.txtPhone.TabIndex = 15
        Me.txtPhone.Text = ""
        '
        'Label46
        '
        Me.Label46.Location = New System.Drawing.Point(8, 136)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(84, 20)
        Me.Label46.TabIndex = 16
        Me.Label46.Text = "Mobile"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtMobile
        '
        Me.txtMobile.BackColor = System.Drawing.Color.White
        Me.txtMobile.Location = New System.Drawing.Point(94, 136)
        Me.txtMobile.Name = "txtMobile"
        Me.txtMobile.Size = New System.Drawing.Size(92, 20)
        Me.txtMobile.TabIndex = 17
        Me.txtMobile.Text = ""
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(192, 136)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(84, 20)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "Profession"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtProfe
        '
        Me.txtProfe.BackColor = System.Drawing.Color.White
        Me.txtProfe.Location = New System.Drawing.Point(278, 136)
        Me.txtProfe.Name = "txtProfe"
        Me.txtProfe.Size = New System.Drawing.Size(94, 20)
        Me.txtProfe.TabIndex = 19
        Me.txtProfe.Text = ""
        '
        'Label45
        '
        Me.Label45.Location = New System.Drawing.Point(8, 160)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(84, 20)
        Me.Label45.TabIndex = 20
        Me.Label45.Text = "Nationality"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtnationality
        '
        Me.txtnationality.BackColor = System.Drawing.Color.White
        Me.txtnationality.Location = New System.Drawing.Point(94, 160)
        Me.txtnationality.Name = "txtnationality"
        Me.txtnationality.Size = New System.Drawing.Size(92, 20)
        Me.txtnationality.TabIndex = 21
        Me.txtnationality.Text = ""
        '
        'Label47
        '
        Me.Label47.Location = New System.Drawing.Point(192, 160)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(84, 20)
        Me.Label47.TabIndex = 22
        Me.Label47.Text = "Coming From"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtFrom
        '
        Me.txtFrom.BackColor = System.Drawing.Color.White
        Me.txtFrom.Location = New System.Drawing.Point(278, 160)
        Me.txtFrom.Name = "txtFrom"
        Me.txtFrom.Size = New System.Drawing.Size(94, 20)
        Me.txtFrom.TabIndex = 23
        Me.txtFrom.Text = ""
        '
        'Label48
        '
        Me.Label48.Location = New System.Drawing.Point(8, 184)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(84, 20)
        Me.Label48.TabIndex = 24
        Me.Label48.Text = "Purpose"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPOV
        '
        Me.txtPOV.BackColor = System.Drawing.Color.White
        Me.txtPOV.Location = New System.Drawing.Point(94, 184)
        Me.txtPOV.Name = "txtPOV"
        Me.txtPOV.Size = New System.Drawing.Size(92, 20)
        Me.txtPOV.TabIndex = 25
        Me.txtPOV.Text = ""
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(192, 184)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(84, 20)
        Me.Label8.TabIndex = 26
        Me.Label8.Text = "No. of Days"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtId
        '
        Me.txtId.BackColor = System.Drawing.Color.White
        Me.txtId.Location = New System.Drawing.Point(278, 184)
        Me.txtId.Name = "txtId"
        Me.txtId.Size = New System.Drawing.Size(94, 20)
        Me.txtId.TabIndex = 27
        Me.txtId.Text = ""
        '
        'Label44
        '
        Me.Label44.Location = New System.Drawing.Point(8, 208)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(84, 20)
        Me.Label44.TabIndex = 28
        Me.Label44.Text = "Total Persons"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTotalPerson
        '
        Me.txtTotalPerson.BackColor = System.Drawing.Color.White
        Me.txtTotalPerson.Location = New System.Drawing.Point(94, 208)
        Me.txtTotalPerson.Name = "txtTotalPerson"
        Me.txtTotalPerson.Size = New System.Drawing.Size(36, 20)
        Me.txtTotalPerson.TabIndex = 29
        Me.txtTotalPerson.Text = ""
        '
        'btnOk
        '
        Me.btnOk.BackColor = System.Drawing.Color.Gray
        Me.btnOk.ForeColor = System.Drawing.Color.Lime
        Me.btnOk.Location = New System.Drawing.Point(134, 206)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(46, 24)
        Me.btnOk.TabIndex = 30
        Me.btnOk.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.Gray
        Me.btnCancel.ForeColor = System.Drawing.Color.Lime
        Me.btnCancel.Location = New System.Drawing.Point(184, 206)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(50, 24)
        Me.btnCancel.TabIndex = 31
        Me.btnCancel.Text = "Cancel"
        '
        'ListView4
        '
        Me.ListView4.BackColor = System.Drawing.Color.White
        Me.ListView4.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Name1, Me.Gender1, Me.Age1})
        Me.ListView4.FullRowSelect = True
        Me.ListView4.GridLines = True
        Me.ListView4.HideSelection = False
        Me.ListView4.Location = New System.Drawing.Point(8, 234)
        Me.ListView4.MultiSelect = False
        Me.ListView4.Name = "ListView4"
        Me.ListView4.Size = New System.Drawing.Size(226, 146)
        Me.ListView4.TabIndex = 32
        Me.ListView4.View = System.Windows.Forms.View.Details
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(240, 234)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(132, 20)
        Me.Label18.TabIndex = 33
        Me.Label18.Text = "Male / Female / Child"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtMale
        '
        Me.txtMale.BackColor = System.Drawing.Color.White
        Me.txtMale.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtMale.Location = New System.Drawing.Point(240, 256)
        Me.txtMale.Name = "txtMale"
        Me.txtMale.Size = New System.Drawing.Size(40, 20)
        Me.txtMale.TabIndex = 34
        Me.txtMale.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtFemale
        '
        Me.txtFemale.BackColor = System.Drawing.Color.White
        Me.txtFemale.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtFemale.Location = New System.Drawing.Point(286, 256)
        Me.txtFemale.Name = "txtFemale"
        Me.txtFemale.Size = New System.Drawing.Size(40, 20)
        Me.txtFemale.TabIndex = 35
        Me.txtFemale.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtChild
        '
        Me.txtChild.BackColor = System.Drawing.Color.White
        Me.txtChild.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtChild.Location = New System.Drawing.Point(332, 256)
        Me.txtChild.Name = "txtChild"
        Me.txtChild.Size = New System.Drawing.Size(40, 20)
        Me.txtChild.TabIndex = 36
        Me.txtChild.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.Gray
        Me.btnSave.ForeColor = System.Drawing.Color.Lime
        Me.btnSave.Location = New System.Drawing.Point(240, 288)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(132, 28)
        Me.btnSave.TabIndex = 37
        Me.btnSave.Text = "Save Persons"
        '
        'btnEdit
        '
        Me.btnEdit.BackColor = System.Drawing.Color.Gray
        Me.btnEdit.Enabled = False
        Me.btnEdit.ForeColor = System.Drawing.Color.Lime
        Me.btnEdit.Location = New System.Drawing.Point(240, 322)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(132, 28)
        Me.btnEdit.TabIndex = 38
        Me.btnEdit.Text = "Update Guest"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label10)
        Me.GroupBox7.Controls.Add(Me.txtBillNo)
        Me.GroupBox7.Controls.Add(Me.Label43)
        Me.GroupBox7.Controls.Add(Me.txtlastbillno)
        Me.GroupBox7.Controls.Add(Me.Label17)
        Me.GroupBox7.Controls.Add(Me.txtTouristId)
        Me.GroupBox7.Controls.Add(Me.Label14)
        Me.GroupBox7.Controls.Add(Me.TextBox10)
        Me.GroupBox7.Controls.Add(Me.Label15)
        Me.GroupBox7.Controls.Add(Me.TextBox15)
        Me.GroupBox7.Controls.Add(Me.Label19)
        Me.GroupBox7.Controls.Add(Me.txtExtraBed)
        Me.GroupBox7.Controls.Add(Me.Label11)
        Me.GroupBox7.Controls.Add(Me.DateTimePicker1)
        Me.GroupBox7.Controls.Add(Me.Label12)
        Me.GroupBox7.Controls.Add(Me.DateTimePicker2)
        Me.GroupBox7.Controls.Add(Me.Label13)
        Me.GroupBox7.Controls.Add(Me.DateTimePicker3)
        Me.GroupBox7.Location = New System.Drawing.Point(762, 0)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(234, 236)
        Me.GroupBox7.TabIndex = 5
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Stay / Bill"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(6, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(66, 20)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Bill No"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtBillNo
        '
        Me.txtBillNo.BackColor = System.Drawing.Color.White
        Me.txtBillNo.Location = New System.Drawing.Point(74, 16)
        Me.txtBillNo.Name = "txtBillNo"
        Me.txtBillNo.Size = New System.Drawing.Size(152, 20)
        Me.txtBillNo.TabIndex = 1
        Me.txtBillNo.Text = ""
        '
        'Label43
        '
        Me.Label43.Location = New System.Drawing.Point(6, 40)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(66, 20)
        Me.Label43.TabIndex = 2
        Me.Label43.Text = "Next Bill No"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtlastbillno
        '
        Me.txtlastbillno.BackColor = System.Drawing.Color.White
        Me.txtlastbillno.Location = New System.Drawing.Point(74, 40)
        Me.txtlastbillno.Name = "txtlastbillno"
        Me.txtlastbillno.Size = New System.Drawing.Size(152, 20)
        Me.txtlastbillno.TabIndex = 3
        Me.txtlastbillno.Text = ""
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(6, 64)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(66, 20)
        Me.Label17.TabIndex = 4
        Me.Label17.Text = "Guest No"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTouristId
        '
        Me.txtTouristId.BackColor = System.Drawing.Color.White
        Me.txtTouristId.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtTouristId.Location = New System.Drawing.Point(74, 64)
        Me.txtTouristId.Name = "txtTouristId"
        Me.txtTouristId.Size = New System.Drawing.Size(152, 20)
        Me.txtTouristId.TabIndex = 5
        Me.txtTouristId.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(6, 88)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(66, 20)
        Me.Label14.TabIndex = 6
        Me.Label14.Text = "Room Id"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox10
        '
        Me.TextBox10.BackColor = System.Drawing.Color.White
        Me.TextBox10.Location = New System.Drawing.Point(74, 88)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(152, 20)
        Me.TextBox10.TabIndex = 7
        Me.TextBox10.Text = ""
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(6, 112)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(66, 20)
        Me.Label15.TabIndex = 8
        Me.Label15.Text = "Bill Id"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox15
        '
        Me.TextBox15.BackColor = System.Drawing.Color.White
        Me.TextBox15.Location = New System.Drawing.Point(74, 112)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(152, 20)
        Me.TextBox15.TabIndex = 9
        Me.TextBox15.Text = ""
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(6, 136)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(66, 20)
        Me.Label19.TabIndex = 10
        Me.Label19.Text = "Extra Bed"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtExtraBed
        '
        Me.txtExtraBed.BackColor = System.Drawing.Color.White
        Me.txtExtraBed.Location = New System.Drawing.Point(74, 136)
        Me.txtExtraBed.Name = "txtExtraBed"
        Me.txtExtraBed.Size = New System.Drawing.Size(152, 20)
        Me.txtExtraBed.TabIndex = 11
        Me.txtExtraBed.Text = ""
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(6, 160)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(66, 20)
        Me.Label11.TabIndex = 12
        Me.Label11.Text = "Check In"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.CustomFormat = "dd/MM/yyyy hh:mm tt"
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(74, 160)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(152, 20)
        Me.DateTimePicker1.TabIndex = 13
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(6, 184)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(66, 20)
        Me.Label12.TabIndex = 14
        Me.Label12.Text = "Book Upto"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.CustomFormat = "dd/MM/yyyy hh:mm tt"
        Me.DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker2.Location = New System.Drawing.Point(74, 184)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.Size = New System.Drawing.Size(152, 20)
        Me.DateTimePicker2.TabIndex = 15
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(6, 208)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(66, 20)
        Me.Label13.TabIndex = 16
        Me.Label13.Text = "Check Out"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DateTimePicker3
        '
        Me.DateTimePicker3.CustomFormat = "dd/MM/yyyy hh:mm tt"
        Me.DateTimePicker3.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker3.Location = New System.Drawing.Point(74, 208)
        Me.DateTimePicker3.Name = "DateTimePicker3"
        Me.DateTimePicker3.Size = New System.Drawing.Size(152, 20)
        Me.DateTimePicker3.TabIndex = 17
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.picPhoto)
        Me.GroupBox5.Controls.Add(Me.picSing)
        Me.GroupBox5.Controls.Add(Me.PictureBox1)
        Me.GroupBox5.Controls.Add(Me.btnPhoto)
        Me.GroupBox5.Controls.Add(Me.btnSing)
        Me.GroupBox5.Controls.Add(Me.lblPhotoPath)
        Me.GroupBox5.Location = New System.Drawing.Point(762, 238)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(234, 150)
        Me.GroupBox5.TabIndex = 6
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Photo / Signature"
        '
        'picPhoto
        '
        Me.picPhoto.BackColor = System.Drawing.Color.White
        Me.picPhoto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picPhoto.Location = New System.Drawing.Point(8, 16)
        Me.picPhoto.Name = "picPhoto"
        Me.picPhoto.Size = New System.Drawing.Size(106, 84)
        Me.picPhoto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picPhoto.TabIndex = 0
        Me.picPhoto.TabStop = False
        '
        'picSing
        '
        Me.picSing.BackColor = System.Drawing.Color.White
        Me.picSing.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picSing.Location = New System.Drawing.Point(120, 16)
        Me.picSing.Name = "picSing"
        Me.picSing.Size = New System.Drawing.Size(106, 84)
        Me.picSing.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picSing.TabIndex = 1
        Me.picSing.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(8, 16)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(106, 84)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'btnPhoto
        '
        Me.btnPhoto.BackColor = System.Drawing.Color.Gray
        Me.btnPhoto.ForeColor = System.Drawing.Color.Lime
        Me.btnPhoto.Location = New System.Drawing.Point(8, 104)
        Me.btnPhoto.Name = "btnPhoto"
        Me.btnPhoto.Size = New System.Drawing.Size(106, 24)
        Me.btnPhoto.TabIndex = 3
        Me.btnPhoto.Text = "Photo..."
        '
        'btnSing
        '
        Me.btnSing.BackColor = System.Drawing.Color.Gray
        Me.btnSing.ForeColor = System.Drawing.Color.Lime
        Me.btnSing.Location = New System.Drawing.Point(120, 104)
        Me.btnSing.Name = "btnSing"
        Me.btnSing.Size = New System.Drawing.Size(106, 24)
        Me.btnSing.TabIndex = 4
        Me.btnSing.Text = "Signature..."
        '
        'lblPhotoPath
        '
        Me.lblPhotoPath.Location = New System.Drawing.Point(8, 130)
        Me.lblPhotoPath.Name = "lblPhotoPath"
        Me.lblPhotoPath.Size = New System.Drawing.Size(218, 16)
        Me.lblPhotoPath.TabIndex = 5
        Me.lblPhotoPath.Text = ""
        Me.lblPhotoPath.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.ListView2)
        Me.GroupBox4.Controls.Add(Me.Label16)
        Me.GroupBox4.Controls.Add(Me.LblDeposite)
        Me.GroupBox4.Controls.Add(Me.btnDetailRefresh)
        Me.GroupBox4.Location = New System.Drawing.Point(378, 392)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(618, 164)
        Me.GroupBox4.TabIndex = 7
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Bill"
        '
        'ListView2
        '
        Me.ListView2.BackColor = System.Drawing.Color.White
        Me.ListView2.FullRowSelect = True
        Me.ListView2.GridLines = True
        Me.ListView2.HideSelection = False
        Me.ListView2.Location = New System.Drawing.Point(8, 16)
        Me.ListView2.MultiSelect = False
        Me.ListView2.Name = "ListView2"
        Me.ListView2.Size = New System.Drawing.Size(602, 112)
        Me.ListView2.TabIndex = 0
        Me.ListView2.View = System.Windows.Forms.View.Details
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(8, 136)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(100, 20)
        Me.Label16.TabIndex = 1
        Me.Label16.Text = "Deposit Balance"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblDeposite
        '
        Me.LblDeposite.BackColor = System.Drawing.Color.White
        Me.LblDeposite.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblDeposite.Location = New System.Drawing.Point(110, 136)
        Me.LblDeposite.Name = "LblDeposite"
        Me.LblDeposite.Size = New System.Drawing.Size(100, 20)
        Me.LblDeposite.TabIndex = 2
        Me.LblDeposite.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnDetailRefresh
        '
        Me.btnDetailRefresh.BackColor = System.Drawing.Color.Gray
        Me.btnDetailRefresh.ForeColor = System.Drawing.Color.Lime
        Me.btnDetailRefresh.Location = New System.Drawing.Point(490, 134)
        Me.btnDetailRefresh.Name = "btnDetailRefresh"
        Me.btnDetailRefresh.Size = New System.Drawing.Size(120, 24)
        Me.btnDetailRefresh.TabIndex = 3
        Me.btnDetailRefresh.Text = "Refresh Bill"
        '
        'btnBookRoom
        '
        Me.btnBookRoom.BackColor = System.Drawing.Color.Gray
        Me.btnBookRoom.ForeColor = System.Drawing.Color.Lime
        Me.btnBookRoom.Location = New System.Drawing.Point(378, 560)
        Me.btnBookRoom.Name = "btnBookRoom"
        Me.btnBookRoom.Size = New System.Drawing.Size(120, 28)
        Me.btnBookRoom.TabIndex = 8
        Me.btnBookRoom.Text = "Book Room"
        '
        'btnCheckIn
        '
        Me.btnCheckIn.BackColor = System.Drawing.Color.Gray
        Me.btnCheckIn.ForeColor = System.Drawing.Color.Lime
        Me.btnCheckIn.Location = New System.Drawing.Point(502, 560)
        Me.btnCheckIn.Name = "btnCheckIn"
        Me.btnCheckIn.Size = New System.Drawing.Size(120, 28)
        Me.btnCheckIn.TabIndex = 9
        Me.btnCheckIn.Text = "Check In"
        '
        'bntDeposit
        '
        Me.bntDeposit.BackColor = System.Drawing.Color.Gray
        Me.bntDeposit.ForeColor = System.Drawing.Color.Lime
        Me.bntDeposit.Location = New System.Drawing.Point(626, 560)
        Me.bntDeposit.Name = "bntDeposit"
        Me.bntDeposit.Size = New System.Drawing.Size(120, 28)
        Me.bntDeposit.TabIndex = 10
        Me.bntDeposit.Text = "Deposit"
        '
        'btnMDeposite
        '
        Me.btnMDeposite.BackColor = System.Drawing.Color.Gray
        Me.btnMDeposite.ForeColor = System.Drawing.Color.Lime
        Me.btnMDeposite.Location = New System.Drawing.Point(750, 560)
        Me.btnMDeposite.Name = "btnMDeposite"
        Me.btnMDeposite.Size = New System.Drawing.Size(120, 28)
        Me.btnMDeposite.TabIndex = 11
        Me.btnMDeposite.Text = "Deposit All Rooms"
        '
        'btnBill
        '
        Me.btnBill.BackColor = System.Drawing.Color.Gray
        Me.btnBill.ForeColor = System.Drawing.Color.Lime
        Me.btnBill.Location = New System.Drawing.Point(874, 560)
        Me.btnBill.Name = "btnBill"
        Me.btnBill.Size = New System.Drawing.Size(120, 28)
        Me.btnBill.TabIndex = 12
        Me.btnBill.Text = "Bill"
        '
        'btnExtraBed
        '
        Me.btnExtraBed.BackColor = System.Drawing.Color.Gray
        Me.btnExtraBed.ForeColor = System.Drawing.Color.Lime
        Me.btnExtraBed.Location = New System.Drawing.Point(378, 592)
        Me.btnExtraBed.Name = "btnExtraBed"
        Me.btnExtraBed.Size = New System.Drawing.Size(120, 28)
        Me.btnExtraBed.TabIndex = 13
        Me.btnExtraBed.Text = "Extra Bed"
        '
        'btnExtraCharge
        '
        Me.btnExtraCharge.BackColor = System.Drawing.Color.Gray
        Me.btnExtraCharge.ForeColor = System.Drawing.Color.Lime
        Me.btnExtraCharge.Location = New System.Drawing.Point(502, 592)
        Me.btnExtraCharge.Name = "btnExtraCharge"
        Me.btnExtraCharge.Size = New System.Drawing.Size(120, 28)
        Me.btnExtraCharge.TabIndex = 14
        Me.btnExtraCharge.Text = "Extra Charge"
        '
        'btnRoomService
        '
        Me.btnRoomService.BackColor = System.Drawing.Color.Gray
        Me.btnRoomService.ForeColor = System.Drawing.Color.Lime
        Me.btnRoomService.Location = New System.Drawing.Point(626, 592)
        Me.btnRoomService.Name = "btnRoomService"
        Me.btnRoomService.Size = New System.Drawing.Size(120, 28)
        Me.btnRoomService.TabIndex = 15
        Me.btnRoomService.Text = "Room Service"
        '
        'btnRoomChange
        '
        Me.btnRoomChange.BackColor = System.Drawing.Color.Gray
        Me.btnRoomChange.ForeColor = System.Drawing.Color.Lime
        Me.btnRoomChange.Location = New System.Drawing.Point(750, 592)
        Me.btnRoomChange.Name = "btnRoomChange"
        Me.btnRoomChange.Size = New System.Drawing.Size(120, 28)
        Me.btnRoomChange.TabIndex = 16
        Me.btnRoomChange.Text = "Change Room"
        '
        'btnallote_same
        '
        Me.btnallote_same.BackColor = System.Drawing.Color.Gray
        Me.btnallote_same.ForeColor = System.Drawing.Color.Lime
        Me.btnallote_same.Location = New System.Drawing.Point(874, 592)
        Me.btnallote_same.Name = "btnallote_same"
        Me.btnallote_same.Size = New System.Drawing.Size(120, 28)
        Me.btnallote_same.TabIndex = 17
        Me.btnallote_same.Text = "Allot Same Party"
        '
        'btnCheckOut
        '
        Me.btnCheckOut.BackColor = System.Drawing.Color.Gray
        Me.btnCheckOut.ForeColor = System.Drawing.Color.Lime
        Me.btnCheckOut.Location = New System.Drawing.Point(378, 624)
        Me.btnCheckOut.Name = "btnCheckOut"
        Me.btnCheckOut.Size = New System.Drawing.Size(120, 28)
        Me.btnCheckOut.TabIndex = 18
        Me.btnCheckOut.Text = "Check Out"
        '
        'btnMCheckOut
        '
        Me.btnMCheckOut.BackColor = System.Drawing.Color.Gray
        Me.btnMCheckOut.ForeColor = System.Drawing.Color.Lime
        Me.btnMCheckOut.Location = New System.Drawing.Point(502, 624)
        Me.btnMCheckOut.Name = "btnMCheckOut"
        Me.btnMCheckOut.Size = New System.Drawing.Size(120, 28)
        Me.btnMCheckOut.TabIndex = 19
        Me.btnMCheckOut.Text = "Check Out All"
        '
        'btnRefresh
        '
        Me.btnRefresh.BackColor = System.Drawing.Color.Gray
        Me.btnRefresh.ForeColor = System.Drawing.Color.Lime
        Me.btnRefresh.Location = New System.Drawing.Point(626, 624)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(120, 28)
        Me.btnRefresh.TabIndex = 20
        Me.btnRefresh.Text = "Refresh"
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.Gray
        Me.btnClose.ForeColor = System.Drawing.Color.Lime
        Me.btnClose.Location = New System.Drawing.Point(750, 624)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(120, 28)
        Me.btnClose.TabIndex = 21
        Me.btnClose.Text = "Close"
        '
        'btnUpdate
        '
        Me.btnUpdate.BackColor = System.Drawing.Color.Gray
        Me.btnUpdate.ForeColor = System.Drawing.Color.Lime
        Me.btnUpdate.Location = New System.Drawing.Point(874, 624)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(120, 28)
        Me.btnUpdate.TabIndex = 22
        Me.btnUpdate.Text = "Update"
        Me.btnUpdate.Visible = False
        '
        'Name1
        '
        Me.Name1.Text = "Name"
        Me.Name1.Width = 110
        '
        'Gender1
        '
        Me.Gender1.Text = "Gender"
        Me.Gender1.Width = 60
        '
        'Age1
        '
        Me.Age1.Text = "Age"
        Me.Age1.Width = 40
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Id"
        Me.ColumnHeader1.Width = 40
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Name"
        Me.ColumnHeader2.Width = 120
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Address"
        Me.ColumnHeader3.Width = 120
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "City"
        Me.ColumnHeader4.Width = 80
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "State"
        Me.ColumnHeader5.Width = 80
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Pin"
        Me.ColumnHeader6.Width = 60
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Phone"
        Me.ColumnHeader7.Width = 80
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Profession"
        Me.ColumnHeader8.Width = 80
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Nationality"
        Me.ColumnHeader9.Width = 80
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Mobile"
        Me.ColumnHeader10.Width = 80
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem2})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.Text = "Details"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.Text = "Large Icons"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "Images|*.jpg;*.jpeg;*.bmp;*.gif;*.png|All Files|*.*"
        '
        'HTTouristMaster
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.DarkGray
        Me.ClientSize = New System.Drawing.Size(1000, 656)
        Me.Controls.Add(Me.GroupBox9)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.grpRoomPosition)
        Me.Controls.Add(Me.grpReseve)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.btnBookRoom)
        Me.Controls.Add(Me.btnCheckIn)
        Me.Controls.Add(Me.bntDeposit)
        Me.Controls.Add(Me.btnMDeposite)
        Me.Controls.Add(Me.btnBill)
        Me.Controls.Add(Me.btnExtraBed)
        Me.Controls.Add(Me.btnExtraCharge)
        Me.Controls.Add(Me.btnRoomService)
        Me.Controls.Add(Me.btnRoomChange)
        Me.Controls.Add(Me.btnallote_same)
        Me.Controls.Add(Me.btnCheckOut)
        Me.Controls.Add(Me.btnMCheckOut)
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnUpdate)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Name = "HTTouristMaster"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Booking"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.grpRoomPosition.ResumeLayout(False)
        Me.grpReseve.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
