<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelectCompny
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tbComp As System.Windows.Forms.TabPage
    Friend WithEvents tbInfo As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCompanyName As System.Windows.Forms.TextBox
    Friend WithEvents TxtReportTitle As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtAdd1 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtAdd2 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtCity As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtMobile As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtPhon As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents LV1 As System.Windows.Forms.ListView

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.tbComp = New System.Windows.Forms.TabPage
        Me.LV1 = New System.Windows.Forms.ListView
        Me.tbInfo = New System.Windows.Forms.TabPage
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtPhon = New System.Windows.Forms.TextBox
        Me.txtMobile = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.TxtCity = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtAdd2 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TxtReportTitle = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtCompanyName = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtAdd1 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TabControl1.SuspendLayout()
        Me.tbComp.SuspendLayout()
        Me.tbInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tbComp)
        Me.TabControl1.Controls.Add(Me.tbInfo)
        Me.TabControl1.Location = New System.Drawing.Point(8, 8)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(320, 384)
        Me.TabControl1.TabIndex = 0
        '
        'tbComp
        '
        Me.tbComp.Controls.Add(Me.LV1)
        Me.tbComp.Location = New System.Drawing.Point(4, 22)
        Me.tbComp.Name = "tbComp"
        Me.tbComp.Size = New System.Drawing.Size(312, 358)
        Me.tbComp.TabIndex = 0
        Me.tbComp.Text = "Company"
        '
        'LV1
        '
        Me.LV1.CheckBoxes = True
        Me.LV1.GridLines = True
        Me.LV1.Location = New System.Drawing.Point(8, 8)
        Me.LV1.Name = "LV1"
        Me.LV1.Size = New System.Drawing.Size(296, 336)
        Me.LV1.TabIndex = 0
        Me.LV1.View = System.Windows.Forms.View.Details
        '
        'tbInfo
        '
        Me.tbInfo.Controls.Add(Me.btnCancel)
        Me.tbInfo.Controls.Add(Me.btnEdit)
        Me.tbInfo.Controls.Add(Me.btnSave)
        Me.tbInfo.Controls.Add(Me.Label6)
        Me.tbInfo.Controls.Add(Me.txtPhon)
        Me.tbInfo.Controls.Add(Me.txtMobile)
        Me.tbInfo.Controls.Add(Me.Label7)
        Me.tbInfo.Controls.Add(Me.TxtCity)
        Me.tbInfo.Controls.Add(Me.Label5)
        Me.tbInfo.Controls.Add(Me.txtAdd2)
        Me.tbInfo.Controls.Add(Me.Label4)
        Me.tbInfo.Controls.Add(Me.TxtReportTitle)
        Me.tbInfo.Controls.Add(Me.Label2)
        Me.tbInfo.Controls.Add(Me.txtCompanyName)
        Me.tbInfo.Controls.Add(Me.Label1)
        Me.tbInfo.Controls.Add(Me.txtAdd1)
        Me.tbInfo.Controls.Add(Me.Label3)
        Me.tbInfo.Location = New System.Drawing.Point(4, 22)
        Me.tbInfo.Name = "tbInfo"
        Me.tbInfo.Size = New System.Drawing.Size(312, 358)
        Me.tbInfo.TabIndex = 1
        Me.tbInfo.Text = "Detail"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(184, 296)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(64, 24)
        Me.btnCancel.TabIndex = 15
        Me.btnCancel.Text = "Close"
        '
        'btnEdit
        '
        Me.btnEdit.Location = New System.Drawing.Point(32, 296)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(64, 24)
        Me.btnEdit.TabIndex = 14
        Me.btnEdit.Text = "Edit"
        '
        'btnSave
        '
        Me.btnSave.Enabled = False
        Me.btnSave.Location = New System.Drawing.Point(112, 296)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(64, 24)
        Me.btnSave.TabIndex = 12
        Me.btnSave.Text = "Save"
        '
        'Label6
        '
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Location = New System.Drawing.Point(8, 176)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(88, 16)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Phon"
        '
        'txtPhon
        '
        Me.txtPhon.Location = New System.Drawing.Point(104, 176)
        Me.txtPhon.Name = "txtPhon"
        Me.txtPhon.Size = New System.Drawing.Size(200, 20)
        Me.txtPhon.TabIndex = 10
        Me.txtPhon.Text = ""
        '
        'txtMobile
        '
        Me.txtMobile.Location = New System.Drawing.Point(104, 208)
        Me.txtMobile.Name = "txtMobile"
        Me.txtMobile.Size = New System.Drawing.Size(200, 20)
        Me.txtMobile.TabIndex = 9
        Me.txtMobile.Text = ""
        '
        'Label7
        '
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Location = New System.Drawing.Point(8, 208)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(88, 16)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "Mobile"
        '
        'TxtCity
        '
        Me.TxtCity.Location = New System.Drawing.Point(104, 144)
        Me.TxtCity.Name = "TxtCity"
        Me.TxtCity.Size = New System.Drawing.Size(200, 20)
        Me.TxtCity.TabIndex = 7
        Me.TxtCity.Text = ""
        '
        'Label5
        '
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Location = New System.Drawing.Point(8, 144)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(88, 16)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "City"
        '
        'txtAdd2
        '
        Me.txtAdd2.Location = New System.Drawing.Point(104, 112)
        Me.txtAdd2.Name = "txtAdd2"
        Me.txtAdd2.Size = New System.Drawing.Size(200, 20)
        Me.txtAdd2.TabIndex = 5
        Me.txtAdd2.Text = ""
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Location = New System.Drawing.Point(8, 112)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(88, 16)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Add2"
        '
        'TxtReportTitle
        '
        Me.TxtReportTitle.Location = New System.Drawing.Point(104, 48)
        Me.TxtReportTitle.Name = "TxtReportTitle"
        Me.TxtReportTitle.Size = New System.Drawing.Size(200, 20)
        Me.TxtReportTitle.TabIndex = 3
        Me.TxtReportTitle.Text = ""
        '
        'Label2
        '
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Location = New System.Drawing.Point(8, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Report Title"
        '
        'txtCompanyName
        '
        Me.txtCompanyName.Location = New System.Drawing.Point(104, 16)
        Me.txtCompanyName.Name = "txtCompanyName"
        Me.txtCompanyName.Size = New System.Drawing.Size(200, 20)
        Me.txtCompanyName.TabIndex = 1
        Me.txtCompanyName.Text = ""
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Company Name"
        '
        'txtAdd1
        '
        Me.txtAdd1.Location = New System.Drawing.Point(104, 80)
        Me.txtAdd1.Name = "txtAdd1"
        Me.txtAdd1.Size = New System.Drawing.Size(200, 20)
        Me.txtAdd1.TabIndex = 3
        Me.txtAdd1.Text = ""
        '
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Location = New System.Drawing.Point(8, 80)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 16)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Add1"
        '
        'frmSelectCompny
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(336, 398)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "frmSelectCompny"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmSelectCompny"
        Me.TabControl1.ResumeLayout(False)
        Me.tbComp.ResumeLayout(False)
        Me.tbInfo.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
