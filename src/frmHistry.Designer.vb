Partial Class frmHistry
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents txtBillNo As System.Windows.Forms.TextBox
    Friend WithEvents BillNo As System.Windows.Forms.ColumnHeader
    Friend WithEvents Disc As System.Windows.Forms.ColumnHeader
    Friend WithEvents OldDisc As System.Windows.Forms.ColumnHeader
    Friend WithEvents NewDisc As System.Windows.Forms.ColumnHeader
    Friend WithEvents date1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Id As System.Windows.Forms.ColumnHeader
    Friend WithEvents LV As System.Windows.Forms.ListView
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.LV = New System.Windows.Forms.ListView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.txtBillNo = New System.Windows.Forms.TextBox()
        Me.BillNo = New System.Windows.Forms.ColumnHeader()
        Me.Disc = New System.Windows.Forms.ColumnHeader()
        Me.OldDisc = New System.Windows.Forms.ColumnHeader()
        Me.NewDisc = New System.Windows.Forms.ColumnHeader()
        Me.date1 = New System.Windows.Forms.ColumnHeader()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Id = New System.Windows.Forms.ColumnHeader()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'LV
        '
        Me.LV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Id, Me.BillNo, Me.Disc, Me.OldDisc, Me.NewDisc, Me.date1})
        Me.LV.FullRowSelect = True
        Me.LV.GridLines = True
        Me.LV.Location = New System.Drawing.Point(0, 72)
        Me.LV.Name = "LV"
        Me.LV.Size = New System.Drawing.Size(712, 384)
        Me.LV.TabIndex = 2
        Me.LV.View = System.Windows.Forms.View.Details
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(360, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Bill No"
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(528, 24)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(80, 24)
        Me.btnOk.TabIndex = 1
        Me.btnOk.Text = "Ok"
        '
        'txtBillNo
        '
        Me.txtBillNo.Location = New System.Drawing.Point(408, 24)
        Me.txtBillNo.Name = "txtBillNo"
        Me.txtBillNo.Size = New System.Drawing.Size(96, 20)
        Me.txtBillNo.TabIndex = 0
        Me.txtBillNo.Text = ""
        '
        'BillNo
        '
        Me.BillNo.Text = "Bill No"
        Me.BillNo.Width = 75
        '
        'Disc
        '
        Me.Disc.Text = "Discription"
        Me.Disc.Width = 150
        '
        'OldDisc
        '
        Me.OldDisc.Text = "Old Discription"
        Me.OldDisc.Width = 160
        '
        'NewDisc
        '
        Me.NewDisc.Text = "New Discription"
        Me.NewDisc.Width = 160
        '
        'date1
        '
        Me.date1.Text = "Date"
        Me.date1.Width = 160
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Silver
        Me.GroupBox1.Controls.Add(Me.btnCancel)
        Me.GroupBox1.Controls.Add(Me.btnOk)
        Me.GroupBox1.Controls.Add(Me.txtBillNo)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(0, -8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(720, 72)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        '
        'Id
        '
        Me.Id.Text = "Id"
        Me.Id.Width = 0
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(616, 24)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 24)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        '
        'frmHistry
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(712, 462)
        Me.Controls.Add(Me.LV)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frmHistry"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmHistry"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
