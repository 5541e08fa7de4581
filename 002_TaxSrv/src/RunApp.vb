' The service's helpers that Service1 uses through "Imports RunApp": its log, the two start-up
' timers and the starter of the programs listed in MySQL's path.xml.

Namespace Global.RunApp

    ''' <summary>
    ''' The service's own log: one timestamped line per call in a file in the service's folder.
    ''' </summary>
    Public Class cls_Static
        Private Shared ReadOnly lockObj As New Object

        Private Shared ReadOnly Property LogFile() As String
            Get
                Return Windows.Forms.Application.StartupPath & "\TaxSrvLog.txt"
            End Get
        End Property

        Public Shared Sub WriteLog(ByVal msg As String)
            SyncLock lockObj
                IO.File.AppendAllText(LogFile, Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & msg & Environment.NewLine)
            End SyncLock
        End Sub

        Public Shared Sub DeleteLogFile()
            SyncLock lockObj
                If IO.File.Exists(LogFile) Then
                    IO.File.Delete(LogFile)
                End If
            End SyncLock
        End Sub
    End Class

    ''' <summary>
    ''' Started when the network is up: a periodic timer that logs its ticks. What work the ticks
    ''' once did is not known. The timer is kept in a Shared field since the caller's variable is local.
    ''' </summary>
    Public Class MyTimer1
        Private Shared tmr As Threading.Timer

        Public Sub StartTimer()
            If tmr IsNot Nothing Then Exit Sub
            cls_Static.WriteLog("MyTimer1 started")
            tmr = New Threading.Timer(AddressOf Tick, Nothing, 60000, 60000)
        End Sub

        Private Sub Tick(ByVal state As Object)
            cls_Static.WriteLog("MyTimer1 tick")
        End Sub
    End Class

    ''' <summary>
    ''' Started when the network is down: checks the network every 10 seconds and hands over to
    ''' MyTimer1 once it is up.
    ''' </summary>
    Public Class MyTimer2
        Private Shared tmr As Threading.Timer

        Public Sub StartTimer()
            If tmr IsNot Nothing Then Exit Sub
            cls_Static.WriteLog("MyTimer2 started")
            tmr = New Threading.Timer(AddressOf Tick, Nothing, 10000, 10000)
        End Sub

        Private Sub Tick(ByVal state As Object)
            If System.Net.NetworkInformation.NetworkInterface.GetIsNetworkAvailable() Then
                tmr.Dispose()
                cls_Static.WriteLog("MyTimer2: n/w available true")
                Dim m As New MyTimer1
                m.StartTimer()
            End If
        End Sub
    End Class

    ''' <summary>
    ''' Starts each listed program that is not already running, once, on a timer thread so that
    ''' the caller (OnStart) returns at once.
    ''' </summary>
    Public Class ProcessStartTimer
        Private Shared running As New List(Of Threading.Timer)
        Private ReadOnly lst As List(Of String)

        Public Sub New(ByVal lst As List(Of String))
            Me.lst = lst
        End Sub

        Public Sub strat()
            SyncLock running
                running.Add(New Threading.Timer(AddressOf StartAll, Nothing, 0, Threading.Timeout.Infinite))
            End SyncLock
        End Sub

        Private Sub StartAll(ByVal state As Object)
            For Each exe As String In lst
                Try
                    If Not IO.File.Exists(exe) Then
                        cls_Static.WriteLog("(ProcessStartTimer) not found: " & exe)
                    ElseIf Process.GetProcessesByName(IO.Path.GetFileNameWithoutExtension(exe)).Length > 0 Then
                        cls_Static.WriteLog("(ProcessStartTimer) already running: " & exe)
                    Else
                        Dim info As New ProcessStartInfo(exe)
                        info.UseShellExecute = False
                        info.WorkingDirectory = IO.Path.GetDirectoryName(exe)
                        Process.Start(info)
                        cls_Static.WriteLog("(ProcessStartTimer) started: " & exe)
                    End If
                Catch ex As Exception
                    cls_Static.WriteLog("(ProcessStartTimer) start of " & exe & " failed Error = " & ex.Message)
                End Try
            Next
        End Sub
    End Class

End Namespace
