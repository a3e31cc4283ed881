' Shows and edits the single company record with id 1 in the SelectCompany table. On load the form
' adds the list view columns, then RefreshLV1 and textFill each open the shared connection cn and
' read that same row, one into LV1 and the other into the text boxes. btnSave writes the text
' boxes back to row 1 through CONNECT, and btnEdit enables the save button while disabling itself.
Imports System.Data.SqlClient
Public Class frmSelectCompny
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' The reader, command and query string are shared fields that every query method overwrites on
    ''' each call.
    ''' </summary>
    Dim dr As SqlDataReader, dr1 As SqlDataReader
    Dim cmd As New SqlCommand
    Dim str As String
    Dim i, x As Integer
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        txtAdd1.Clear()
        txtAdd2.Clear()
        TxtCity.Clear()
        txtCompanyName.Clear()
        txtMobile.Clear()
        txtPhon.Clear()
        TxtReportTitle.Clear()
        txtCompanyName.Focus()
    End Sub

    Private Sub tbInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbInfo.Click

    End Sub
    Private Sub TrueFalse(ByVal bool As Boolean)
        btnSave.Visible = Not bool
        btnEdit.Visible = bool
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Single quotes are doubled so text such as O'Neil becomes O''Neil and stays inside its
        ' SQL literal, and the where clause limits the update to row 1, the row both loaders read.
        str = "update SelectCompany  set CompanyName='" & txtCompanyName.Text.Replace("'", "''") & "',ReportTitle='" & TxtReportTitle.Text.Replace("'", "''") & _
            "',Add1='" & txtAdd1.Text.Replace("'", "''") & "',Add2='" & txtAdd2.Text.Replace("'", "''") & _
            "',City='" & TxtCity.Text.Replace("'", "''") & "',Phon='" & txtPhon.Text.Replace("'", "''") & "',Mobile='" & txtMobile.Text.Replace("'", "''") & "' where id=1"
        CONNECT(str, "abc")
    End Sub

    Private Sub frmSelectCompny_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LV1.Columns.Add("Id", 30, HorizontalAlignment.Left)
        LV1.Columns.Add("Company Name", 100, HorizontalAlignment.Left)
        LV1.Columns.Add("Report Title", 100, HorizontalAlignment.Left)
        LV1.Columns.Add("Add1", 100, HorizontalAlignment.Left)
        LV1.Columns.Add("Add2", 100, HorizontalAlignment.Left)
        LV1.Columns.Add("City", 100, HorizontalAlignment.Center)
        LV1.Columns.Add("Phon", 100, HorizontalAlignment.Center)
        LV1.Columns.Add("Mobile", 100, HorizontalAlignment.Center)
        RefreshLV1()
        textFill()
    End Sub
    Private Sub RefreshLV1()
        ' Closing cn first when it is already open keeps the following Open from failing.
        If cn.State = ConnectionState.Open Then cn.Close()
        cn.Open()
        str = "Select * from SelectCompany where id=1"
        cmd = New SqlCommand(str, cn)
        dr = cmd.ExecuteReader(CommandBehavior.Default)
        LV1.Items.Clear()
        i = 0
        While dr.Read
            LV1.Items.Add(dr(0))
            ' Reader columns 1 to 7 fill the seven headers after Id by position, so the table's
            ' column order must match the order the headers were added in Load.
            For x = 1 To 7 Step 1
                ' i indexes the item just added, so these subitems attach to that row.
                LV1.Items(i).SubItems.Add(dr(x))
            Next
            i = i + 1
        End While
        cn.Close()
    End Sub
    Private Sub textFill()
        If cn.State = ConnectionState.Open Then cn.Close()
        cn.Open()
        str = "Select * from SelectCompany where id=1"
        cmd = New SqlCommand(str, cn)
        dr = cmd.ExecuteReader(CommandBehavior.Default)
        ' If no row matches, the boxes keep their current text, and if several matched, the last
        ' one read would win.
        While dr.Read
            txtCompanyName.Text = dr("Companyname")
            txtAdd1.Text = dr("Add1")
            txtAdd2.Text = dr("Add2")
            TxtReportTitle.Text = dr("ReportTitle")
            TxtCity.Text = dr("City")
            txtPhon.Text = dr("Phon")
            txtMobile.Text = dr("Mobile")
        End While
        cn.Close()
    End Sub
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        btnSave.Enabled = True
        btnEdit.Enabled = False
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Close()
    End Sub
End Class
