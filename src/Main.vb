''' <summary>
''' Holds the application's global state and shared helpers. main opens the MDI window.
''' Check_DataBase_Connection must run first: it reads the XML settings and builds the shared SQL
''' connections. CONNECT, CONNECT1 and Histry then query or write through CON, and the queries fill
''' the public DATA or DATA1 datasets that callers read afterwards. A machine key is derived from
''' the disk volume serial by VolumeSerialNumber and GenrateSirial, and FileWrite and FileRead1
''' store and read it.
''' </summary>
Module Main
    Public frmobj As Object
    Public room_id As String
    Public DeptId As Integer
    Public DeptName As String
    Public UserId As Integer
    Public UserLoginId As Integer
    Public UserName As String
    Public Password As String
    Public CanAddId As Integer
    Public CanEditId As Integer
    Public CanDeleteId As Integer
    Public UserFormType As Integer
    Public FormType As String 'need for User form type and Settings form type
    Public billheadtranstype As Integer
    Public TraTable As String
    Public TraHeadTable As String
    Public rptstate As Integer
    Public Demoverson As Integer = 1
    Public Restaurent As Integer = 2
    ''' <summary>
    ''' Dates are shown day first but stored year first, so a value moving between the screen and
    ''' the database has to be reformatted between these two patterns.
    ''' </summary>
    Public DateFormatShow As String = "dd/MM/yyyy"
    Public DateFormatStore As String = "yyyy/MM/dd"
    Public DateFormatShow_MM_DD_YYYY As String = "MM/dd/yyyy"
    Public DateTimeFormat As String = "hh:mm:ss"
    Public intbill_id As Integer
    Public intdeposite_id As Integer
    Public inttourist_id As Integer
    Public DepartmentIndex As Integer 'if DepartmentIndex =0 ==> all departments other than restarant// 
    '                                                if DepartmentIndex =1 ==> Restarant Main Menu
    Public DepositType As Integer
    Public DepositeClick As Boolean
    Public intBill_No As String
    Public MenuName As String
    Public CustomerId As String
    Public Room As String
    Public BillNo As String
    Public RoomId As String
    Public ReportPhon As String
    Public ReportMobile As String
    Public ReportTitle As String
    Public CompanyName1 As String
    Public RestBill As Integer

    ''' <summary>
    ''' Scratch fields for GenrateSirial and FileRead1 live at module level. Each call overwrites
    ''' them, and i is shared by the loops in both.
    ''' </summary>
    Private t2 As String
    Private s As String
    Public line As String
    Public Path As String
    Private t4 As String
    Private t3 As String
    Private t As String
    Private i As Integer

    Private clsIni As New clsIniFile   ' Class مخصص لقراءة sIniPath وجلب القيم التي بداخله
    Public sIniPath As String = Application.StartupPath & "\IniAsset.xml"

    Public ST1 As String
    ''' <summary>
    ''' All four connections get the same string from Check_DataBase_Connection and stay Nothing
    ''' until it succeeds. Only CON is used by this module's helpers.
    ''' </summary>
    Public CON As SqlClient.SqlConnection
    Public cn As SqlClient.SqlConnection
    Public cn1 As SqlClient.SqlConnection
    Public cn5 As SqlClient.SqlConnection
    Public DATA As New DataSet
    Public DATA1 As DataSet
    Public T1 As Date
    Public cmd As SqlClient.SqlCommand
    Public StrSelect As String
    Public Str As String
    Private dr As SqlClient.SqlDataReader
    Public TotalAmmount As Integer
    Dim Stor As Integer
    Public GLOB As Integer  'if GLOB =0 its mean the save proccess is from Details form 
    '                  if GLOB =1 its mean the save proccess is from pop up item form [Table form]  
    Public RoomNameStor As String
    Public RoomNameStorDeposite As String

    ' -----The follwong 4 Variables read From XmlFile by الكلاس clsIniFile
    Private Server_Name As String
    Private Pass As String
    Private User_Name As String
    Private DataBase_Name As String
    ' --------------------------

    '***** CheckSirial Number On Machine by API Function
    Declare Function GetVolumeSerialNumber Lib "kernel32" Alias "GetVolumeInformationA" _
       (ByVal lpRootPathName As String, _
        ByVal lpVolumeNameBuffer As String, ByVal nVolumeNameSize As Integer, _
        ByRef lpVolumeSerialNumber As Integer, _
        ByRef lpMaximumComponentLength As Integer, ByRef lpFileSystemFlags As Integer, _
        ByVal lpFileSystemNameBuffer As String, _
        ByVal nFileSystemNameSize As Integer) As Integer
    ' **************

    Public Sub main()
        Dim f As New MDI
        Application.Run(f)
    End Sub

    ''' <summary>
    ''' Returns True only when the settings file was read and the connections were built. The result
    ''' is preset to False, so both the early exit and any caught exception report failure. No
    ''' connection is opened here, so bad credentials show up only at the first Open.
    ''' </summary>
    Public Function Check_DataBase_Connection() As Boolean
        Try
            Check_DataBase_Connection = False

            If clsIni.iniFileRead(sIniPath) = False Then Exit Function

            Server_Name = clsIni.Server_Name
            DataBase_Name = clsIni.Main_DataBase
            User_Name = clsIni.User_Name
            Pass = clsIni.Password

            ST1 = "user id =" & User_Name & "; password=" & Pass & "; initial catalog = " & DataBase_Name & "; server=" & Server_Name & " "
            CON = New SqlClient.SqlConnection(ST1)
            cn = New SqlClient.SqlConnection(ST1)
            cn1 = New SqlClient.SqlConnection(ST1)
            cn5 = New SqlClient.SqlConnection(ST1)

            Check_DataBase_Connection = True

        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Runs a SELECT into a new DataSet named FNAME. The table mapping renames the adapter's
    ''' default "Table" to FNAME, so callers read the rows from DATA.Tables(FNAME). CON is opened if
    ''' it is closed and left open for later calls. On error the message is shown and DATA keeps
    ''' whatever had been set before the failure.
    ''' </summary>
    Public Sub CONNECT(ByVal QR As String, ByVal FNAME As String) 'create ADBNSTR Con D.B
        Try
            Dim AD As New SqlClient.SqlDataAdapter
            DATA = New DataSet(FNAME)
            DATA.Clear()
            DATA.Tables.Clear()
            Dim CM As New SqlClient.SqlCommand(QR) 'QR=qery FNAME=view name
            CM.CommandType = CommandType.Text
            If CON.State = ConnectionState.Closed Then CON.Open()
            CM.Connection = CON
            AD.SelectCommand = CM
            AD.TableMappings.Add("Table", FNAME)
            AD.Fill(DATA)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Same as CONNECT, but it fills DATA1, so a second result set can be held while DATA is still
    ''' in use.
    ''' </summary>
    Public Sub CONNECT1(ByVal QR As String, ByVal FNAME As String) 'create ADBNSTR Con D.B
        Try
            Dim AD As New SqlClient.SqlDataAdapter
            DATA1 = New DataSet(FNAME)
            DATA1.Clear()
            DATA1.Tables.Clear()
            Dim CM As New SqlClient.SqlCommand(QR) 'QR=qery FNAME=view name
            CM.CommandType = CommandType.Text
            If CON.State = ConnectionState.Closed Then CON.Open()
            CM.Connection = CON
            AD.SelectCommand = CM
            AD.TableMappings.Add("Table", FNAME)
            AD.Fill(DATA1)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Key filter: returns the code unchanged for the digits 0 to 9, backspace (8) and period (46),
    ''' and 0 for anything else. For example 97 ('a') gives 0 and 53 ('5') gives 53.
    ''' </summary>
    Public Function isNumber(ByVal sKeyAscii As Integer) As Integer
        If Not ((sKeyAscii >= Asc("0") And sKeyAscii <= Asc("9")) Or sKeyAscii = 8 Or sKeyAscii = 46) Then
            Return 0
        End If
        Return sKeyAscii
    End Function
    ''' <summary>
    ''' Returns a string built from the volume serial of RootPath, or ten zeros if the API call
    ''' fails. The absolute serial is padded on the right with zeros to ten digits, then its halves
    ''' are swapped: 123456 becomes 1234560000, which gives 60000 &amp; 12345 = 6000012345. Serials
    ''' of one to four digits are not padded.
    ''' </summary>
    Public Function VolumeSerialNumber(ByVal RootPath As String) As String

        '***** declarations 

        Dim vsn As Integer             ' to put the volume serial number
        Dim i1 As Integer              ' dummy variable
        Dim i2 As Integer              ' dummy variable
        Dim i3 As Integer              ' dummy variable 
        Dim txt1 As String = ""        ' dummy variable 
        Dim txt2 As String = ""        ' dummy variable 

        '***** return the volume serial number 

        If GetVolumeSerialNumber(RootPath, txt1, 0, vsn, i1, i2, txt2, 0) Then
            Dim hex As Object
            ' The volume serial is unsigned but arrives in a signed Integer, so it can be
            ' negative; Abs drops the sign.
            hex = Math.Abs(vsn)
            If Len(hex) = 15 Then
                hex = Left(hex, 10)
            ElseIf Len(hex) = 14 Then
                hex = Left(hex, 10)
            ElseIf Len(hex) = 13 Then
                hex = Left(hex, 10)
            ElseIf Len(hex) = 12 Then
                hex = Left(hex, 10)
            ElseIf Len(hex) = 11 Then
                hex = Left(hex, 10)
            ElseIf Len(hex) = 9 Then
                hex = hex & "0"
            ElseIf Len(hex) = 8 Then
                hex = hex + "00"
            ElseIf Len(hex) = 7 Then
                hex = hex + "000"
            ElseIf Len(hex) = 6 Then
                hex = hex + "0000"
            ElseIf Len(hex) = 5 Then
                hex = hex + "00000"
            End If
            hex = Right(hex, 5) & Left(hex, 5)
            VolumeSerialNumber = hex

        Else

            VolumeSerialNumber = "0000000000"

        End If

    End Function

    ''' <summary>
    ''' Returns the first line of the file through the module field line. If the file is missing or
    ''' cannot be read, whatever line held from an earlier call is returned, which is Nothing on
    ''' first use. An empty file gives Nothing from ReadLine.
    ''' </summary>
    Public Function FileRead1(ByVal path As String) As String
        If System.IO.File.Exists(path) Then
            Dim objReader As System.IO.StreamReader
            Try
                objReader = New System.IO.StreamReader(path)
                For i = 1 To 1
                    line = objReader.ReadLine()
                Next i
                objReader.Close()
            Catch ex As Exception
            End Try
        End If
        Return line
    End Function
    Public Sub FileWrite(ByVal path As String, ByVal Disk As String)
        ' An existing file is never overwritten, so the key is written once per path and later
        ' calls do nothing.
        If Not System.IO.File.Exists(path) Then
            Dim objWriter As System.IO.StreamWriter = System.IO.File.CreateText(path)
            objWriter.WriteLine(GenrateSirial(Disk))
            objWriter.Flush()
            objWriter.Close()
        End If
    End Sub

    ''' <summary>
    ''' Swaps each adjacent pair of characters in the ten-character volume string. It then puts the
    ''' last five characters first, the literal 123 in the middle and the first five last. Example:
    ''' 1234567890 becomes 2143658709, which gives 58709 &amp; 123 &amp; 21436 = 5870912321436.
    ''' </summary>
    Public Function GenrateSirial(ByVal Disk As String) As String
        s = VolumeSerialNumber(Disk)
        t = ""
        For i = 1 To 10 Step 2
            t2 = Mid(s, i, 1)
            t3 = Mid(s, i + 1, 1)
            t4 = t3 & t2
            t = t & t4
        Next i
        Return Right(t, 5) & "123" & Left(t, 5)
    End Function

    ''' <summary>
    ''' Inserts one row per call through a parameterized command. Nothing strings are stored as
    ''' empty strings. Date1 receives the current time as text in the machine's regional format, so
    ''' the stored form changes with those settings.
    ''' </summary>
    Public Sub Histry(ByVal BillNo As Integer, ByVal Disc As String, ByVal OldDisc As String, ByVal newDisc As String)
        Try
            Dim CM As New SqlClient.SqlCommand("Insert into Histry(BillNo,Disc,OldDisc,NewDisc,Date1)values(@BillNo,@Disc,@OldDisc,@NewDisc,@Date1)", CON)
            CM.Parameters.AddWithValue("@BillNo", BillNo)
            CM.Parameters.AddWithValue("@Disc", If(Disc, ""))
            CM.Parameters.AddWithValue("@OldDisc", If(OldDisc, ""))
            CM.Parameters.AddWithValue("@NewDisc", If(newDisc, ""))
            CM.Parameters.AddWithValue("@Date1", CStr(Now))
            If CON.State = ConnectionState.Closed Then CON.Open()
            CM.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns a day count between d3 and d4 based on whether each time falls in the AM or PM half,
    ''' read from the end of each date's string form. AM to PM adds 2 to the day difference, so 9 AM
    ''' to 3 PM on the same day gives 2. PM to AM adds 1. Matching halves add 1 on the same date and
    ''' 2 otherwise. If either string has no AM/PM marker, as with a 24-hour format, no branch
    ''' matches and 0 is returned.
    ''' </summary>
    Public Function Over12(ByVal d3 As Date, ByVal d4 As Date) As Integer
        Dim Date3 As Date = d3
        Dim Date4 As Date = d4
        Dim days As Integer
        'hr1 ---->  كم الساعة في التاريخ 3
        'hr2 ---->  كم الساعة في التاريخ 4   

        Dim hr1 As String = Date3
        Dim hr2 As String = Date4

        'حالة1 11:15:00AM   11:05:00 AM  نهاري
        'حالة2 11:15:00AM    03:03:00 PM نهاري
        'حالة3 03:17:00PM   06:11:00AM  ليلي
        'حالة4 04:11:0PM     11:11:00PM  ليلي

        If Trim(Mid(Date3, (hr1.Length) - 2, hr1.Length)) = "AM" And _
            Trim(Mid(Date4, (hr2.Length) - 2, hr2.Length)) = "AM" Then

            days = DateDiff(DateInterval.Day, d3, d4)

            ' Example: 10:00 AM to 10:00 AM the next day gives 1 + 2 = 3, and two times on the
            ' same morning give 0 + 1 = 1.
            If Date3.Date = Date4.Date Then
                days = days + 1
            Else
                days = days + 2
            End If
        ElseIf Trim(Mid(Date3, (hr1.Length) - 2, hr1.Length)) = "AM" And _
                Trim(Mid(Date4, (hr2.Length) - 2, hr2.Length)) = "PM" Then

            days = DateDiff(DateInterval.Day, d3, d4)
            days = days + 2
        ElseIf Trim(Mid(Date3, (hr1.Length) - 2, hr1.Length)) = "PM" And _
                Trim(Mid(Date4, (hr2.Length) - 2, hr2.Length)) = "AM" Then

            days = DateDiff(DateInterval.Day, d3, d4)
            days = days + 1


        ElseIf Trim(Mid(Date3, (hr1.Length) - 2, hr1.Length)) = "PM" And _
                    Trim(Mid(Date4, (hr2.Length) - 2, hr2.Length)) = "PM" Then
            ' Example: 2 PM to 2 PM the next day gives 1 + 2 = 3.
            days = DateDiff(DateInterval.Day, d3, d4)
            If Date3.Date = Date4.Date Then
                days = days + 1
            Else
                days = days + 2
            End If
        End If
        Return days
    End Function

End Module
