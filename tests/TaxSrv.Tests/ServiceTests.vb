''' <summary>
''' Runs the real BrasatiaServer service (TaxSrv.exe) under Mono's mono-service, started the way
''' the README starts it: from a copy of mono-service.exe beside TaxSrv.exe in a throwaway folder.
''' </summary>
Public Class ServiceTests
    Implements IDisposable

    Private ReadOnly app As String = Path.Combine(Path.GetTempPath(), "taxsrv-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly portFile As String = Path.Combine(app, "Config", "PortSetting.xml")
    Private ReadOnly logFile As String = Path.Combine(app, "TaxSrvLog.txt")
    Private running As Process

    Public Sub New()
        Directory.CreateDirectory(app)
        File.Copy(GetType(TaxSrv.Service1).Assembly.Location, Path.Combine(app, "TaxSrv.exe"))
        File.Copy(Path.Combine(Path.GetDirectoryName(GetType(Object).Assembly.Location), "mono-service.exe"), Path.Combine(app, "mono-service.exe"))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        StopService()
        Directory.Delete(app, True)
    End Sub

    Private Function StartService(ByVal args As String) As Process
        Dim info As New ProcessStartInfo("mono", "mono-service.exe -d:" & app & " -l:" & app & "/BrasatiaServer.lock TaxSrv.exe " & args)
        info.UseShellExecute = False
        info.WorkingDirectory = app
        info.EnvironmentVariables("MONO_IOMAP") = "all"
        running = Process.Start(info)
        Return running
    End Function

    ' SIGTERM makes mono-service call OnStop and exit.
    Private Sub StopService()
        If running Is Nothing OrElse running.HasExited Then Return
        Process.Start("sh", "-c ""kill -TERM " & running.Id & """").WaitForExit()
        running.WaitForExit(20000)
    End Sub

    Private Function Log() As String
        Return If(File.Exists(logFile), File.ReadAllText(logFile), "")
    End Function

    Private Shared Sub WaitFor(ByVal cond As Func(Of Boolean))
        Dim until As Date = Now.AddSeconds(30)
        Do Until cond() OrElse Now > until
            Threading.Thread.Sleep(200)
        Loop
        Assert.True(cond())
    End Sub

    Private Function Ports() As XmlDocument
        Dim doc As New XmlDocument
        doc.Load(portFile)
        Return doc
    End Function

    Private Sub AssertPorts()
        Dim doc As XmlDocument = Ports()
        Assert.Equal(1, doc.GetElementsByTagName("port").Count)
        Assert.Equal("3306", doc.SelectSingleNode("root/port").InnerText)
        Assert.Equal(1, doc.GetElementsByTagName("mysqlportTDS").Count)
        Assert.Equal("3310", doc.SelectSingleNode("root/mysqlportTDS").InnerText)
    End Sub

    <Fact>
    Public Sub FirstStartWritesPortSettingAndSecondStartKeepsIt()
        StartService("")
        WaitFor(Function() Log().Contains("n/w available"))
        StopService()
        AssertPorts()

        File.Delete(logFile)
        Dim p As Process = StartService("")
        WaitFor(Function() Log().Contains("n/w available"))
        Assert.False(p.HasExited)
        AssertPorts()
    End Sub

    ' A file without a port, or one cut off mid-write, is rewritten.
    <Theory>
    <InlineData("<root><mysqlportTDS>3310</mysqlportTDS></root>")>
    <InlineData("<root><port>33")>
    Public Sub PortSettingWithoutPortIsRewrittenAndTdsAddedBack(ByVal stored As String)
        Directory.CreateDirectory(Path.GetDirectoryName(portFile))
        File.WriteAllText(portFile, stored)
        StartService("")
        WaitFor(Function() Log().Contains("n/w available"))
        AssertPorts()
    End Sub

    <Fact>
    Public Sub StartDeletesOldLogAndStartsTimerForNetworkState()
        File.WriteAllText(logFile, "old entry" & Environment.NewLine)
        StartService("")
        WaitFor(Function() Log().Contains(" started"))
        Dim up As Boolean = Net.NetworkInformation.NetworkInterface.GetIsNetworkAvailable()
        Assert.DoesNotContain("old entry", Log())
        Assert.Contains("n/w available " & If(up, "true", "false"), Log())
        Assert.Contains(If(up, "MyTimer1 started", "MyTimer2 started"), Log())
    End Sub

    <Fact>
    Public Sub ProcessForceStartRunsListedProgramsButNotWeldaTra()
        Directory.CreateDirectory(Path.Combine(app, "Config"))
        File.WriteAllText(Path.Combine(app, "Config", "MySqlPathDrive.xml"), "<WEBETAX><MYSQL>C</MYSQL></WEBETAX>")
        Dim prog As String = MakeScript("Tools")
        Dim welda As String = MakeScript("WeldaTra")
        ' "C:\Program Files\..." resolves under the working directory here.
        Dim mysqlDir As String = Path.Combine(app, "C:", "Program Files", "MySQL", "MySQL Server 5.0")
        Directory.CreateDirectory(mysqlDir)
        File.WriteAllText(Path.Combine(mysqlDir, "path.xml"), "<root><a> " & prog & " </a><a>" & welda & "</a></root>")

        StartService("")
        WaitFor(Function() File.Exists(prog & ".ran"))
        StopService()
        Assert.Contains("Find Path From mysql path.xml = " & prog, Log())
        Assert.DoesNotContain("WeldaTra", Log())
        Assert.False(File.Exists(welda & ".ran"))
    End Sub

    ' A harmless program: a shell script that leaves "<script>.ran" beside itself.
    Private Function MakeScript(ByVal folder As String) As String
        Dim script As String = Path.Combine(app, folder, "taxsrvprog.sh")
        Directory.CreateDirectory(Path.GetDirectoryName(script))
        File.WriteAllText(script, "#!/bin/sh" & vbLf & "touch '" & script & ".ran'" & vbLf)
        Process.Start("chmod", "+x " & script).WaitForExit()
        Return script
    End Function

    <Fact>
    Public Sub NonNumericStartArgumentFailsStart()
        Dim p As Process = StartService("abc")
        Assert.True(p.WaitForExit(30000))
        Assert.NotEqual(0, p.ExitCode)
        Assert.False(File.Exists(portFile))
    End Sub

End Class
