Imports System.Threading

' Start, database setup, login, the demo check, logoff and exit.
Public Class StartTests

    <Fact>
    Public Sub StartOpensTheMainWindowWithTheLoginBox()
        ' LogIn runs first so the database server is up and sIniPath points at a set-up database
        ' before Main.main starts a second MDI on its own thread.
        Dim loggedIn = Ui.LogIn()
        Dim program As New Thread(AddressOf Main.main)
        program.Start()
        Dim window As MDI = Nothing
        For tries = 1 To 100
            ' The started program's window is any MDI other than the logged-in one; the loop waits
            ' up to 100 tries of 100 ms for it to become visible.
            window = Application.OpenForms.OfType(Of MDI)().FirstOrDefault(Function(f) f IsNot loggedIn)
            If window IsNot Nothing AndAlso window.Visible Then Exit For
            Thread.Sleep(100)
        Next
        ' The window belongs to the program thread, so its controls are read through Invoke:
        ' before anyone logs in, the login panel shows and the menus are hidden.
        Dim loginShown As Boolean = CBool(window.Invoke(Function() window.GroupBox1.Visible AndAlso Not window.MenuItem41.Visible))
        ' Closing the window on its own thread lets main return, which Join then waits up to 5
        ' seconds for.
        window.Invoke(New MethodInvoker(AddressOf window.Close))
        Assert.True(program.Join(5000))
        Assert.True(loginShown)
    End Sub

    <Fact>
    Public Sub SetUpCreatesTheTablesAndSeedRows()
        Ui.LogIn()
        Assert.Contains("Database Updated", Ui.Seen)
        Assert.Equal("Hotel India Ltd.", Ui.Rows("select CompanyName from SelectCompany").Rows(0)(0))
        Assert.Equal(1, Ui.Rows("select * from UserAcess where UserName='s' and Pass='s'").Rows.Count)
        Assert.Equal(7, Ui.Rows("select * from head").Rows.Count)
        For Each table In {"room_mast", "Histry", "reserve", "tourist_mast", "billing_head", "billing_detail", "CustomerDetail", "RoomService",
                           "RoomServiceBillDetail", "CostCenterMaster", "RestBillDet", "RestBillHead", "RestCustomer", "RestTableMaster", "RestWaiterMaster"}
            ' Rows fills through SqlDataAdapter, so a missing table throws and fails the test.
            Ui.Rows("select * from " & table)
        Next
    End Sub

    <Fact>
    Public Sub LoginShowsTheMenusAndCompanyAndRecordsTheLogin()
        Dim window = Ui.LogIn()
        Assert.True(window.MenuItem41.Visible)
        Assert.Equal("Hotel Management Software ( Hotel India Ltd. )", window.Text)
        Dim login = Ui.Rows("select UserName, Status from UserLogin")
        Assert.Equal("s", login.Rows(0)("UserName"))
        ' Status 0 marks a login; logging off sets it to 1, as the logoff test checks.
        Assert.Equal(0, login.Rows(0)("Status"))
    End Sub

    <Fact>
    Public Sub WrongPasswordIsRefused()
        Dim window = Ui.LogIn()
        ' Logging off first brings back the login panel, so a second login can be tried on the
        ' same window.
        window.MenuItem14.PerformClick()
        window.txtUsername.Text = "s"
        window.txtPassWord.Text = "x"
        window.btnOk.PerformClick()
        Assert.Contains(" Invalid UserNmae OR PassWord", Ui.Seen)
        Assert.False(window.MenuItem41.Visible)
        ' The seeded row with an empty name and password opens nothing either.
        Ui.Seen.Clear()
        window.txtUsername.Text = ""
        window.txtPassWord.Text = ""
        window.btnOk.PerformClick()
        ' Equal on a one-item array proves the empty login shows exactly this one message.
        Assert.Equal({" Invalid UserNmae OR PassWord"}, Ui.Seen)
        Assert.False(window.MenuItem36.Visible)
    End Sub

    <Fact>
    Public Sub DemoCheckHoldsAtAThousandBills()
        Dim window = Ui.LogIn()
        window.MenuItem14.PerformClick()
        Using connection As New SqlClient.SqlConnection(Main.ST1)
            connection.Open()
            ' Exactly 1000 billing_head rows, with nothing else booked, are enough to block the
            ' login.
            For bill = 1 To 1000
                Dim insert As New SqlClient.SqlCommand("insert into billing_head(bill_no) values(@bill)", connection)
                insert.Parameters.AddWithValue("@bill", bill)
                insert.ExecuteNonQuery()
            Next
        End Using
        window.txtUsername.Text = "s"
        window.txtPassWord.Text = "s"
        window.btnOk.PerformClick()
        Assert.Contains("Demo Verson Expire, Contect To Office", Ui.Seen)
        Assert.False(window.MenuItem41.Visible)
    End Sub

    <Fact>
    Public Sub LogoffWritesTheLogoutAndExitCloses()
        Dim window = Ui.LogIn()
        window.MenuItem14.PerformClick()
        Assert.True(window.GroupBox1.Visible)
        ' The database setup panel does not stay open to whoever comes next, nor does F2 (the
        ' Booking shortcut) open the Booking screen.
        Assert.False(window.GroupBox2.Visible)
        Assert.False(window.MenuItem41.Visible)
        ' ProcessCmdKey is protected, so it is called through reflection to press F2 as the
        ' keyboard would.
        GetType(Form).GetMethod("ProcessCmdKey", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(window, New Object() {New Message, Keys.F2})
        Assert.Empty(window.MdiChildren)
        Assert.Equal(1, Ui.Rows("select Status from UserLogin").Rows(0)(0))
        ' MenuItem13 exits, which hides the main window.
        window.MenuItem13.PerformClick()
        Assert.False(window.Visible)
    End Sub
End Class
