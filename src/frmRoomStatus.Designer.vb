<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRoomStatus
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnShow As System.Windows.Forms.Button
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmRoomStatus))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnClose = New System.Windows.Forms.Button
        Me.opsVaccant = New System.Windows.Forms.RadioButton
        Me.opsBooked = New System.Windows.Forms.RadioButton
        Me.opsAll = New System.Windows.Forms.RadioButton
        Me.btnShow = New System.Windows.Forms.Button
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.lv = New System.Windows.Forms.ListView()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.DarkGray
        Me.GroupBox1.Controls.Add(Me.btnClose)
        Me.GroupBox1.Controls.Add(Me.opsVaccant)
        Me.GroupBox1.Controls.Add(Me.opsBooked)
        Me.GroupBox1.Controls.Add(Me.opsAll)
        Me.GroupBox1.Controls.Add(Me.btnShow)
        Me.GroupBox1.Location = New System.Drawing.Point(-8, -8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(480, 56)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.DimGray
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.ForeColor = System.Drawing.Color.Lime
        Me.btnClose.Location = New System.Drawing.Point(392, 16)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(64, 24)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "Close"
        '
        'opsVaccant
        '
        Me.opsVaccant.Location = New System.Drawing.Point(216, 24)
        Me.opsVaccant.Name = "opsVaccant"
        Me.opsVaccant.Size = New System.Drawing.Size(88, 16)
        Me.opsVaccant.TabIndex = 3
        Me.opsVaccant.Text = "Vaccant Room"
        '
        'opsBooked
        '
        Me.opsBooked.Location = New System.Drawing.Point(112, 24)
        Me.opsBooked.Name = "opsBooked"
        Me.opsBooked.Size = New System.Drawing.Size(88, 16)
        Me.opsBooked.TabIndex = 2
        Me.opsBooked.Text = "Booked Room"
        '
        'opsAll
        '
        Me.opsAll.Location = New System.Drawing.Point(24, 24)
        Me.opsAll.Name = "opsAll"
        Me.opsAll.Size = New System.Drawing.Size(88, 16)
        Me.opsAll.TabIndex = 1
        Me.opsAll.Text = "All Room"
        '
        'btnShow
        '
        Me.btnShow.BackColor = System.Drawing.Color.DimGray
        Me.btnShow.ForeColor = System.Drawing.Color.Lime
        Me.btnShow.Location = New System.Drawing.Point(312, 16)
        Me.btnShow.Name = "btnShow"
        Me.btnShow.Size = New System.Drawing.Size(72, 24)
        Me.btnShow.TabIndex = 4
        Me.btnShow.Tag = "s"
        Me.btnShow.Text = "Show"
        '
        'ImageList1
        '
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'lv
        '
        Me.lv.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lv.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader2, Me.ColumnHeader1})
        Me.lv.GridLines = True
        Me.lv.LargeImageList = Me.ImageList1
        Me.lv.Location = New System.Drawing.Point(8, 72)
        Me.lv.Name = "lv"
        Me.lv.Size = New System.Drawing.Size(448, 488)
        Me.lv.TabIndex = 4
        Me.lv.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "I Con"
        Me.ColumnHeader3.Width = 0
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Room Name"
        Me.ColumnHeader4.Width = 240
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Rent"
        Me.ColumnHeader2.Width = 100
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Status"
        Me.ColumnHeader1.Width = 100
        '
        'frmRoomStatus
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(464, 566)
        Me.Controls.Add(Me.lv)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frmRoomStatus"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Room Status"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lv As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents opsAll As System.Windows.Forms.RadioButton
    Friend WithEvents opsBooked As System.Windows.Forms.RadioButton
    Friend WithEvents opsVaccant As System.Windows.Forms.RadioButton
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
