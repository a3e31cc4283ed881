' Test helper. Run the tests with the README's test command (tests/run).
'   Ui.LogIn()            starts the SQL Server stand-in once, gives the test a fresh database, sets it
'                         up through MDI (data/data, "SetUp DataBase"), logs in as s/s and returns MDI.
'   Ui.Reply(...)         queues answers for the dialogs the program opens: a String for an InputBox or
'                         a file dialog (the file's path), a MsgBoxResult for a MsgBox. A dialog with no
'                         queued answer takes its default (a MsgBox its first button, an InputBox its
'                         default text).
'   Ui.Seen               the texts of every MsgBox and InputBox prompt shown since the last LogIn.
'   Ui.Raise(c, "DoubleClick"[, e])  raises a control's event, as a user's click or key would.
'   Ui.Rows(sql)          the rows of a query on the test's database.
'   Ui.Printed(steps)     what the steps printed (the report stand-in's PrintToPrinter writes a line).
'   Ui.MonthFirst(steps)  runs the steps under a month-first culture (en-US), as on a machine set so.
Imports System.Data.SqlClient
Imports System.Diagnostics
Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Module Ui
    Public ReadOnly Seen As New List(Of String)
    Private ReadOnly replies As New Queue(Of Object)
    Private ReadOnly answered As New HashSet(Of Form)
    Private server As Process
    Private port As Integer
    Private databases As Integer
    Private current As MDI

    Public Sub Reply(ByVal ParamArray answers() As Object)
        SyncLock replies
            For Each given In answers
                replies.Enqueue(given)
            Next
        End SyncLock
    End Sub

    Public Function LogIn() As MDI
        StartServer()
        If current IsNot Nothing Then current.Dispose()
        SyncLock replies
            replies.Clear()
            Seen.Clear()
        End SyncLock
        databases += 1
        Dim ini = IO.Path.Combine(IO.Path.GetTempPath(), "hotel-test-" & port & ".xml")
        IO.File.WriteAllText(ini, "<System><Server>127.0.0.1," & port & "</Server><DataBase>test" & databases & _
            "</DataBase><User>test</User><Pass>test</Pass></System>")
        Main.sIniPath = ini
        current = New MDI
        current.Show()
        current.txtUsername.Text = "data"
        current.txtPassWord.Text = "data"
        current.btnOk.PerformClick()
        current.btnSetUpDataBase.PerformClick()
        current.btnExit.PerformClick()
        current.txtUsername.Text = "s"
        current.txtPassWord.Text = "s"
        current.btnOk.PerformClick()
        Application.DoEvents()
        Return current
    End Function

    Public Sub Raise(ByVal target As Control, ByVal eventName As String, Optional ByVal e As EventArgs = Nothing)
        Dim raiser = target.GetType().GetMethod("On" & eventName, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public)
        raiser.Invoke(target, New Object() {If(e, EventArgs.Empty)})
    End Sub

    Public Function Rows(ByVal sql As String) As DataTable
        Dim table As New DataTable
        Using connection As New SqlConnection(Main.ST1)
            Call New SqlDataAdapter(sql, connection).Fill(table)
        End Using
        Return table
    End Function

    Public Function Printed(ByVal steps As Action) As String
        Dim original = Console.Out
        Dim text As New IO.StringWriter
        Console.SetOut(text)
        Try
            steps()
        Finally
            Console.SetOut(original)
        End Try
        Return text.ToString()
    End Function

    Public Sub MonthFirst(ByVal steps As Action)
        Dim original = Thread.CurrentThread.CurrentCulture
        Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        Try
            steps()
        Finally
            Thread.CurrentThread.CurrentCulture = original
        End Try
    End Sub

    Private Sub StartServer()
        If server IsNot Nothing Then Exit Sub
        Dim probe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        probe.Start()
        port = CType(probe.LocalEndpoint, Net.IPEndPoint).Port
        probe.Stop()
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "hotel-test-" & port)
        IO.Directory.CreateDirectory(folder)
        server = Process.Start(New ProcessStartInfo("dotnet", """" & Environment.GetEnvironmentVariable("HOTEL_SQLSERVER") & """ " & port & " """ & folder & """") With {.UseShellExecute = False})
        ' tests/run ends the stand-in by this process id.
        IO.File.WriteAllText(Environment.GetEnvironmentVariable("HOTEL_SQLSERVER_PID"), CStr(server.Id))
        For tries = 1 To 100
            Try
                Using client As New Net.Sockets.TcpClient("127.0.0.1", port)
                End Using
                Exit For
            Catch ex As Net.Sockets.SocketException
                Thread.Sleep(100)
            End Try
        Next
        Dim watcher As New Thread(AddressOf AnswerDialogs) With {.IsBackground = True}
        watcher.Start()
    End Sub

    ' Answers the message, input and file boxes that the program opens modally, on their own thread.
    Private Sub AnswerDialogs()
        Do
            Thread.Sleep(30)
            Try
                For Each dialog As Form In Application.OpenForms
                    If Not dialog.Modal OrElse Not dialog.IsHandleCreated OrElse answered.Contains(dialog) Then Continue For
                    Dim isMessage = dialog.GetType().Name = "MessageBoxForm"
                    If Not isMessage AndAlso dialog.GetType() IsNot GetType(Form) AndAlso dialog.GetType().Name <> "DialogForm" Then Continue For
                    answered.Add(dialog)
                    Dim shown = dialog
                    dialog.BeginInvoke(New MethodInvoker(Sub() AnswerDialog(shown, isMessage)))
                Next
            Catch ex As InvalidOperationException
            End Try
        Loop
    End Sub

    Private Sub AnswerDialog(ByVal dialog As Form, ByVal isMessage As Boolean)
        Dim given As Object = Nothing
        SyncLock replies
            If replies.Count > 0 AndAlso (TypeOf replies.Peek() Is MsgBoxResult) = isMessage Then given = replies.Dequeue()
        End SyncLock
        If isMessage Then
            Seen.Add(CStr(dialog.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(dialog)))
            Dim buttons = CType(dialog.GetType().GetField("buttons", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(dialog), Button())
            If given Is Nothing Then buttons(0).PerformClick() Else dialog.DialogResult = CType(given, DialogResult)
        ElseIf dialog.GetType().Name = "DialogForm" Then
            Dim picker = dialog.GetType().GetField("owner", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(dialog)
            Field(Of ComboBox)(picker, "fileNameComboBox").Text = CStr(given)
            Field(Of Button)(picker, "openSaveButton").PerformClick()
        Else
            For Each part As Control In dialog.Controls
                If TypeOf part Is Label Then Seen.Add(part.Text)
                If TypeOf part Is TextBox AndAlso given IsNot Nothing Then part.Text = CStr(given)
            Next
            dialog.DialogResult = DialogResult.OK
        End If
    End Sub

    Private Function Field(Of T)(ByVal owner As Object, ByVal name As String) As T
        Return CType(GetType(FileDialog).GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(owner), T)
    End Function
End Module
