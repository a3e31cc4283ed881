' Keeps database connection settings in a small XML file with a root System element and one child
' element per setting. IniFileCreate writes the whole file in a fixed child order. IniUpdate
' changes the text of one node picked by an XPath expression. iniFileRead loads the first four
' children back into the properties by their position. Each of the three returns True only when it
' gets through without an exception, and any error leaves the result False.
Option Strict On
Option Explicit On

Imports System.Xml


Public Class clsIniFile



#Region "Declaring Variables"
    ''' <summary>
    ''' Numbers each setting in the order IniFileCreate writes its elements, from ServerName at 0 to
    ''' Application_Initialize at 9. Nothing in this class reads the enum itself.
    ''' </summary>
    Public Enum Sys
        ServerName = 0
        DataBase = 1
        User = 2
        Pass = 3
        Mode = 4
        Version = 5
        DataBase_Type = 6
        Access_Main_Db_Path = 7
        Access_Db_Path = 8
        Application_Initialize = 9
    End Enum

    Private m_Application_Initialize As Int32

    Private m_Access_Db_Path As String
    Private m_Access_Main_Db_Path As String

    Private m_DataBase_Type As Integer


    Private m_Version As Integer
    Private m_Mode As String
    Private m_Password As String
    Private m_User_Name As String
    Private m_Main_DataBase As String


    Private m_Server_Name As String


#End Region

#Region "Properties"

    Public Property DataBase_Type() As Integer
        Get
            Return m_DataBase_Type
        End Get
        Set(ByVal Value As Integer)
            m_DataBase_Type = Value
        End Set
    End Property
    Public Property Server_Name() As String
        Get
            Return m_Server_Name
        End Get
        Set(ByVal Value As String)
            m_Server_Name = Value
        End Set
    End Property

    Public Property Main_DataBase() As String
        Get
            Return m_Main_DataBase
        End Get
        Set(ByVal Value As String)
            m_Main_DataBase = Value
        End Set
    End Property

    Public Property User_Name() As String
        Get
            Return m_User_Name
        End Get
        Set(ByVal Value As String)
            m_User_Name = Value
        End Set
    End Property

    Public Property Password() As String
        Get
            Return m_Password
        End Get
        Set(ByVal Value As String)
            m_Password = Value
        End Set
    End Property

    Public Property Mode() As String
        Get
            Return m_Mode
        End Get
        Set(ByVal Value As String)
            m_Mode = Value
        End Set
    End Property

    ''' <summary>
    ''' Exposes the stored integer as a Boolean, so any nonzero value reads as True. Setting True
    ''' stores -1, because converting True to Integer in Visual Basic gives -1, and False stores 0.
    ''' </summary>
    Public Property Version() As Boolean
        Get
            Return CBool(m_Version)
        End Get
        Set(ByVal Value As Boolean)
            m_Version = CType(Value, Integer)
        End Set
    End Property

    Public Property Access_Main_Db_Path() As String
        Get
            Return m_Access_Main_Db_Path
        End Get
        Set(ByVal Value As String)
            m_Access_Main_Db_Path = Value
        End Set
    End Property

    Public Property Access_Db_Path() As String
        Get
            Return m_Access_Db_Path
        End Get
        Set(ByVal Value As String)
            m_Access_Db_Path = Value
        End Set
    End Property

    Public Property Application_Initialize() As Int32
        Get
            Return m_Application_Initialize
        End Get
        Set(ByVal Value As Int32)
            m_Application_Initialize = Value
        End Set
    End Property
#End Region


#Region "Create ini file"
    Public Function IniFileCreate(ByVal sServerName As String, ByVal sUser As String, _
                                  ByVal sPass As String, ByVal sMode As String, _
                                  ByVal sPath As String, ByVal MainDb As String, Optional ByVal Access_Main_DB_Path As String = "", Optional ByVal Access_Db_Path As String = "", Optional ByVal Application_Initialize As Int32 = 0) As Boolean

        Try
            ' Set before any work so that an exception anywhere below makes the function return
            ' False.
            IniFileCreate = False
            Dim xdSettings As New XmlWriterSettings
            ' Setting to identify the document
            xdSettings.Indent = True
            xdSettings.IndentChars = "    "
            ' XmlWriter.Create replaces any existing file at sPath, and the Using block disposes
            ' the writer even if a write throws.
            Using xwWriter As XmlWriter = XmlWriter.Create(sPath, xdSettings) ' FILE CREATED

                xwWriter.WriteStartElement("System") ' << open such tag <System>
                xwWriter.WriteElementString("Server", sServerName) ' Server
                xwWriter.WriteElementString("DataBase", "" & MainDb & "") ' DataBase
                xwWriter.WriteElementString("User", sUser) ' User Name 
                xwWriter.WriteElementString("Pass", sPass)  ' Password 
                xwWriter.WriteElementString("Mode", sMode)  ' SQL OR Windows Authentication 
                ' Version and DataBase_Type are written as fixed text, not taken from the
                ' arguments or the properties.
                xwWriter.WriteElementString("Verstion", "1.1")  ' Version 
                xwWriter.WriteElementString("DataBase_Type", "1") ' DB type SQL or Access 
                xwWriter.WriteElementString("Access_Main_DataBase_Path", Access_Main_DB_Path)
                xwWriter.WriteElementString("Access_DataBase_Path", Access_Db_Path)
                ' The integer is written as text, so 1 becomes the element text "1".
                xwWriter.WriteElementString("Application_Initialize", CStr(Application_Initialize)) ' Application Initializing 0 no 1 yes 

                xwWriter.WriteEndElement() ' >> close the tag </System>

                xwWriter.Flush() ' write XML data to the file
                xwWriter.Close()
            End Using ' Using the file is disposed
            IniFileCreate = True
            xdSettings = Nothing
        Catch exp As Exception
        End Try
    End Function

#End Region

#Region "Update Item ini file"
    ' Updates whatever node you want to the path speicified.
    Public Function IniUpdate(ByVal sNewValues As String, ByVal NodeName As String, ByVal sPath As String) As Boolean
        Try
            IniUpdate = False
            Dim xdSettings As New System.Xml.XmlDocument
            ' With no resolver, Load does not fetch external resources such as a DTD named in the
            ' file.
            xdSettings.XmlResolver = Nothing
            xdSettings.Load(sPath) ' laod the ini file
            ' NodeName is an XPath expression evaluated from the document root, for example
            ' "/System/User", and only the first match is changed.
            Dim xnNode As XmlNode = xdSettings.SelectSingleNode(NodeName) ' NodeName <user> or <password> or <Server> or etc.. or sub of it
            If Not xnNode Is Nothing Then ' if node exisit then
                xnNode.InnerText = sNewValues ' update the node text which you send in funtion with the value.
            Else ' else if not findnode
                MsgBox("Couldn't find Bob.") ' show this to the user
            End If
            ' The file is saved and True returned whether or not a node matched.
            xdSettings.Save(sPath) ' save it
            IniUpdate = True
        Catch exp As Exception
        End Try
    End Function

#End Region

#Region "Read Ini file"
    Public Function iniFileRead(ByVal sPath As String) As Boolean
        Try
            iniFileRead = False
            ' A missing file returns False without a message, while a load or read failure shows
            ' the exception text.
            If Not System.IO.File.Exists(sPath) Then Exit Function
            Dim xdSettings As New System.Xml.XmlDocument
            xdSettings.XmlResolver = Nothing
            xdSettings.Load(sPath)
            ' "/System" selects only the root element, so for a file written by IniFileCreate the
            ' loop runs once.
            Dim xnSystemElement As XmlNodeList = xdSettings.SelectNodes("/System")
            For Each xnChild As XmlNode In xnSystemElement
                ' Children are read by position, not by name: items 0 to 3 are Server, DataBase,
                ' User and Pass in the order IniFileCreate writes them. Reordering the elements
                ' would fill the wrong properties, fewer than four children throws, and the
                ' remaining elements are not loaded.
                Server_Name = xnChild.ChildNodes.Item(0).InnerText
                Main_DataBase = xnChild.ChildNodes.Item(1).InnerText
                User_Name = xnChild.ChildNodes.Item(2).InnerText
                Password = xnChild.ChildNodes.Item(3).InnerText
            Next
            iniFileRead = True
            xnSystemElement = Nothing
        Catch exp As Exception
            MsgBox(exp.Message)
        End Try
    End Function
#End Region
End Class
