Imports System.Runtime.Remoting
Imports System.Runtime.Remoting.Channels
Imports System.Runtime.Remoting.Channels.Tcp
Imports System.IO
Imports RemoteClass.ServerModule
Imports System.Xml
Imports System.Drawing.Drawing2D
Imports System.Timers
Imports Microsoft.Win32
Imports System.ServiceProcess
Imports System.Management
Imports Support
Namespace WeldaTra
Partial Public Class frmSplash
    Inherits System.Windows.Forms.Form

    Private Sub CheckRegistrationAndStart(ByVal e As Object,
                     ByVal i As System.EventArgs) Handles tmr_Splash.Tick
        AppSettings.EnableLogging = NumericConstants.GetInt32(48988) <> 0
        AppState.SplashSetting()
        If AppState.frmSplsh.Visible Then
            SingletonHolder2812.GetTimer(Me).Enabled = NumericConstants.GetInt32(48992) <> 0
            RegisterInstallation()
            MoveLegacyFiles()
            AppState.ShowDebug(ResourceCache.GetString(18671) & AppState.SplashMode)
            If Not AppState.SplashMode Then
                If VerifyKeyWithSuffix(ReadLicenseByKey(ResourceCache.GetString(18708)), ResourceCache.GetString(18708)) Then
                    AppState.UnLockCounter = NumericConstants.GetDouble(48996)
                    AppSettings.EnableLogging = NumericConstants.GetInt32(49004) <> 0
                    TH_CheckLastRegistration = New Threading.Thread(AddressOf Me.ChkLastReg)
                    TH_CheckLastRegistration.Priority = CType(NumericConstants.GetInt32(49008), Threading.ThreadPriority)
                    TH_CheckLastRegistration.Start()
                    AppState.ShowDebug(AppState.UnLockCounter & ResourceCache.GetString(18717))
                    AppState.frmSplsh.Hide()
                    AppState.ShowDebug(AppState.UnLockCounter & ResourceCache.GetString(18742))
                ElseIf VerifyKeyWithSuffix(ReadLicenseByKey(ResourceCache.GetString(18765)), ResourceCache.GetString(18765)) Then
                    If Val(AppState.UnLockCounter) <= NumericConstants.GetDouble(49012) Then
                        AppState.UnLockCounter = NumericConstants.GetDouble(49020)
                    End If
                    AppSettings.EnableLogging = NumericConstants.GetInt32(49028) <> 0
                    TH_CheckLastRegistration = New Threading.Thread(AddressOf Me.ChkLastReg)
                    TH_CheckLastRegistration.Priority = CType(NumericConstants.GetInt32(49032), Threading.ThreadPriority)
                    TH_CheckLastRegistration.Start()
                    AppState.ShowDebug(AppState.UnLockCounter & ResourceCache.GetString(18717))
                    AppState.frmSplsh.Hide()
                    AppState.ShowDebug(AppState.UnLockCounter & ResourceCache.GetString(18742))
                ElseIf VerifyKeyFromLocalFileOnly(LoadRegistrationFileWithBackup()) Then
                    AppState.UnLockCounter = NumericConstants.GetDouble(49036)
                    Dim sF As String = Strings.Left(AppState.strOnRunningFilePath & ResourceCache.GetString(14054), NumericConstants.GetInt32(49044)) & ResourceCache.GetString(18774)
                    If Not File.Exists(sF & ResourceCache.GetString(18871)) Then System.IO.File.Copy(sF & ResourceCache.GetString(18918), sF & ResourceCache.GetString(18871))
                    TH_CheckLastRegistration = New Threading.Thread(AddressOf Me.ChkLastReg)
                    TH_CheckLastRegistration.Priority = CType(NumericConstants.GetInt32(49048), Threading.ThreadPriority)
                    TH_CheckLastRegistration.Start()
                    AppState.ShowDebug(ResourceCache.GetString(18961))
                    AppState.frmSplsh.Hide()
                    AppState.ShowDebug(ResourceCache.GetString(18994))
                ElseIf VerifyKeyFromLocalFile(LoadLocalRegistrationFile()) Then
                    AppState.UnLockCounter = NumericConstants.GetDouble(49052)
                    AppSettings.EnableLogging = NumericConstants.GetInt32(49060) <> 0
                    TH_CheckLastRegistration = New Threading.Thread(AddressOf Me.ChkLastReg)
                    TH_CheckLastRegistration.Priority = CType(NumericConstants.GetInt32(49064), Threading.ThreadPriority)
                    TH_CheckLastRegistration.Start()
                    AppState.ShowDebug(ResourceCache.GetString(19025))
                    AppState.frmSplsh.Hide()
                    AppState.ShowDebug(ResourceCache.GetString(19058))
                ElseIf VerifyKeyFromLocalFileCopy(LoadRegistrationFile()) Then
                    AppState.UnLockCounter = NumericConstants.GetDouble(49068)
                    AppSettings.EnableLogging = NumericConstants.GetInt32(49076) <> 0
                    TH_CheckLastRegistration = New Threading.Thread(AddressOf Me.ChkLastReg)
                    TH_CheckLastRegistration.Priority = CType(NumericConstants.GetInt32(49080), Threading.ThreadPriority)
                    TH_CheckLastRegistration.Start()
                    AppState.ShowDebug(ResourceCache.GetString(19089))
                    AppState.frmSplsh.Hide()
                    AppState.ShowDebug(ResourceCache.GetString(19122))
                ElseIf VerifyKeyFromLocalFileBackup(LoadAlternateRegistrationFile()) Then
                    AppState.UnLockCounter = NumericConstants.GetDouble(49084)
                    AppSettings.EnableLogging = NumericConstants.GetInt32(49092) <> 0
                    TH_CheckLastRegistration = New Threading.Thread(AddressOf Me.ChkLastReg)
                    TH_CheckLastRegistration.Priority = CType(NumericConstants.GetInt32(49096), Threading.ThreadPriority)
                    TH_CheckLastRegistration.Start()
                    AppState.ShowDebug(ResourceCache.GetString(19153))
                    AppState.frmSplsh.Hide()
                    AppState.ShowDebug(ResourceCache.GetString(19186))
                ElseIf LoadAndVerifyProductKeyAlt(LoadProductKeyAlt()) Then
                    AppState.UnLockCounter = NumericConstants.GetDouble(49100)
                    AppSettings.EnableLogging = NumericConstants.GetInt32(49108) <> 0
                    Dim sF As String = Strings.Left(AppState.strOnRunningFilePath & ResourceCache.GetString(14054), NumericConstants.GetInt32(49112)) & ResourceCache.GetString(18774)
                    If Not File.Exists(sF & ResourceCache.GetString(19217)) Then System.IO.File.Copy(sF & ResourceCache.GetString(19246), sF & ResourceCache.GetString(19217))
                    TH_CheckLastRegistration = New Threading.Thread(AddressOf Me.ChkLastReg)
                    TH_CheckLastRegistration.Priority = CType(NumericConstants.GetInt32(49116), Threading.ThreadPriority)
                    TH_CheckLastRegistration.Start()
                    AppState.ShowDebug(ResourceCache.GetString(19285))
                    AppState.frmSplsh.Hide()
                    AppState.ShowDebug(ResourceCache.GetString(19318))
                ElseIf LoadAndVerifyProductKeyLegacy(LoadProductKeyLegacy()) Then
                    AppState.UnLockCounter = NumericConstants.GetDouble(49120)
                    Dim sF As String = Strings.Left(AppState.strOnRunningFilePath & ResourceCache.GetString(14054), NumericConstants.GetInt32(49128)) & ResourceCache.GetString(18774)
                    If Not File.Exists(sF & ResourceCache.GetString(19217)) Then System.IO.File.Copy(sF & ResourceCache.GetString(19349), sF & ResourceCache.GetString(19217))
                    TH_CheckLastRegistration = New Threading.Thread(AddressOf Me.ChkLastReg)
                    TH_CheckLastRegistration.Priority = CType(NumericConstants.GetInt32(49132), Threading.ThreadPriority)
                    TH_CheckLastRegistration.Start()
                    AppState.ShowDebug(ResourceCache.GetString(19388))
                    AppState.frmSplsh.Hide()
                    AppState.ShowDebug(ResourceCache.GetString(19421))
                ElseIf LoadAndVerifyProductKey(LoadProductKey()) Then
                    AppState.UnLockCounter = NumericConstants.GetDouble(49136)
                    TH_CheckLastRegistration = New Threading.Thread(AddressOf Me.ChkLastReg)
                    TH_CheckLastRegistration.Priority = CType(NumericConstants.GetInt32(49144), Threading.ThreadPriority)
                    TH_CheckLastRegistration.Start()
                    AppState.ShowDebug(ResourceCache.GetString(19452))
                    AppState.frmSplsh.Hide()
                    AppState.ShowDebug(ResourceCache.GetString(19485))
                ElseIf VerifyRegistration(ReadStoredRegistrationData()) Then
                    AppState.UnLockCounter = NumericConstants.GetDouble(49148)
                    TH_CheckLastRegistration = New Threading.Thread(AddressOf Me.ChkLastReg)
                    TH_CheckLastRegistration.Priority = CType(NumericConstants.GetInt32(49156), Threading.ThreadPriority)
                    TH_CheckLastRegistration.Start()
                    AppState.ShowDebug(ResourceCache.GetString(19516))
                    AppState.frmSplsh.Hide()
                    AppState.ShowDebug(ResourceCache.GetString(19549))
                Else
                    AppSettings.EnableLogging = NumericConstants.GetInt32(49160) <> 0
                    AppState.ShowDebug(ResourceCache.GetString(19580))
                    AppState.frmSplsh.Hide()
                    AppState.frmRegister.ShowDialog()
                    TH_CheckLastRegistration = New Threading.Thread(AddressOf Me.ChkLastReg)
                    TH_CheckLastRegistration.Priority = CType(NumericConstants.GetInt32(49164), Threading.ThreadPriority)
                    TH_CheckLastRegistration.Start()
                End If
            Else
                AppState.ShowDebug(ResourceCache.GetString(19609))
                If AppState.GetServerName().ToLower = System.Environment.MachineName.ToLower Or AppState.GetServerName().Trim = AppState.GetProductID().Trim Or AppState.GetServerName().Trim.ToLower = ResourceCache.GetString(19654) Then
                    Try
                        TerminateOldInstances()
                    Catch ex As Exception
                        AppState.ShowDebug(ResourceCache.GetString(19673) & ex.Message)
                    End Try
                    Try
                        Dim channel As New TcpChannel(SingletonHolder1502.GetPort(Me))
                        ChannelServices.RegisterChannel(channel, NumericConstants.GetInt32(49192) <> 0)
                        RemotingConfiguration.CustomErrorsMode = CType(NumericConstants.GetInt32(49196), CustomErrorsModes)
                        RemotingConfiguration.RegisterActivatedServiceType(GetType(RemoteClass.DALC_Combo.GetRemotClassObject))
                        AppState.ShowDebug(ResourceCache.GetString(19720))
                    Catch ex As Exception
                        AppState.ShowDebug(ResourceCache.GetString(19793) & ex.Message & ResourceCache.GetString(19820))
                    End Try
                Else
                    Try
                        If AppState.GetServerName().ToLower <> System.Environment.MachineName.ToLower And AppState.GetServerName().Trim <> AppState.GetProductID().Trim And AppState.GetServerName().Trim.ToLower <> ResourceCache.GetString(19654) Then
                            Dim _Connectstring As String = ResourceCache.GetString(19837) & AppState.GetServerName() & ResourceCache.GetString(19850) & SingletonHolder1502.GetPort(Me)
                            AppState.ShowDebug(ResourceCache.GetString(19853) & _Connectstring)
                            RemotingConfiguration.RegisterActivatedClientType(GetType(RemoteClass.DALC_Combo.GetRemotClassObject), _Connectstring)
                            AppState.ShowDebug(ResourceCache.GetString(19876))
                        End If
                    Catch ex As Exception
                        AppState.ShowDebug(ex.Message & ResourceCache.GetString(19935))
                    End Try
                End If

                Dim _NetworkServerDuration As Double
                Dim ResultMessage As DialogResult = CType(NumericConstants.GetInt32(49224), DialogResult)
                Do
                    Try
                        AppState.ShowDebug(ResourceCache.GetString(20006))
                        Dim _Valet As RemoteClass.DALC_Combo.GetRemotClassObject = SingletonHolder3392.GetRemoteObject()
                        AppState.ShowDebug(ResourceCache.GetString(20063) & DateTime.Now.ToString)
                        _NetworkServerDuration = SingletonHolder2304.GetNetworkServerDuration(SingletonHolder3122.GetRegistrationInfo(_Valet), AppState.FirstRegistrationDateOfComboNetCafe, AppState.LastRegistrationDateOfComboNetCafe)
                        AppState.ShowDebug(ResourceCache.GetString(20126) & _NetworkServerDuration & ResourceCache.GetString(20157) & AppState.FirstRegistrationDateOfComboNetCafe & ResourceCache.GetString(20196) & AppState.LastRegistrationDateOfComboNetCafe & ResourceCache.GetString(20219) & DateTime.Now.ToString)
                        ResultMessage = CType(NumericConstants.GetInt32(49264), DialogResult)
                    Catch ex As Net.Sockets.SocketException
                        If ex.ErrorCode = NumericConstants.GetInt32(49268) Then
                            ResultMessage = MessageBox.Show(ResourceCache.GetString(20228) & AppState.GetServerName() & ResourceCache.GetString(20259) _
                                   , ResourceCache.GetString(20366), CType(NumericConstants.GetInt32(49272), MessageBoxButtons), CType(NumericConstants.GetInt32(49276), MessageBoxIcon))
                        ElseIf ex.ErrorCode = NumericConstants.GetInt32(49280) Then
                            ResultMessage = MessageBox.Show(ResourceCache.GetString(20395) & AppState.GetServerName() & ResourceCache.GetString(20462) _
                                                                , ResourceCache.GetString(20366), CType(NumericConstants.GetInt32(49284), MessageBoxButtons), CType(NumericConstants.GetInt32(49288), MessageBoxIcon))
                        Else
                            ResultMessage = MessageBox.Show(ex.Message, ResourceCache.GetString(20366), CType(NumericConstants.GetInt32(49292), MessageBoxButtons),
                                            CType(NumericConstants.GetInt32(49296), MessageBoxIcon))
                        End If
                    Catch ex As Exception
                        AppState.ShowDebug(ex.Message & ResourceCache.GetString(20551))
                        ResultMessage = CType(MsgBox(ResourceCache.GetString(20618) & AppState.GetServerName() & ResourceCache.GetString(11421) & System.Environment.NewLine &
                                          ex.Message, CType(NumericConstants.GetInt32(49324), MsgBoxStyle), ResourceCache.GetString(20709)), DialogResult)
                        End
                    End Try
                Loop While ResultMessage = NumericConstants.GetInt32(49328)
                If ResultMessage = NumericConstants.GetInt32(49332) Then
                    End
                End If

                AppState.RegistrationFromNetworkUser = NumericConstants.GetInt32(49336) <> 0
                AppState.ComboInitilizeAtNetworkMode = NumericConstants.GetInt32(49340) <> 0

                If _NetworkServerDuration >= NumericConstants.GetDouble(49344) Then
                    AppState.UnLockCounter = _NetworkServerDuration
                    AppSettings.EnableLogging = NumericConstants.GetInt32(49352) <> 0
                    AppState.GetNetCafesIDNo = ReadKeyFile(ResourceCache.GetString(20722))
                ElseIf _NetworkServerDuration = NumericConstants.GetDouble(49356) Then
                    AppSettings.EnableLogging = NumericConstants.GetInt32(49364) <> 0
                    AppState.UnLockCounter = NumericConstants.GetDouble(49368)
                    AppState.ChatServerAvailable = NumericConstants.GetInt32(49376) <> 0
                    AppState.FtpServerAvailable = NumericConstants.GetInt32(49380) <> 0
                    AppState.VoucharFistEditionServerAvailable = NumericConstants.GetInt32(49384) <> 0
                    AppState.UserManagementSoftwareServerAvailable = NumericConstants.GetInt32(49388) <> 0
                    AppState.UserUpGradeServerAvailable = NumericConstants.GetInt32(49392) <> 0
                    AppState.BrasatiaSmsServerAvailable = NumericConstants.GetInt32(49396) <> 0
                    AppState.NetworkUpdateServerAvailable = NumericConstants.GetInt32(49400) <> 0
                    AppState.HttpServerAvailable = NumericConstants.GetInt32(49404) <> 0
                    AppState.BrasatiaPortalServerAvailable = NumericConstants.GetInt32(49408) <> 0
                    AppState.FilterProgramServerAvailable = NumericConstants.GetInt32(49412) <> 0
                    AppState.GetNetCafesIDNo = ReadKeyFile(ResourceCache.GetString(20765))
                ElseIf _NetworkServerDuration = NumericConstants.GetDouble(49416) Then
                    AppSettings.EnableLogging = NumericConstants.GetInt32(49424) <> 0
                    AppState.UnLockCounter = NumericConstants.GetDouble(49428)
                    AppState.FtpServerAvailable = NumericConstants.GetInt32(49436) <> 0
                    AppState.VoucharFistEditionServerAvailable = NumericConstants.GetInt32(49440) <> 0
                    AppState.UserManagementSoftwareServerAvailable = NumericConstants.GetInt32(49444) <> 0
                    AppState.UserUpGradeServerAvailable = NumericConstants.GetInt32(49448) <> 0
                    AppState.BrasatiaSmsServerAvailable = NumericConstants.GetInt32(49452) <> 0
                    AppState.NetworkUpdateServerAvailable = NumericConstants.GetInt32(49456) <> 0
                    AppState.HttpServerAvailable = NumericConstants.GetInt32(49460) <> 0
                    AppState.BrasatiaPortalServerAvailable = NumericConstants.GetInt32(49464) <> 0
                    AppState.FilterProgramServerAvailable = NumericConstants.GetInt32(49468) <> 0
                    AppState.GetNetCafesIDNo = ReadKeyFile(ResourceCache.GetString(20808))
                ElseIf _NetworkServerDuration = NumericConstants.GetDouble(49472) Then
                    AppSettings.EnableLogging = NumericConstants.GetInt32(49480) <> 0
                    AppState.UnLockCounter = NumericConstants.GetDouble(49484)
                    AppState.VoucharFistEditionServerAvailable = NumericConstants.GetInt32(49492) <> 0
                    AppState.UserManagementSoftwareServerAvailable = NumericConstants.GetInt32(49496) <> 0
                    AppState.UserUpGradeServerAvailable = NumericConstants.GetInt32(49500) <> 0
                    AppState.BrasatiaSmsServerAvailable = NumericConstants.GetInt32(49504) <> 0
                    AppState.NetworkUpdateServerAvailable = NumericConstants.GetInt32(49508) <> 0
                    AppState.HttpServerAvailable = NumericConstants.GetInt32(49512) <> 0
                    AppState.BrasatiaPortalServerAvailable = NumericConstants.GetInt32(49516) <> 0
                    AppState.FilterProgramServerAvailable = NumericConstants.GetInt32(49520) <> 0
                    AppState.GetNetCafesIDNo = ReadKeyFile(ResourceCache.GetString(20851))
                ElseIf _NetworkServerDuration = NumericConstants.GetDouble(49524) Then
                    AppSettings.EnableLogging = NumericConstants.GetInt32(49532) <> 0
                    AppState.UnLockCounter = NumericConstants.GetDouble(49536)
                    AppState.UserManagementSoftwareServerAvailable = NumericConstants.GetInt32(49544) <> 0
                    AppState.UserUpGradeServerAvailable = NumericConstants.GetInt32(49548) <> 0
                    AppState.BrasatiaSmsServerAvailable = NumericConstants.GetInt32(49552) <> 0
                    AppState.NetworkUpdateServerAvailable = NumericConstants.GetInt32(49556) <> 0
                    AppState.HttpServerAvailable = NumericConstants.GetInt32(49560) <> 0
                    AppState.BrasatiaPortalServerAvailable = NumericConstants.GetInt32(49564) <> 0
                    AppState.FilterProgramServerAvailable = NumericConstants.GetInt32(49568) <> 0
                    AppState.GetNetCafesIDNo = ReadKeyFile(ResourceCache.GetString(20894))
                ElseIf _NetworkServerDuration = NumericConstants.GetDouble(49572) Then
                    AppSettings.EnableLogging = NumericConstants.GetInt32(49580) <> 0
                    AppState.UnLockCounter = NumericConstants.GetDouble(49584)
                    AppState.UserUpGradeServerAvailable = NumericConstants.GetInt32(49592) <> 0
                    AppState.BrasatiaSmsServerAvailable = NumericConstants.GetInt32(49596) <> 0
                    AppState.NetworkUpdateServerAvailable = NumericConstants.GetInt32(49600) <> 0
                    AppState.HttpServerAvailable = NumericConstants.GetInt32(49604) <> 0
                    AppState.BrasatiaPortalServerAvailable = NumericConstants.GetInt32(49608) <> 0
                    AppState.FilterProgramServerAvailable = NumericConstants.GetInt32(49612) <> 0
                    AppState.GetNetCafesIDNo = ReadKeyFile(ResourceCache.GetString(20937))
                ElseIf _NetworkServerDuration = NumericConstants.GetDouble(49616) Then
                    AppState.BrasatiaSmsServerAvailable = NumericConstants.GetInt32(49624) <> 0
                    AppState.UnLockCounter = NumericConstants.GetDouble(49628)
                    AppState.NetworkUpdateServerAvailable = NumericConstants.GetInt32(49636) <> 0
                    AppState.HttpServerAvailable = NumericConstants.GetInt32(49640) <> 0
                    AppState.BrasatiaPortalServerAvailable = NumericConstants.GetInt32(49644) <> 0
                    AppState.FilterProgramServerAvailable = NumericConstants.GetInt32(49648) <> 0
                    AppState.GetNetCafesIDNo = ReadKeyFile(ResourceCache.GetString(20980))
                ElseIf _NetworkServerDuration = NumericConstants.GetDouble(49652) Then
                    AppState.NetworkUpdateServerAvailable = NumericConstants.GetInt32(49660) <> 0
                    AppState.UnLockCounter = NumericConstants.GetDouble(49664)
                    AppState.HttpServerAvailable = NumericConstants.GetInt32(49672) <> 0
                    AppState.BrasatiaPortalServerAvailable = NumericConstants.GetInt32(49676) <> 0
                    AppState.FilterProgramServerAvailable = NumericConstants.GetInt32(49680) <> 0
                    AppState.GetNetCafesIDNo = ReadKeyFile(ResourceCache.GetString(21023))
                ElseIf _NetworkServerDuration = NumericConstants.GetDouble(49684) Then
                    AppState.HttpServerAvailable = NumericConstants.GetInt32(49692) <> 0
                    AppState.UnLockCounter = NumericConstants.GetDouble(49696)
                    AppState.BrasatiaPortalServerAvailable = NumericConstants.GetInt32(49704) <> 0
                    AppState.FilterProgramServerAvailable = NumericConstants.GetInt32(49708) <> 0
                    AppState.GetNetCafesIDNo = ReadKeyFile(ResourceCache.GetString(21066))
                ElseIf _NetworkServerDuration = NumericConstants.GetDouble(49712) Then
                    AppState.BrasatiaPortalServerAvailable = NumericConstants.GetInt32(49720) <> 0
                    AppState.UnLockCounter = NumericConstants.GetDouble(49724)
                    AppState.FilterProgramServerAvailable = NumericConstants.GetInt32(49732) <> 0
                    AppState.GetNetCafesIDNo = ReadKeyFile(ResourceCache.GetString(21109))
                ElseIf _NetworkServerDuration = NumericConstants.GetDouble(49736) Then
                    AppState.FilterProgramServerAvailable = NumericConstants.GetInt32(49744) <> 0
                    AppState.UnLockCounter = NumericConstants.GetDouble(49748)
                    AppState.GetNetCafesIDNo = ReadKeyFile(ResourceCache.GetString(21152))
                Else
                    AppSettings.EnableLogging = NumericConstants.GetInt32(49756) <> 0
                    AppState.frmSplsh.Hide()
                    AppState.frmRegister.ShowDialog()
                End If

                If AppState.NetworkModeInitialized Then
                    AppState.SettingComboNetCafe()
                    Try
                        If File.Exists(Application.StartupPath & ResourceCache.GetString(21195)) Then
                            AppState.CreatePortFromComputerName(NumericConstants.GetInt32(49760) <> 0)
                        Else
                            AppState.CreatePortFromComputerName(NumericConstants.GetInt32(49764) <> 0)
                        End If
                    Catch ex As Exception
                        AppState.ShowDebug(ex.Message)
                    End Try

                    AppState.SettingsAfterInitialize()
                    If AppState.UnLockCounter > NumericConstants.GetDouble(49768) OrElse AppState.ChatServerAvailable OrElse AppState.FtpServerAvailable OrElse AppState.VoucharFistEditionServerAvailable OrElse AppState.UserManagementSoftwareServerAvailable OrElse AppState.UserUpGradeServerAvailable OrElse AppState.BrasatiaSmsServerAvailable OrElse AppState.NetworkUpdateServerAvailable OrElse AppState.HttpServerAvailable OrElse AppState.BrasatiaPortalServerAvailable OrElse AppState.FilterProgramServerAvailable OrElse AppState.OtherServerAvailable Then
                        TH_CheckLastRegistration = New Threading.Thread(AddressOf Me.ChkLastReg)
                        TH_CheckLastRegistration.Priority = CType(NumericConstants.GetInt32(49776), Threading.ThreadPriority)
                        TH_CheckLastRegistration.Start()
                    End If
                    Dim strAllDrivePath As String = Strings.Left(AppState.strOnRunningFilePath & ResourceCache.GetString(14054), NumericConstants.GetInt32(49780)) & ResourceCache.GetString(18774)
                    If If(File.Exists(strAllDrivePath & ResourceCache.GetString(21238)), 1, 0) = NumericConstants.GetInt32(49784) And _NetworkServerDuration = NumericConstants.GetDouble(49788) Then
                        System.IO.File.Copy(strAllDrivePath & ResourceCache.GetString(20980), strAllDrivePath & ResourceCache.GetString(21238))
                    End If
                End If
            End If
        End If
        AppState.frmSplsh.Hide()
        AppState.frmWhatsNew = SingletonHolder1844.CreateWhatsNewForm()
        AppState.frmWhatsNew.ShowDialog()
    End Sub
    Private Sub TerminateOldInstances()
        AppState.ShowDebug(ResourceCache.GetString(21279))
        ' Get all processes on local machine.
        Dim allProcess As Process() = Process.GetProcessesByName(ResourceCache.GetString(21370))
        For Each p As Process In allProcess
            Try
                Dim PathOfTheProject As String = p.MainModule.FileName
                PathOfTheProject = Mid(PathOfTheProject, NumericConstants.GetInt32(49800), (InStrRev(PathOfTheProject, ResourceCache.GetString(11038), NumericConstants.GetInt32(49804), CType(NumericConstants.GetInt32(49808), CompareMethod)) - NumericConstants.GetInt32(49812)))

                If PathOfTheProject <> System.Windows.Forms.Application.StartupPath Then
                    AppState.ShowDebug(ResourceCache.GetString(21383) & PathOfTheProject)
                    AppState.ShowDebug(ResourceCache.GetString(21464))
                    p.Kill()
                    Try
                        Dim proNew As New Process()
                        proNew.StartInfo.FileName = ResourceCache.GetString(21531)
                        proNew.StartInfo.Arguments = ResourceCache.GetString(21536)
                        proNew.Start()
                        proNew.WaitForExit()
                        AppState.ShowDebug(ResourceCache.GetString(21575))
                    Catch ex As Exception

                    End Try
                End If
            Catch ex As Exception

            End Try

        Next
        If AppState.GetAppData(ResourceCache.GetString(21650)) = False Then
            AppState.ShowDebug(ResourceCache.GetString(21675))
            Dim strPath As String = ""
            strPath = System.Environment.GetEnvironmentVariable(ResourceCache.GetString(21712))
            If Directory.Exists(strPath & ResourceCache.GetString(21725)) Then
                If Directory.Exists(strPath & ResourceCache.GetString(21754)) Then
                    If Directory.Exists(strPath & ResourceCache.GetString(21803)) Then
                        If File.Exists(System.Windows.Forms.Application.StartupPath & ResourceCache.GetString(21874)) Then
                            AppState.ShowDebug(ResourceCache.GetString(21897))
                            Dim DA8 As New Scripting.FileSystemObjectClass()
                            Dim F8 As Scripting.File
                            F8 = DA8.GetFile(strPath & ResourceCache.GetString(21970))
                            Dim F9 As New Scripting.FileSystemObjectClass()
                            Dim F10 As Scripting.File
                            F10 = DA8.GetFile(System.Windows.Forms.Application.StartupPath & ResourceCache.GetString(22073))
                            strPath = ResourceCache.GetString(11421) & F8.ShortPath & ResourceCache.GetString(22096) & F10.ShortPath & ResourceCache.GetString(11421)
                            Try
                                F8 = Nothing
                                F10 = Nothing
                            Catch eR As Exception

                            End Try

                            AppState.ShowDebug(ResourceCache.GetString(22103) & strPath)
                            Try

                                Dim iReturnValue As Integer = Shell(strPath, CType(NumericConstants.GetInt32(49848), AppWinStyle), NumericConstants.GetInt32(49852) <> 0, NumericConstants.GetInt32(49856))
                            Catch ex As Exception
                                AppState.ShowDebug(ResourceCache.GetString(22156) & strPath & ResourceCache.GetString(22193) & ex.Message)
                            End Try
                            AppState.ShowDebug(ResourceCache.GetString(22224))
                            Try
                                Dim PS As New System.Diagnostics.Process()
                                PS.StartInfo.FileName = ResourceCache.GetString(22305)
                                PS.StartInfo.Arguments = ResourceCache.GetString(22320)
                                Dim GG As Boolean
                                GG = PS.Start()
                                PS.WaitForExit()
                                AppState.ShowDebug(ResourceCache.GetString(22357))

                            Catch eX As Exception

                            End Try
                        Else
                            AppState.ShowDebug(ResourceCache.GetString(22412))
                            Return
                        End If
                    Else
                        AppState.ShowDebug(ResourceCache.GetString(22525))
                    End If
                End If
            End If

        End If

    End Sub
    Public Function ActivateServer()
    End Function
    Public Function getPortCombo() As Integer
        SingletonHolder2582.WriteLogFileOfCombo(Me)
        Dim FindCurrentPortOfCombo As Integer = NumericConstants.GetInt32(49860)
        Dim xmlConfigFile As New XmlDocument
        Try
            xmlConfigFile.Load(System.Windows.Forms.Application.StartupPath & ResourceCache.GetString(22634))
            FindCurrentPortOfCombo = CInt(Val(xmlConfigFile.SelectSingleNode(ResourceCache.GetString(22691)).InnerText))
        Catch ex As Exception
        End Try

        Return FindCurrentPortOfCombo
    End Function
    Public Sub CheckPortSettingFileCombo()
        Try
            If Not File.Exists(System.Windows.Forms.Application.StartupPath & ResourceCache.GetString(22710)) Then
                Dim objWriter As New System.IO.StreamWriter(System.Windows.Forms.Application.StartupPath & ResourceCache.GetString(22710))
                Dim str As String = ResourceCache.GetString(22767)
                str = str & ResourceCache.GetString(22780)
                str = str & ResourceCache.GetString(22815)
                objWriter.Write(str)
                objWriter.Close()
            End If
        Catch ex As Exception

        End Try

    End Sub


End Class
End Namespace
