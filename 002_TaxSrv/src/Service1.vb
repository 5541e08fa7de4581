' Runs as a Windows service whose start routine prepares local state and launches background work.
' OnStart removes two marker files and optionally waits. It then makes sure Config\PortSetting.xml
' holds a port and a mysqlportTDS element, and starts one of two timers depending on network
' availability. Finally, ProcessForceStart starts the programs listed in the MySQL path.xml.
' WritePortSetting rewrites the shared file from scratch, so the TDS element must be added after
' it.
Imports System.Configuration.Install
Imports System.Runtime.InteropServices
Imports System.ServiceProcess
Imports System.Windows.Forms
Imports RunApp
Imports System.Net.NetworkInformation

Public Class Service1

    Protected Overrides Sub OnStart(ByVal args() As String)

        ' Failures to delete these files are ignored so that startup continues.
        If IO.File.Exists("C:\abcd.txt") Then
            Try
                IO.File.Delete("C:\abcd.txt")
            Catch ex As Exception
            End Try
        End If
        If System.IO.File.Exists("C:\aabb.txt") Then
            Try
                IO.File.Delete("C:\aabb.txt")
            Catch ex As Exception
            End Try
        End If

        ' The first start argument is a delay in seconds, e.g. 30 sleeps 30000 ms; a non-numeric
        ' value or one outside the Short range throws from CShort.
        If args.Length > 0 Then
            Dim str As Short
            str = CShort(args(0))
            Threading.Thread.Sleep(str * 1000)
        End If

        If Not System.IO.Directory.Exists(Application.StartupPath & "\Config") Then
            System.IO.Directory.CreateDirectory(Application.StartupPath & "\Config")
        End If

        Dim xmlDoc As New Xml.XmlDocument
        Dim filepath As String = Application.StartupPath & "\Config\PortSetting.xml"
        Dim xmlnodelist As Xml.XmlNodeList
        ' A missing file, one without a port element or one that fails to load is replaced with a
        ' fresh file holding port 3306.
        If System.IO.File.Exists(filepath) = False Then
            WritePortSetting("3306")
        Else
            Try
                xmlDoc.Load(filepath)
                xmlnodelist = xmlDoc.GetElementsByTagName("port")
                If xmlnodelist.Count <= 0 Then
                    WritePortSetting("3306")
                End If
            Catch ex As Exception
                WritePortSetting("3306")
            End Try
        End If

        Try
            cls_Static.DeleteLogFile()

            ' Runs after the port check because WritePortSetting recreates the file without
            ' mysqlportTDS; the element is appended only when absent.
            If System.IO.File.Exists(filepath) = True Then
                xmlDoc.Load(filepath)
                xmlnodelist = xmlDoc.GetElementsByTagName("mysqlportTDS")
                If xmlnodelist.Count <= 0 Then
                    WritePortSettingForTDS("3310")
                End If
            End If
        Catch ex As Exception

        End Try

        ' MyTimer1 is started when a network connection is reported available, and MyTimer2
        ' otherwise.
        If System.Net.NetworkInformation.NetworkInterface.GetIsNetworkAvailable() = True Then
            cls_Static.WriteLog("n/w available true")
            Dim m As New MyTimer1
            m.StartTimer()
        Else
            cls_Static.WriteLog("n/w available false")
            'Timer2
            Dim m As New MyTimer2
            m.StartTimer()
        End If

        ProcessForceStart()

    End Sub

    Public Sub WritePortSetting(ByVal ProtNo As String)
        Dim filepath As String = Application.StartupPath & "\Config\PortSetting.xml"
        ' The old file is deleted so the new document holds only root and a single port element;
        ' this delete sits outside the Try, so its errors reach the caller.
        If System.IO.File.Exists(filepath) Then
            IO.File.Delete(filepath)
        End If
        Try
            Dim writer As New System.Xml.XmlTextWriter(filepath, System.Text.Encoding.Unicode)
            writer.Formatting = Xml.Formatting.Indented
            ' Write XML data.
            writer.WriteStartDocument()
            writer.WriteStartElement("root")
            writer.WriteElementString("port", ProtNo)
            writer.WriteEndElement()

            writer.WriteEndDocument()
            writer.Close()
        Catch ex As Exception
        End Try
    End Sub

    Public Sub WritePortSettingForTDS(ByVal mysqlport As String)
        Dim filepath As String = Application.StartupPath & "\Config\PortSetting.xml"
        Dim doc As New Xml.XmlDocument
        Try
            ' Appends only to an existing file and does not check for an earlier mysqlportTDS
            ' element, leaving that to the caller; InnerXml parses the value as markup.
            If System.IO.File.Exists(filepath) = True Then
                doc.Load(filepath)
                Dim newEle As Xml.XmlElement = doc.CreateElement("mysqlportTDS")
                newEle.InnerXml = mysqlport
                doc.DocumentElement.AppendChild(newEle)
                doc.Save(filepath)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Protected Overrides Sub OnStop()
    End Sub

    Private Sub ProcessForceStart()
        Dim path As String = String.Empty
        Dim drive As String = String.Empty
        Dim lst As New List(Of String)

        Try


            Dim xmldocu As New Xml.XmlDocument
            xmldocu.Load(Application.StartupPath & "/Config/MySqlPathDrive.xml")
            Dim node As Xml.XmlNode = xmldocu.SelectSingleNode("WEBETAX/MYSQL")
            If Not node Is Nothing Then
                drive = node.InnerText.Trim
            End If
        Catch ex As Exception
            cls_Static.WriteLog("(ProcessForceStart) MySql drive letter could not read Error = " & ex.Message)
        End Try

        ' Unlike ReadMySqlPathDrive, this code uses the drive letter without checking that such a
        ' drive exists; a load failure leaves it empty and skips the rest.
        If drive.Length > 0 Then
            path = drive & ":\Program Files\MySQL\MySQL Server 5.0\path.xml"
        End If

        If path.Length > 0 Then
            Try
                Dim xmldcu As New Xml.XmlDocument
                xmldcu.Load(path)
                Dim List As Xml.XmlNodeList = xmldcu.SelectNodes("root/a")
                For Each n As Xml.XmlNode In List
                    ' Entries are trimmed and empty ones skipped. The WeldaTra test is
                    ' case-sensitive.
                    If (n.InnerText.Trim.Length > 0 AndAlso Not n.InnerText.Contains("WeldaTra")) Then
                        lst.Add(n.InnerText.Trim)
                        cls_Static.WriteLog("Find Path From mysql path.xml = " & n.InnerText.Trim)
                    End If
                Next
            Catch ex As Exception
                cls_Static.WriteLog("(ProcessForceStart) Path From mysql path.xml read Error = " & ex.Message)
            End Try

            ' Nothing is started when no usable entry was found, including when path.xml failed to
            ' load.
            If lst.Count > 0 Then
                Dim force As New RunApp.ProcessStartTimer(lst)
                force.strat()
            End If

        End If
    End Sub
End Class
