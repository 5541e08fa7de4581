Imports System.IO
Imports WeldaTra

Namespace Support
''' <summary>
''' Program-wide state: the open forms, install paths, licence/start flags and the log writers.
''' Other parts add the members only their own files use in Support/AppState.&lt;Part&gt;.vb.
''' </summary>
Public Module AppState

#Region "Log writers: one log file in the program folder, written while AppSettings.EnableLogging is on"
    Private ReadOnly _logLock As New Object

    Private Sub AppendLog(ByVal kind As String, ByVal text As String)
        If Not AppSettings.EnableLogging Then Exit Sub
        Try
            SyncLock _logLock
                File.AppendAllText(Path.Combine(Application.StartupPath, "WeldaTra.log"),
                                   Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & kind & " " & text & Environment.NewLine)
            End SyncLock
        Catch ex As Exception
        End Try
    End Sub

    Public Sub ShowDebug(ByVal text As String)
        AppendLog("debug", text)
    End Sub
    Public Sub ShowMessage(ByVal text As String)
        AppendLog("message", text)
    End Sub
    Public Sub WriteLog(ByVal text As String)
        AppendLog("log", text)
    End Sub
    Public Sub LoggingText(ByVal text As String)
        AppendLog("log", text)
    End Sub
    Public Sub writeNewLogAct(ByVal text As String)
        AppendLog("activation", text)
    End Sub
    Public Sub MessageP(ByVal text As String)
        AppendLog("licence", text)
    End Sub
    Public Sub mthRunText(ByVal text As String)
        AppendLog("status", text)
    End Sub
    Public Sub Pub_Add(ByVal text As String)
        AppendLog("link", text)
    End Sub
    Public Sub LogFunction(ByVal text As String)
        AppendLog("log", text)
    End Sub
    Public Sub frmstring(ByVal text As String)
        AppendLog("form", text)
    End Sub
    Public Sub LogError(ByVal text As String)
        AppendLog("error", text)
    End Sub
    Public Sub Errorlog(ByVal text As String)
        AppendLog("error", text)
    End Sub
#End Region

#Region "Paths"
    ''' <summary>Program folder with a trailing separator; Left(AppPath, 3) is taken as the drive root.</summary>
    Public AppPath As String = Application.StartupPath & "\"
    Public strOnRunningFilePath As String = Application.StartupPath & "\"
    Public gaw As String = Application.StartupPath
    Public ginit As String = Application.StartupPath
    Public Start_Path As String = Application.StartupPath
    Public SystemDrive As String = Path.GetPathRoot(Application.StartupPath)
    Public dom As String = Environment.SystemDirectory
    Public DatabasePath As String = ""
    Public kbo As String = ""
#End Region

#Region "Forms"
    ' frmWhatsNew, frmOrgList, WelcomeForm: AppState.Forms.vb.
    ''' <summary>The splash that is shown; its timer runs the licence checks only while it is visible.</summary>
    Public frmSplsh As frmSplash
    Private _registrationForm As Form

    ''' <summary>The registration form (one instance, SingletonHolder0913) shown when no licence passes.</summary>
    Public Property frmRegister As Form
        Get
            If _registrationForm Is Nothing OrElse _registrationForm.IsDisposed Then _registrationForm = SingletonHolder0913.Instance
            Return _registrationForm
        End Get
        Set(ByVal value As Form)
            _registrationForm = value
        End Set
    End Property

    Public Property RegistrationForm As Frm_Registration
        Get
            Return TryCast(frmRegister, Frm_Registration)
        End Get
        Set(ByVal value As Frm_Registration)
            frmRegister = value
        End Set
    End Property

    Public HomeForm As Form
    Public MainForm As Form
    Public ProcessForm As Form
    Public PaintAmountForm As Form
    Public Frm_SplashChild As Form
    Public frmLoading As Form
    Public fmFrmReg As Form
#End Region

#Region "Start and licence state"
    ''' <summary>True for a network client/server install; see SplashSetting.</summary>
    Public SplashMode As Boolean = False
    Public UnLockCounter As Double
    ''' <summary>Stored registration number and pin; "" when none is stored (never Nothing).</summary>
    Public RegNumber As String = ""
    Public Region As String = ""
    Public LastRegWebsite As String
    Public GetNetCafesIDNo As String
    Public FirstRegistrationDateOfComboNetCafe As Date
    Public LastRegistrationDateOfComboNetCafe As Date
    Public msg As String
    Public nmbr As String
    Public frmDBName As String
    Public BrasaTiaEulaComboPack As String
    Public BrasaTiaVersionComboPack As String
    Public blnCheckVal As Boolean
    Public GADL As Boolean
    Public GADLWTA As Boolean
    Public GADLBLL As Boolean
    Public GADLWOEX As Boolean
    Public GADLWSF2008 As Boolean

    Public RegistrationFromNetworkUser As Boolean
    Public ComboInitilizeAtNetworkMode As Boolean
    Public NetworkModeInitialized As Boolean
    Public ChatServerAvailable As Boolean
    Public FtpServerAvailable As Boolean
    Public VoucharFistEditionServerAvailable As Boolean
    Public UserManagementSoftwareServerAvailable As Boolean
    Public UserUpGradeServerAvailable As Boolean
    Public BrasatiaSmsServerAvailable As Boolean
    Public NetworkUpdateServerAvailable As Boolean
    Public HttpServerAvailable As Boolean
    Public BrasatiaPortalServerAvailable As Boolean
    Public FilterProgramServerAvailable As Boolean
    Public OtherServerAvailable As Boolean

    ''' <summary>
    ''' Loads the start settings. The setting that turns network (client/server) mode on is not in
    ''' this project, so SplashMode stays off: with the hidden numbers at their defaults network
    ''' mode's duration test (duration &gt;= 0) would pass without a licence.
    ''' </summary>
    Public Sub SplashSetting()
        SplashMode = False
    End Sub

    ''' <summary>True when the licence server named in the settings answers on its port.</summary>
    Public Function CheckDemoResult() As Boolean
        Try
            Dim u As New Uri(My.MySettings.Default.WeldaTra_com_lansavia_www_Service1)
            Using c As New Net.Sockets.TcpClient()
                Return c.ConnectAsync(u.Host, u.Port).Wait(3000) AndAlso c.Connected
            End Using
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function GetServerName() As String
        Return New DALC_Combo.Database_Setup().ReadServerName()
    End Function

    Public Function GetProductID() As String
        Try
            Return Net.Dns.GetHostAddresses(Net.Dns.GetHostName())(0).ToString()
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Public Function GetAppData(ByVal name As String) As Boolean
        If name Is Nothing Then Return False
        Dim p As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), name)
        Return Directory.Exists(p) OrElse File.Exists(p)
    End Function

    ''' <summary>Used only by CheckInstance (never called): no backup registration is known.</summary>
    Public Function IsBackupReg() As Boolean
        Return False
    End Function

    Public Sub SettingComboNetCafe()
    End Sub

    Public Sub SettingsAfterInitialize()
    End Sub

    ''' <summary>Writes the remoting port derived from the computer name; the file name and derivation are hidden.</summary>
    Public Sub CreatePortFromComputerName(ByVal overwrite As Boolean)
    End Sub
#End Region

#Region "Key decoders (algorithms not in the project: they give no key, so no comparison matches)"
    Public Function readString(ByVal s As String, ByVal a As Integer, ByVal b As Integer) As String
        Return Nothing
    End Function

    Public Function MakeKey(ByVal terminalId As String, ByVal year As String, ByVal month As String) As String
        Return Nothing
    End Function

    Public Function activaKeyFunc(ByVal a As String, ByVal b As String, ByVal c As String) As String
        Return Nothing
    End Function

    Public Function BMBC() As String
        Return Nothing
    End Function

    ''' <summary>The scramble of the key-file slices is Database_Setup.getScramblekey.</summary>
    Public Function myGnerationkeyFunc(ByVal s As String, ByVal modValue As Integer, ByVal keyNo As Integer) As String
        Return New DALC_Combo.Database_Setup().getScramblekey(s, modValue, keyNo)
    End Function
#End Region

End Module
End Namespace
