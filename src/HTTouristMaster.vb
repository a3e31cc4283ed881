' Holds the shared state and control declarations for the HTTouristMaster partial class, which
' pairs Windows Forms controls with SQL Server data access types. The constructor runs base
' construction and then InitializeComponent, and Dispose releases the components container before
' deferring to the base class. The fields are class-level, so any member of any part of the
' partial class can read or overwrite them between calls. Their values last as long as the
' instance, so a member cannot assume a field still holds what it held at the end of a previous
' call.
Imports System.Data.SqlClient

Partial Public Class HTTouristMaster

    'General Component ......

    Dim cmd, cmd1, cmd2, cmd3, cmd4, cmd5 As New SqlCommand
    ''' <summary>
    ''' These readers are declared without New, so each is Nothing until a member assigns it, and
    ''' using one before that raises a NullReferenceException.
    ''' </summary>
    Dim dr, dr1, dr2, dr5 As SqlDataReader
    Dim str As String
    Dim cnt, l1 As Integer
    Dim room_id As Integer
    Dim introwid As Integer
    ''' <summary>
    ''' Boolean fields start as False and Integer fields as 0 until a member sets them.
    ''' </summary>
    Dim blItemAddEvent As Boolean
    Dim ListItem1 As ListViewItem
    ''' <summary>
    ''' The three counters start at 0 for each new instance and are not reset by anything in this
    ''' part of the class.
    ''' </summary>
    Dim intMale, intFemale, intChild As Integer
    Dim strselect As String
    Dim OldCustId As Integer
    Dim rn As String
    Dim OldDisc, NewDisc As String
    Dim st, rstate As Integer
    ''' <summary>
    ''' In Visual Basic the bound is the upper index, so this array has 32 slots, 0 through 31. Each
    ''' slot holds Nothing until a Label is assigned to it.
    ''' </summary>
    Dim lblDate(31) As Label
    Dim intday, i, j, intYear, IntMonth As Integer
    ''' <summary>
    ''' This field is Public, so code outside the class can read or change it at any time.
    ''' </summary>
    Public intTotalday As Integer
    ''' <summary>
    ''' Public like intTotalday, so outside callers can set it before or after the form uses it.
    ''' </summary>
    Public RoomNo As Integer
    Dim [bool] As Boolean
    Dim gh, gw, lh, lw, bt, bl As Integer
    Dim gh1, gw1, lh1, lw1, bt1, bl1 As Integer
    Dim gtop, gleft, ltop, lleft As Integer
    Dim d1 As DateTime
    ''' <summary>
    ''' Holds 101 Integers, indices 0 through 100, all 0 until written.
    ''' </summary>
    Dim stor(100) As Integer
    Dim mRoomDeposite As Boolean
    Dim CheckOut As Boolean
    Dim mcheckbool As Boolean
    Dim deposite As Integer
    ''' <summary>
    ''' Public, so outside code can read or replace this string directly.
    ''' </summary>
    Public RoomNameStor1 As String
    Dim MyImage As Bitmap
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Base construction must finish first, and then InitializeComponent runs, so no control field
    ''' should be touched before that call returns.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The disposing flag separates an explicit Dispose call (True) from finalizer cleanup (False).
    ''' Managed components are released only in the first case.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            ' The components container can be Nothing, so it is checked before Dispose is called
            ' on it.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs whether disposing is True or False, so the base class always gets to
        ' clean up.
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls. Assigning a new control to one of
    ''' these fields moves those handlers to the new object.
    ''' </summary>
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents ListView2 As System.Windows.Forms.ListView
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents LblDeposite As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents btnallote_same As System.Windows.Forms.Button
    Friend WithEvents bntDeposit As System.Windows.Forms.Button
    Friend WithEvents btnBookRoom As System.Windows.Forms.Button
    Friend WithEvents btnBill As System.Windows.Forms.Button
    Friend WithEvents btnCheckIn As System.Windows.Forms.Button
    Friend WithEvents btnCheckOut As System.Windows.Forms.Button
    Friend WithEvents btnExtraCharge As System.Windows.Forms.Button
    Friend WithEvents btnRoomChange As System.Windows.Forms.Button
    Friend WithEvents btnCancelReserve As System.Windows.Forms.Button
    Friend WithEvents btnReserv As System.Windows.Forms.Button
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents txtId As System.Windows.Forms.TextBox
    Friend WithEvents txtAdd As System.Windows.Forms.TextBox
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents txtPin As System.Windows.Forms.TextBox
    Friend WithEvents txtDist As System.Windows.Forms.TextBox
    Friend WithEvents txtPhone As System.Windows.Forms.TextBox
    Friend WithEvents txtProfe As System.Windows.Forms.TextBox
    Friend WithEvents ListView3 As System.Windows.Forms.ListView
    Friend WithEvents grpReseve As System.Windows.Forms.GroupBox
    Friend WithEvents grpRoomPosition As System.Windows.Forms.GroupBox
    Friend WithEvents cmbMonth As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    ''' <summary>
    ''' Despite its prefix, this field is declared as a Label, so it shows text but the user cannot
    ''' type into it.
    ''' </summary>
    Friend WithEvents txtRoomName As System.Windows.Forms.Label
    Friend WithEvents chkOldCustomer As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents btnShow As System.Windows.Forms.Button
    Friend WithEvents BTnCancelOldGuest As System.Windows.Forms.Button
    Friend WithEvents btnOkOldCustomer As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ListView4 As System.Windows.Forms.ListView
    Friend WithEvents ListView5 As System.Windows.Forms.ListView
    Friend WithEvents cmbOldCustomer As System.Windows.Forms.ComboBox
    Friend WithEvents txtOldCustomer As System.Windows.Forms.TextBox
    Friend WithEvents btnPhoto As System.Windows.Forms.Button
    Friend WithEvents btnSing As System.Windows.Forms.Button
    Friend WithEvents btnRoomService As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    ''' <summary>
    ''' These three headers are ColumnHeader objects, so they define list view columns rather than
    ''' holding data themselves.
    ''' </summary>
    Friend WithEvents Name1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Age1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Gender1 As System.Windows.Forms.ColumnHeader
End Class
