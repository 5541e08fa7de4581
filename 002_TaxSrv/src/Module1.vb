' Finds the MySQL configuration file and reads its server name, and reports this machine's first
' IP address. ReadServerName calls ReadMySqlPathDrive only when config\MySqlPathDrive.xml exists,
' and turns any failure into an empty string.
Option Strict On
Imports System.Xml
Imports System.Xml.XPath
Imports System.Net
Imports System.Windows.Forms

Module Module1

    Public Function ReadServerName() As String
        Try
            Dim objXmlDoc As New XmlDocument
            Dim serverName As String
            ' The default drive is the system folder's first character, e.g. C:\Windows\system32
            ' gives C.
            Dim path As String = Left(Environment.GetFolderPath(Environment.SpecialFolder.System), 1) & ":\Program Files\MySQL\MySQL Server 5.0\Settings\Config.xml"
            If System.IO.File.Exists(Application.StartupPath & "\config\MySqlPathDrive.xml") Then
                path = ReadMySqlPathDrive() & ":\Program Files\MySQL\MySQL Server 5.0\Settings\Config.xml"
            End If
            objXmlDoc.Load(path)
            ' Only the first ServerName element is read; if there is none, the exception is caught
            ' and an empty string is returned.
            serverName = objXmlDoc.GetElementsByTagName("ServerName").Item(0).InnerText
            Return serverName
        Catch ex As Exception
            Return ""
        End Try

    End Function

    Public Function ReadMySqlPathDrive() As String
        Dim objXmlDoc As New XmlDocument
        Dim serverName As String = ""
        objXmlDoc.Load(Application.StartupPath & "\config\MySqlPathDrive.xml")
        serverName = objXmlDoc.SelectSingleNode("WEBETAX/MYSQL").InnerText

        ' Verify that serverName is a valid drive letter.
        For i As Short = CShort(0) To CShort(My.Computer.FileSystem.Drives.Count - 1)
            If serverName.Trim().ToUpper() = Microsoft.VisualBasic.Left(My.Computer.FileSystem.Drives.Item(i).Name.Trim.ToUpper(), 1) Then
                Return serverName
            End If
        Next

    End Function

    Public Function GetIPAddress() As String

        Try
            Dim ipHostInfo As System.Net.IPHostEntry
            Dim addressList As System.Net.IPAddress()
            Dim ipName As String
            ' Get DNS name of your computer(Computer Name).
            ipName = System.Net.Dns.GetHostName()
            ' Get Ip host information.
            ipHostInfo = Dns.GetHostByName(ipName) ' get the "System.Net.IPHostEntry" through the DNS name
            addressList = ipHostInfo.AddressList ' get the address list, we only have one
            ' Get IP address from IP host entry.
            GetIPAddress = addressList(0).ToString.Trim
        Catch ex As Exception
            Return ""
        End Try

    End Function

End Module
