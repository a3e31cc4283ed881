Imports System.Data.SqlClient
''' <summary>
''' MDI container that starts on the login panel (GroupBox1). From there it can switch to the
''' database setup panel (GroupBox2) or the serial entry panel (GroupBox3), and after a successful
''' login it shows the menus that open the other forms. It shares state with the rest of the program
''' through globals such as cn, DATA, UserName, UserId and UserLoginId, plus the values each menu
''' item assigns before it opens a form.
''' </summary>
Public Class MDI
    ''' <summary>
    ''' Reader over the UserAcess lookup in btnOk_Click. It is bound to cn, so closing cn also ends
    ''' it.
    ''' </summary>
    Dim dr As SqlDataReader
    Dim cmd As SqlCommand
    ''' <summary>
    ''' Holds the login SELECT text. str1 holds the seed INSERT text used by btnSetUpDataBase_Click.
    ''' </summary>
    Dim strstor As String
    Dim str1 As String
    ''' <summary>
    ''' Drive root such as "C:/", built in btnOk_Click from the first character of the executable
    ''' path. btnoksirial_Click reuses it. btnOk_Click is also the only place that shows the serial
    ''' panel, so Disk is always filled before that panel can be used.
    ''' </summary>
    Dim Disk As String

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Opens the user entry dialog modally without setting UserFormType, so the dialog sees
    ''' whatever value the last handler left there.
    ''' </summary>
    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem10.Click
        Dim user As New UserEntry
        user.ShowDialog()
    End Sub

    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        UserFormType = 1
        Try
            Dim FrmUser As New UserEntry
            FrmUser.MdiParent = Me
            FrmUser.Show()
        Catch Exp As System.Exception
        End Try
    End Sub

    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem13.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enter in the password box runs the same login as the OK button. The sender passed is just 0,
    ''' and btnOk_Click never reads it.
    ''' </summary>
    Private Sub txtPassWord_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPassWord.KeyDown
        If e.KeyCode = Keys.Enter Then
            Call btnOk_Click(0, System.EventArgs.Empty)
        End If
    End Sub

    ''' <summary>
    ''' Builds the database schema on cn with one table per Try block, then seeds default rows. Each
    ''' block closes cn if it is open, opens it, runs one statement and closes it again. A failure,
    ''' such as a table that already exists, therefore skips only that table, and the next block
    ''' still starts from a closed connection.
    ''' </summary>
    Private Sub btnSetUpDataBase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetUpDataBase.Click
        ' The button is disabled before any statement runs, and this handler does not enable it
        ' again.
        btnSetUpDataBase.Enabled = False
        ' This local command hides the form-level cmd field for the rest of this handler.
        Dim cmd As SqlCommand
        Try
            ' cn is a shared connection and may still be open from elsewhere. Open throws on an
            ' already open connection, so each block closes it first.
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
            cn.Open()
            ' room_mast uses id as its identity primary key. Every other column is nullable, and
            ' the facility columns are bit flags.
            cmd = New SqlCommand("CREATE TABLE [dbo].[room_mast] ([Roomname] [varchar] (10) NULL ," & _
                            "[floor] [varchar] (10) NULL ," & _
                            "	[rent] [decimal](18, 0) NULL ," & _
                            "	[bed] [numeric](18, 0) NULL ," & _
                            "	[tv] [bit] NULL ," & _
                            "	[ac] [bit] NULL ," & _
                            "	[gizzer] [bit] NULL ," & _
                            "	[boiler] [bit] NULL ," & _
                            "	[att_bat] [bit] NULL ," & _
                            "	[vaccant] [int] NULL ," & _
                            "	[id] [int] Primary key IDENTITY (1, 1) NOT NULL ," & _
                            "	[dept_id] [int] NULL " & _
                            ") ", cn)
            cmd.ExecuteNonQuery()
            cn.Close()
        Catch Exp As System.Exception
            cn.Close()
            MsgBox(Exp.Message)
        End Try
        Try
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
            cn.Open()
            ' Histry has an identity Id column but no primary key constraint, unlike most tables
            ' created here.
            cmd = New SqlCommand("CREATE TABLE [dbo].[Histry] (" & _
                        "	[Id] [int] IDENTITY (1, 1) NOT NULL ," & _
                        "	[BillNo] [int] NULL ," & _
                        "	[Disc] [varchar] (50) NULL ," & _
                        "	[OldDisc] [varchar] (50) NULL ," & _
                        "	[NewDisc] [varchar] (50) NULL ," & _
                        "	[date1] [datetime] NULL " & _
                        ") ", cn)

            cmd.ExecuteNonQuery()
            cn.Close()
        Catch Exp As System.Exception
            cn.Close()
        End Try
        Try
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
            cn.Open()
            ' userLogin is the session log written by UserLogin. Status 0 marks an open session
            ' and 1 a session whose logout time has been stamped.
            cmd = New SqlCommand("CREATE TABLE [dbo].[userLogin] (" & _
                        "	[UserName] [varchar] (50) NULL ," & _
                        "	[UserId] [int] NULL ," & _
                        "	[LogIn] [datetime] NULL ," & _
                        "	[LogOut] [datetime] NULL ," & _
                        "	[Id] [int] Primary key IDENTITY (1, 1) NOT NULL ," & _
                        "	[Status] [int] NULL " & _
                        ")  ", cn)

            cmd.ExecuteNonQuery()
            cn.Close()
        Catch Exp As System.Exception
            cn.Close()
        End Try
        Try
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
            cn.Open()
            ' btnOk_Click reads UserAcess by position through SELECT *: dr(0) is UserName, dr(1)
            ' is Pass and dr(2) is Id, so this column order must stay. Admin is NOT NULL with no
            ' default, so every insert must supply it, as the seed inserts below do.
            cmd = New SqlCommand("CREATE TABLE [dbo].[UserAcess] (" & _
                        "	[UserName] [varchar] (40) NULL ," & _
                        "	[Pass] [varchar] (20) NULL ," & _
                        "	[Id] [int] IDENTITY (1, 1) NOT NULL ," & _
                        "	[DeptId] [int] NULL ," & _
                        "	[Admin] [bit] NOT NULL " & _
                        ") ", cn)

            cmd.ExecuteNonQuery()
            cn.Close()
        Catch Exp As System.Exception
            cn.Close()
        End Try
        Try
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
            cn.Open()
            ' reserve holds booking rows keyed by an identity Id. Dates, guest counts and contact
            ' fields are all nullable.
            cmd = New SqlCommand("CREATE TABLE [dbo].[reserve] (" & _
                        "	[Id] [int] Primary key IDENTITY (1, 1) NOT NULL ," & _
                        "	[room_id] [int] NULL ," & _
                        "	[start_date] [datetime] NULL ," & _
                        "	[end_date] [datetime] NULL ," & _
                        "	[party_name] [varchar] (50) NULL ," & _
                        "	[address] [varchar] (80) NULL ," & _
                        "	[city] [varchar] (15) NULL ," & _
                        "	[user_id] [int] NULL ," & _
                        "	[dept_id] [int] NULL ," & _
                        "	[phone] [varchar] (20) NULL ," & _
                        "	[CheckNo] [varchar] (50) NULL ," & _
                        "	[Amount] [int] NULL ," & _
                        "	[ReserveCancel] [varchar] (20) NULL ," & _
                        "	[NoDay] [int] NULL ," & _
                         "	[Male] [int] NULL ," & _
                        "	[Female] [int] NULL ," & _
                        "	[Child] [int] NULL ," & _
                        "	[ResDate] [datetime] NULL ," & _
                         "	[Nationality] [varchar] (50) NULL ," & _
                          "	[Mobile] [varchar] (50) NULL ," & _
                           "	[CommingFrom] [varchar] (50) NULL ," & _
                            "	[PorposeOfVisite] [varchar] (50) NULL ," & _
                            "	[State] [varchar] (50) NULL ," & _
                             "	[pin] [varchar] (20) NULL ," & _
                             "	[profession] [varchar] (50) NULL " & _
                        ")  ", cn)
            cmd.ExecuteNonQuery()
            cn.Close()
        Catch Exp As System.Exception
            cn.Close()
        End Try
        Try
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
            cn.Open()
            ' tourist_mast has Status as NOT NULL with no default, so any insert into it must give
            ' a value.
            cmd = New SqlCommand("CREATE TABLE [dbo].[tourist_mast] (" & _
                "	[tourist_id] [varchar] (20) NULL ," & _
                "	[name] [varchar] (50) NULL ," & _
                "	[address] [varchar] (50) NULL ," & _
                "	[city] [varchar] (20) NULL ," & _
                "	[State] [varchar] (20) NULL ," & _
                "	[pin] [varchar] (10) NULL ," & _
                "	[phone] [varchar] (20) NULL ," & _
                "	[profession] [varchar] (30) NULL ," & _
                 "	[Day] [varchar] (200) NULL ," & _
                "	[id] [int] Primary key IDENTITY (1, 1) NOT NULL ," & _
                "	[Deposite] [int] NULL ," & _
                "	[RoomNo] [varchar] (100) NULL ," & _
                    "	[Sing] [varchar] (200) NULL ," & _
                     "	[photo] [varchar] (200) NULL ," & _
                     "	[TotalRoom] [varchar] (100) NULL ," & _
                     "	[Status] [bit] NOT NULL ," & _
                              "	[TotalPerson] [int] NULL ," & _
                               "	[Nationality] [varchar] (50) NULL ," & _
                          "	[Mobile] [varchar] (50) NULL ," & _
                           "	[CommingFrom] [varchar] (50) NULL ," & _
                            "	[PorposeOfVisite] [varchar] (50) NULL ," & _
                             "	[Amount] [int] NULL ," & _
                              "	[CheckNo] [varchar] (20) NULL " & _
                ") ", cn)
            cmd.ExecuteNonQuery()
            cn.Close()
        Catch Exp As System.Exception
            cn.Close()
        End Try
        Try
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
            cn.Open()
            ' head is the list of charge heads seeded near the end of this handler. head_id is its
            ' identity key.
            cmd = New SqlCommand("CREATE TABLE [dbo].[head] (" & _
                        "	[head_id] [int] Primary key IDENTITY (1, 1) NOT NULL ," & _
                           "	[head_name] [varchar] (20) NULL ," & _
                        "	[acc_id] [int] NULL " & _
                        ") ", cn)
            cmd.ExecuteNonQuery()
            cn.Close()
        Catch Exp As System.Exception
            cn.Close()
        End Try
        Try
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
            cn.Open()
            ' btnOk_Click counts every row of billing_head to decide whether the serial check runs
            ' at login.
            cmd = New SqlCommand("CREATE TABLE [dbo].[billing_head] (" & _
                        "	[tourist_id] [int] NULL ," & _
                        "	[bill_no] [int] NULL ," & _
                        "	[room_id] [int] NULL ," & _
                        "	[ext_bed] [numeric](18, 0) NULL ," & _
                        "	[male] [numeric](18, 0) NULL ," & _
                        "	[female] [numeric](18, 0) NULL ," & _
                        "	[child] [numeric](18, 0) NULL ," & _
                        "	[check_in_date] [datetime] NULL ," & _
                        "	[check_out_date] [datetime] NULL ," & _
                        "	[id] [int] Primary key IDENTITY (1, 1) NOT NULL ," & _
                        "	[book_upto] [datetime] NULL ," & _
                        "	[user_id] [int] NULL ," & _
                        "	[dept_id] [int] NULL ," & _
                        "	[deposite] [decimal](18, 0) NULL " & _
                        ") ", cn)
            cmd.ExecuteNonQuery()
            cn.Close()
        Catch Exp As System.Exception
            cn.Close()
        End Try
        Try
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
            cn.Open()
            ' billing_detail holds credit, debit and balance amounts per tourist_id and head_id.
            cmd = New SqlCommand("CREATE TABLE [dbo].[billing_detail] (" & _
                        "	[id] [int] Primary key IDENTITY (1, 1) NOT NULL ," & _
                        "	[tourist_id] [int] NULL ," & _
                        "	[head_id] [int] NULL ," & _
                        "	[date] [datetime] NULL ," & _
                        "	[amt_cr] [decimal](18, 0) NULL ," & _
                        "	[amt_dr] [decimal](18, 0) NULL ," & _
                        "	[balance] [decimal](18, 0) NULL ," & _
                        "	[user_id] [int] NULL ," & _
                        "	[dept_id] [int] NULL " & _
                        ") ", cn)

            cmd.ExecuteNonQuery()
            cn.Close()
        Catch Exp As System.Exception
            cn.Close()
        End Try
        Try
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
            cn.Open()
            ' CustomerDetail holds name, gender and age rows tied to a CustId.
            cmd = New SqlCommand("CREATE TABLE [dbo].[CustomerDetail] (" & _
                                    "	[id] [int] Primary key IDENTITY (1, 1) NOT NULL ," & _
                                    "	[CustId] [int] NULL ," & _
                                    "	[Name] [varchar] (50) NULL ," & _
                                    "	[Gender] [varchar] (10) NULL ," & _
                                    "	[Age] [int] NULL " & _
                                    ")  ", cn)

            cmd.ExecuteNonQuery()
            cn.Close()
        Catch Exp As System.Exception
            cn.Close()
        End Try
        Try
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
            cn.Open()
            ' RoomService items carry a float Rate and point to a cost center and a service head
            ' by id.
            cmd = New SqlCommand("CREATE TABLE [dbo].[RoomService] ([Id] [int] Primary key IDENTITY (1, 1) NOT NULL ," & _
                        "	[Name] [varchar] (50) NULL ," & _
                         "	[Rate] [float] NULL ," & _
                          "	[CostCenterId] [int] NULL ," & _
                           "	[ServiceHeadId] [int] NULL " & _
                        ")  ", cn)

            cmd.ExecuteNonQuery()
            cn.Close()
        Catch Exp As System.Exception
            cn.Close()
        End Try
        Try
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
            cn.Open()
            ' RoomServiceBillDetail stores rate, Qty and TotalAmount as int.
            cmd = New SqlCommand("CREATE TABLE [dbo].[RoomServiceBillDetail] (" & _
                                     "	[Id] [int] Primary key IDENTITY (1, 1) NOT NULL ," & _
                                     "	[ItemID] [int] NULL ," & _
                                     "	[rate] [int] NULL ," & _
                                     "	[RoomNo] [varchar] (50) NULL ," & _
                                     "	[CustomerId] [int] NULL ," & _
                                     "	[date1] [datetime] NULL ," & _
                                     "	[Qty] [int] NULL ," & _
                                     "	[TotalAmount] [int] NULL " & _
                                     ")  ", cn)

            cmd.ExecuteNonQuery()
            cn.Close()
        Catch Exp As System.Exception
            cn.Close()
        End Try
        Try
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
            cn.Open()
            ' CostCenterMaster has only an identity Id and a Name.
            cmd = New SqlCommand("CREATE TABLE [dbo].[CostCenterMaster] (	[Id] [int] Primary key IDENTITY (1, 1) NOT NULL ," & _
                        "	[Name] [varchar] (50) NULL " & _
                        ")  ", cn)

            cmd.ExecuteNonQuery()
            cn.Close()
        Catch Exp As System.Exception
            cn.Close()
        End Try
        Try
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
            cn.Open()
            ' RestBillDet lines point to their bill through RestBillHeadId. Rate uses the money
            ' type.
            cmd = New SqlCommand("CREATE TABLE [dbo].[RestBillDet] (	[Id] [int] Primary key IDENTITY (1, 1) NOT NULL ," & _
                        "	[RestBillHeadId] [int] NULL ," & _
                        "	[ItemName] [varchar] (50) NULL ," & _
                         "	[Rate] [money] NULL ," & _
                         "	[Qty] [int] NULL ," & _
                         "	[Date2] [datetime] NULL ," & _
                         "	[ItemId] [int] NULL  )  ", cn)
            cmd.ExecuteNonQuery()
            cn.Close()
        Catch Exp As System.Exception
            cn.Close()
        End Try
        Try
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
            cn.Open()
            ' In RestBillHead, BillStatus is NOT NULL without a default, so every bill insert must
            ' give it.
            cmd = New SqlCommand("CREATE TABLE [dbo].[RestBillHead] (	[Id] [int] Primary key IDENTITY (1, 1) NOT NULL ," & _
                        "	[BillNo] [int] NULL ," & _
                         "	[RestCustId] [int] NULL ,[RestTableId] [int] NULL ," & _
                         "	[Date1] [datetime] NULL ," & _
                         "	[GuestId] [int] NULL ," & _
                         "	[RoomId] [int] NULL ," & _
                         "	[WaiterName] [varchar] (50) NULL ," & _
                         "	[BillStatus] [bit] NOT NULL " & _
                        ") ", cn)
            cmd.ExecuteNonQuery()
            cn.Close()
        Catch Exp As System.Exception
            cn.Close()
        End Try
        Try
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
            cn.Open()
            ' In RestCustomer, Guest is NOT NULL without a default.
            cmd = New SqlCommand("CREATE TABLE [dbo].[RestCustomer] (" & _
                        "	[Id] [int] Primary key IDENTITY (1, 1) NOT NULL ," & _
                        "	[CustomerName] [varchar] (50) NULL ," & _
                        "[Add1] [varchar] (50) NULL ," & _
                        "	[Guest] [bit] NOT NULL " & _
                        ")  ", cn)

            cmd.ExecuteNonQuery()
            cn.Close()
        Catch Exp As System.Exception
            cn.Close()
        End Try

        Try
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
            cn.Open()
            ' In RestTableMaster, Status is NOT NULL without a default.
            cmd = New SqlCommand("CREATE TABLE [dbo].[RestTableMaster] (" & _
                        "	[Id] [int] Primary key IDENTITY (1, 1) NOT NULL ," & _
                        "[Name] [varchar] (20) NULL ," & _
                        "	[Status] [bit] NOT NULL " & _
                        ")  ", cn)

            cmd.ExecuteNonQuery()
            cn.Close()
        Catch Exp As System.Exception
            cn.Close()
        End Try
        Try
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
            cn.Open()
            cmd = New SqlCommand("CREATE TABLE [dbo].[RestWaiterMaster] (" & _
                        "	[Id] [int] Primary key IDENTITY (1, 1) NOT NULL ," & _
                        "	[Name] [varchar] (50) NULL ," & _
                        "	[Add1] [varchar] (50) NULL ," & _
                        "	[Phone] [varchar] (50) NULL ," & _
                        "[Mobile] [varchar] (50) NULL ," & _
                        "	[City] [varchar] (50) NULL ," & _
                        "	[Salary] [int] NULL " & _
                        ")  ", cn)

            cmd.ExecuteNonQuery()
            cn.Close()
        Catch Exp As System.Exception
            cn.Close()
        End Try
        Try
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
            cn.Open()
            ' btnOk_Click reads the SelectCompany row with id 1 for the report title, phone,
            ' mobile and company name. On a freshly created table that is the row inserted just
            ' below. City, Phon and Mobile are fixed-width char, which is why the login code trims
            ' the values it reads.
            cmd = New SqlCommand("CREATE TABLE [dbo].[SelectCompany] (" & _
                                    "	[Id] [int] Primary key IDENTITY (1, 1) NOT NULL ," & _
                                    "	[CompanyName] [varchar] (50) NULL ," & _
                                    "	[ReportTitle] [varchar] (50) NULL ," & _
                                    "	[Add1] [varchar] (50) NULL ," & _
                                    "	[Add2] [varchar] (50) NULL ," & _
                                    "	[City] [char] (20) NULL ," & _
                                    "	[Phon] [char] (20) NULL ," & _
                                    "	[Mobile] [char] (20) NULL " & _
                                    ")  ", cn)

            cmd.ExecuteNonQuery()
            cn.Close()
        Catch Exp As System.Exception
            cn.Close()
        End Try

        Try
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
            cn.Open()
            ' Seeds the company row. Phon and Mobile are passed as numbers, and SQL Server
            ' converts them implicitly to char. If SelectCompany already holds rows, this insert
            ' gets a later id, so the row with id 1 keeps its existing data.
            str1 = "insert into SelectCompany(CompanyName,ReportTitle,Add1,Add2,City,Phon,Mobile) values('Hotel India Ltd.','Hotel India Ltd.','Add1','Add2','City',123456,1236547890)"
            cmd = New SqlCommand(str1, cn)
            cmd.ExecuteNonQuery()
            cn.Close()
        Catch Exp As System.Exception
            cn.Close()
        End Try
        Try
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
            cn.Open()
            ' Seeds two user rows, neither of them admin. The first has an empty name, which
            ' btnOk_Click never accepts because it requires a non-empty username. Both inserts
            ' share one Try, so if the first fails the second is skipped.
            str1 = "insert into UserAcess(UserName,Pass,DeptId,Admin) values('','',1,0)"
            cmd = New SqlCommand(str1, cn)
            cmd.ExecuteNonQuery()
            str1 = "insert into UserAcess(UserName,Pass,DeptId,Admin) values('s','s',2,0)"
            cmd = New SqlCommand(str1, cn)
            cmd.ExecuteNonQuery()
            cn.Close()
        Catch Exp As System.Exception
            cn.Close()
        End Try


        Try
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
            cn.Open()
            ' Inserts seven charge heads in a fixed order with acc_id 1 to 7. On a freshly created
            ' head table the identity head_id comes out equal to acc_id. One failing insert skips
            ' all the following ones because they share this Try. Running setup again adds another
            ' seven rows, since nothing checks for existing names.
            str1 = "insert into head(head_name,acc_id) Values('Deposite',1)"
            cmd = New SqlCommand(str1, cn)
            cmd.ExecuteNonQuery()
            str1 = "insert into head(head_name,acc_id) Values('Extra bed',2)"
            cmd = New SqlCommand(str1, cn)
            cmd.ExecuteNonQuery()

            str1 = "insert into head(head_name,acc_id) Values('Rent',3)"
            cmd = New SqlCommand(str1, cn)
            cmd.ExecuteNonQuery()
            str1 = "insert into head(head_name,acc_id) Values('Room Servise',4)"
            cmd = New SqlCommand(str1, cn)
            cmd.ExecuteNonQuery()

            str1 = "insert into head(head_name,acc_id) Values('Extra Charge',5)"
            cmd = New SqlCommand(str1, cn)
            cmd.ExecuteNonQuery()

            str1 = "insert into head(head_name,acc_id) Values('Demage Charge',6)"
            cmd = New SqlCommand(str1, cn)
            cmd.ExecuteNonQuery()
            str1 = "insert into head(head_name,acc_id) Values('Cash Recived',7)"
            cmd = New SqlCommand(str1, cn)
            cmd.ExecuteNonQuery()

            cn.Close()
        Catch Exp As System.Exception
            cn.Close()
        End Try

        ' Shown whenever the handler reaches this line, even if every block above failed.
        MsgBox("Database Updated")
    End Sub

    ''' <summary>
    ''' Leaves the setup panel for the login panel and clears both boxes.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        GroupBox2.Visible = False
        GroupBox1.Visible = True
        txtPassWord.Text = ""
        txtUsername.Text = ""
    End Sub

    Private Sub MenuItem9_Select(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub MenuItem40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem40.Click
        Dim room As New HTRoomMaster
        room.ShowDialog()
    End Sub

    ''' <summary>
    ''' The tourist form opens as an MDI child of this window. After login, F2 triggers this same
    ''' item through ShortCut.
    ''' </summary>
    Private Sub MenuItem41_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem41.Click
        Dim TouristFrm As New HTTouristMaster
        TouristFrm.MdiParent = Me
        TouristFrm.Show()
    End Sub

    ''' <summary>
    ''' Nothing in this form reads rptstate. Each report item assigns its own number (1, 2, 3, 4, 5
    ''' or 7) before calling Show on a new htrptview.
    ''' </summary>
    Private Sub MenuItem42_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem42.Click
        Dim rptfrmr As New htrptview
        rptstate = 1
        rptfrmr.Show()

    End Sub

    Private Sub MenuItem43_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem43.Click
        Dim rptfrmr As New htrptview
        rptstate = 2
        rptfrmr.Show()
    End Sub

    Private Sub MenuItem44_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem44.Click
        Dim rptfrmr As New htrptview
        rptstate = 3
        rptfrmr.Show()
    End Sub

    ''' <summary>
    ''' Clears the shared bill number before opening the bill viewer. MenuItem2 does the same for
    ''' the deposit viewer.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        intBill_No = ""
        Dim frm As New htvieverbill
        frm.Show()
    End Sub

    ''' <summary>
    ''' A fixed pair of literal credentials opens the setup panel instead of logging in. Every other
    ''' input first loads the company data, then runs the billing record count check, and only then
    ''' checks UserAcess.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' Runs before the credentials are looked at, so the setup path also goes through it.
        Check_DataBase_Connection()
        If txtUsername.Text = "data" And txtPassWord.Text = "data" Then
            GroupBox1.Visible = False
            GroupBox3.Visible = False
            GroupBox2.Visible = True
            btnSetUpDataBase.Select()
        Else
            Try
                ' The company values are read from DATA.Tables(0) right after this CONNECT and
                ' before the Billing_Head CONNECT below replaces what is read.
                Str = " Select * from SelectCompany where id=1"
                CONNECT(Str, "SelectCompany ")
                ' If there is no row with id 1, the report globals keep their previous values and
                ' the title still adds the brackets around CompanyName1.
                If DATA.Tables(0).Rows.Count <> 0 Then
                    ReportTitle = Trim(DATA.Tables(0).Rows(0).Item("ReportTitle"))
                    ReportPhon = Trim(DATA.Tables(0).Rows(0).Item("Phon"))
                    ReportMobile = Trim(DATA.Tables(0).Rows(0).Item("Mobile"))
                    CompanyName1 = Trim(DATA.Tables(0).Rows(0).Item("Companyname"))
                End If
                Me.Text = "Hotel Management Software"
                ' For example, CompanyName1 "ABC" gives the title "Hotel Management Software ( ABC
                ' )".
                Me.Text = Me.Text & " ( " & CompanyName1 & " )"

                Str = " Select * from Billing_Head"
                CONNECT(Str, "Billing_Head")
                ' Counts every Billing_Head row. Below 1000 (for example, 999) the serial check is
                ' skipped and login continues at Step1. At 1000 or more, a matching serial file is
                ' required.
                If DATA.Tables(0).Rows.Count >= 1000 Then
                    ' An executable on drive C gives Disk "C:/". Path points at Icon\Sirial.txt
                    ' under the startup folder.
                    Disk = Mid(Application.ExecutablePath, 1, 1) & ":/"
                    Path = Application.StartupPath & "\Icon\Sirial.txt"
                    If System.IO.File.Exists(Path) Then
                        ' The file passes only if its content equals GenrateSirial for this drive.
                        ' In that case control jumps over the blocking branches to Step1.
                        If FileRead1(Path) = GenrateSirial(Disk) Then
                            GoTo Step1
                        Else
                            MsgBox("Demo Verson Expire, Contect To Office", MsgBoxStyle.Critical)
                            MsgBox("Rigistration Process Uncomplet, Contect To Office", MsgBoxStyle.Critical)
                            ' A mismatching file is deleted, so the next attempt goes through the
                            ' no-file branch. The serial panel then shows VolumeSerialNumber(Disk)
                            ' in TextBox1, and the serial is typed into TextBox2.
                            System.IO.File.Delete(Path)
                            GroupBox3.Visible = True
                            TextBox1.Text = VolumeSerialNumber(Disk)
                            TextBox2.Focus()
                        End If
                    Else
                        MsgBox("Demo Verson Expire, Contect To Office", MsgBoxStyle.Critical)
                        GroupBox1.Visible = False
                        GroupBox3.Visible = True
                        TextBox1.Text = VolumeSerialNumber(Disk)
                        TextBox2.Focus()
                    End If
                    ' Both blocking branches end here, so no UserAcess lookup happens until
                    ' btnoksirial_Click has written the file and the user presses OK again.
                    Exit Sub
                End If
Step1:
                ' DeptId is reset on each login attempt, and nothing below assigns it.
                DeptId = 0
                If cn.State = ConnectionState.Open Then
                    cn.Close()
                End If
                cn.Open()
                strstor = "select * from UserAcess where UserName=@UserName"
                cmd = New SqlCommand(strstor, cn)
                ' The username goes in as a parameter, so quotes in it need no escaping here,
                ' unlike UserLogin, which doubles them by hand.
                cmd.Parameters.AddWithValue("@UserName", txtUsername.Text)
                dr = cmd.ExecuteReader(CommandBehavior.Default)
                While dr.Read
                    ' Several rows can share a name, and the first whose Pass equals the typed
                    ' password wins. The non-empty check keeps the seeded empty-name row from ever
                    ' matching. dr(2) is the Id column by position.
                    If txtUsername.Text <> "" And txtUsername.Text = dr(0) And txtPassWord.Text = dr(1) Then
                        UserId = dr(2)
                        UserName = txtUsername.Text
                        Password = txtPassWord.Text
                        ' The connection is closed here because Exit Sub below leaves the loop
                        ' without reaching the cn.Close after it.
                        cn.Close()
                        MenuItem36.Visible = True
                        MenuItem37.Visible = True
                        MenuItem39.Visible = True
                        MenuItem19.Visible = True
                        MenuItem41.Visible = True
                        GroupBox1.Visible = False
                        GroupBox2.Visible = False
                        txtPassWord.Text = ""
                        ' The restaurant menus appear only when the shared Restaurent value is 2.
                        If Restaurent = 2 Then
                            MenuItem25.Visible = True
                            MenuItem26.Visible = True
                            MenuItem27.Visible = True
                        End If
                        ' Enables F2 on MenuItem41, then records the session row. The UserLoginId
                        ' taken from that row is what LogOut later updates.
                        Call ShortCut(True)
                        UserLogin("Login")
                        Exit Sub
                    End If
                End While
                ' Reached when no row matched, including when the reader returned no rows at all.
                MsgBox(" Invalid UserNmae OR PassWord", MsgBoxStyle.Critical)
                txtUsername.Text = ""
                txtPassWord.Text = ""
                txtUsername.Select()
                cn.Close()
            Catch Exp As System.Exception
                cn.Close()
                MsgBox(Exp.Message, MsgBoxStyle.Critical)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' "Login" inserts a row whose login and logout both hold the current time, formatted with
    ''' DateFormatStore, with status 0. It then takes MAX(id) of the table as UserLoginId. "LogOut"
    ''' stamps the logout time and sets status 1 on the row with that id, and only if the username
    ''' also matches. Any other argument does nothing. Single quotes in UserName are doubled so a
    ''' name such as O'Neil stays inside the SQL literal.
    ''' </summary>
    Public Sub UserLogin(ByVal Login As String)
        If Login = "Login" Then
            CONNECT("Insert into UserLogin(username,userid,login,logout,status) values('" & Replace(UserName, "'", "''") & "'," & UserId & ",'" & Format(Now, DateFormatStore) & "','" & Format(Now, DateFormatStore) & "',0)", "userlogin")
            ' MAX(id) reads the highest id in the whole table. That is this insert's row as long
            ' as no other insert landed in between.
            CONNECT("select MAX(id) from userlogin", "userlogin")
            If DATA.Tables(0).Rows.Count = 0 Then
                MsgBox(" User Login Error", MsgBoxStyle.OkOnly)
            Else
                UserLoginId = DATA.Tables(0).Rows(0).Item(0)
            End If
        ElseIf Login = "LogOut" Then
            CONNECT("update UserLogin set logout='" & Format(Now, DateFormatStore) & "',status=1 where id=" & UserLoginId & " and username='" & Replace(UserName, "'", "''") & "'", "userlogin")
        End If
    End Sub

    ''' <summary>
    ''' F2 opens the Booking screen only while someone is logged in. The item is disabled as well,
    ''' since a shortcut set to None can stay bound (as under Mono).
    ''' </summary>
    Public Sub ShortCut(ByVal TF As Boolean)
        MenuItem41.Enabled = TF
        If TF Then
            MenuItem41.Shortcut = System.Windows.Forms.Shortcut.F2
        Else
            MenuItem41.Shortcut = System.Windows.Forms.Shortcut.None
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub txtUserName_KeyDown1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            txtPassWord.Select()
        End If
    End Sub

    Private Sub cmbDepartment_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            txtUsername.Select()
        End If
    End Sub

    ''' <summary>
    ''' At start only the login panel is shown. These four menus stay hidden until btnOk_Click
    ''' reveals them.
    ''' </summary>
    Private Sub MDI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GroupBox1.Visible = True
        MenuItem36.Visible = False
        MenuItem37.Visible = False
        MenuItem39.Visible = False
        MenuItem19.Visible = False
    End Sub

    ''' <summary>
    ''' Logout hides every menu that login can reveal, including the restaurant items whatever the
    ''' Restaurent value. It then turns F2 off, closes the session row and returns focus to the
    ''' password box.
    ''' </summary>
    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem14.Click
        MenuItem36.Visible = False
        MenuItem37.Visible = False
        MenuItem39.Visible = False
        MenuItem19.Visible = False
        MenuItem41.Visible = False
        MenuItem25.Visible = False
        MenuItem26.Visible = False
        MenuItem27.Visible = False
        GroupBox1.Visible = True
        GroupBox2.Visible = False
        Call ShortCut(False)
        UserLogin("LogOut")
        txtPassWord.Focus()
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        intBill_No = ""
        ' DepositType 0 here and 2 under MenuItem4 are the two values this form assigns before
        ' opening htFrmDepositeViewer.
        DepositType = 0
        Dim frm As New htFrmDepositeViewer
        frm.Show()
    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        ' This path sets DepositType but does not clear intBill_No.
        DepositType = 2
        Dim frm As New htFrmDepositeViewer
        frm.Show()
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        Dim rptfrmr As New htrptview
        rptstate = 4
        rptfrmr.Show()

    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        Dim rptfrmr As New htrptview
        rptstate = 5
        rptfrmr.Show()

    End Sub

    Private Sub MenuItem16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem16.Click
        Dim frm As New Temp
        frm.Show()
    End Sub

    Private Sub MenuItem17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem17.Click
        Dim rptfrmr As New htrptview
        rptstate = 7
        rptfrmr.Show()
    End Sub

    Private Sub MenuItem18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem18.Click
        Dim frm As New frmRoomStatus
        frm.Show()
    End Sub

    Private Sub MenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        UserFormType = 2
        Dim user As New UserEntry
        user.ShowDialog()
    End Sub

    Private Sub MenuItem19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem19.Click

    End Sub

    ''' <summary>
    ''' The guest dialog gets UserFormType 3 and this menu's caption in MenuName. MenuItem20 opens
    ''' the same dialog with 4 and its own caption.
    ''' </summary>
    Private Sub MenuItem12_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem12.Click
        UserFormType = 3
        MenuName = MenuItem12.Text
        Dim guest As New frmGuest
        guest.ShowDialog()

    End Sub

    Private Sub MenuItem20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem20.Click
        UserFormType = 4
        MenuName = MenuItem20.Text
        Dim guest As New frmGuest
        guest.ShowDialog()
    End Sub

    Private Sub MenuItem21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem21.Click
        Dim roomstatus As New frmRoomStatus
        roomstatus.ShowDialog()
    End Sub

    Private Sub MenuItem22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem22.Click
        Dim photo As New frmPhotoShow
        photo.ShowDialog()
    End Sub

    Private Sub MenuItem23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem23.Click
        Dim obj As New frmRoomServiceMaster
        obj.ShowDialog()
    End Sub

    Private Sub MenuItem24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem24.Click
        Dim obj As New frmCostCenterMater
        obj.ShowDialog()
    End Sub

    ''' <summary>
    ''' The reservation viewer opens with UserFormType 5, and the restaurant viewer under MenuItem28
    ''' with 7.
    ''' </summary>
    Private Sub MenuItem15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem15.Click
        UserFormType = 5
        Dim obj As New frmReservcationViewer
        obj.Show()
    End Sub

    Private Sub MenuItem25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim obj As New frmCustomerTree
        obj.Show()
    End Sub

    Private Sub MenuItem25_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem25.Click
        Dim obj As New frmRestTableMaster
        obj.ShowDialog()
    End Sub

    Private Sub MenuItem26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem26.Click
        Dim obj As New frmWaiterMaster
        obj.ShowDialog()
    End Sub

    ''' <summary>
    ''' Unlike the restaurant table and waiter masters, which open as modal dialogs, the restaurant
    ''' form opens as an MDI child.
    ''' </summary>
    Private Sub MenuItem27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem27.Click
        Dim obj As New frmRestoRant
        obj.MdiParent = Me
        obj.Show()
    End Sub

    Private Sub MenuItem28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem28.Click
        UserFormType = 7
        Dim obj As New VfrmRestViewer
        obj.Show()
    End Sub

    ''' <summary>
    ''' Accepts the typed serial only if it equals GenrateSirial for the drive found at login.
    ''' FileWrite(Path, Disk) then creates the file that the next login compares, and the login
    ''' panel returns so the user presses OK again.
    ''' </summary>
    Private Sub btnoksirial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnoksirial.Click
        If GenrateSirial(Disk) = TextBox2.Text Then
            FileWrite(Path, Disk)
            MsgBox("Process Complate", MsgBoxStyle.OkOnly)
            GroupBox3.Visible = False
            GroupBox1.Visible = True
        Else
            ' A wrong serial clears the box and keeps the serial panel open for another try.
            TextBox2.Text = ""
            MsgBox("Please Contect To Office, And Get Sirial No", MsgBoxStyle.Critical)
            TextBox2.Focus()
        End If

    End Sub

    Private Sub btnCancelsirial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelsirial.Click
        Me.Close()
    End Sub

    Private Sub MenuItem29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem29.Click
        Dim obj As New frmSelectCompny
        obj.ShowDialog()
    End Sub

    ''' <summary>
    ''' Rewrites both status bar panels on each tick with the current time and the current UserName.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        StatusBar1.Panels.Item(0).Text = "Date:- " & Now
        StatusBar1.Panels.Item(1).Text = "User Name : -" & UserName
    End Sub

    Private Sub MenuItem11_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem11.Click
        Dim frmHis As New frmHistry
        frmHis.ShowDialog()
    End Sub

    ''' <summary>
    ''' Enter in the username box moves focus to the password box, whose own Enter handler then runs
    ''' the login.
    ''' </summary>
    Private Sub txtUsername_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUsername.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtPassWord.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Closing the form always calls LogOut, even when no login happened in this run. The update
    ''' then changes only a row matching the current UserLoginId and UserName.
    ''' </summary>
    Private Sub MDI_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        UserLogin("LogOut")
    End Sub

    Private Sub MenuItem30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem30.Click
        Dim F As New frmUserLoginHistry
        F.ShowDialog()
    End Sub
End Class
