Imports System.Reflection
Imports System.Threading
Imports Support
Imports WeldaTra

''' <summary>
''' Runs the program's start once, as My.Application does it: the splash is made the main form and
''' shown, then its tmr_Splash ticks. This machine holds no licence files and no registry values,
''' so the start must go to the registration form; a form of the test takes its place (the real
''' one ends the process when it closes), and any window opened after it is closed.
''' </summary>
Public Class StartRun
    Public MainForm As Form
    Public SplashSetAtStart As frmSplash
    Public TimerEnabledAfterLoad As Boolean
    Public TimerEnabledAfterTick As Boolean
    Public SplashVisibleAfterTick As Boolean
    Public Registration As New RegistrationWatch

    Public Class RegistrationWatch
        Inherits Form
        Public TimesShown As Integer
        Public SplashVisibleWhenShown As Boolean
        Protected Overrides Sub OnShown(ByVal e As EventArgs)
            MyBase.OnShown(e)
            TimesShown += 1
            SplashVisibleWhenShown = AppState.frmSplsh.Visible
            BeginInvoke(New MethodInvoker(AddressOf Close))
        End Sub
    End Class

    Public Sub New()
        Dim saveFiles As String = Path.Combine(Application.StartupPath, "SaveFiles")
        Dim hadSaveFiles As Boolean = Directory.Exists(saveFiles)
        Dim failure As Exception = Nothing
        Dim ui As New Thread(Sub()
                                 Try
                                     Start()
                                 Catch ex As Exception
                                     failure = ex
                                 End Try
                             End Sub)
        ui.SetApartmentState(ApartmentState.STA)
        ui.Start()
        ui.Join()
        ' The start leaves SaveFiles (and, when the licence server refuses, its marker) next to the runner.
        If Not hadSaveFiles AndAlso Directory.Exists(saveFiles) Then Directory.Delete(saveFiles, True)
        If failure IsNot Nothing Then Throw New Exception("start failed", failure)
    End Sub

    Private Sub Start()
        Dim exe As Assembly = GetType(frmSplash).Assembly
        ' The licence server is unreachable for this run (a closed port on this machine): its check
        ' in ChkLastReg then looks only for the marker files, which a fresh install lacks.
        Dim settings As Configuration.ApplicationSettingsBase = CType(exe.GetType("My.MySettings", True).GetProperty("Default").GetValue(Nothing), Configuration.ApplicationSettingsBase)
        Dim url As Object = settings("WeldaTra_com_lansavia_www_Service1")
        settings("WeldaTra_com_lansavia_www_Service1") = "http://127.0.0.1:9/srv_mail.asmx"
        Try
            StartSplash(exe)
        Finally
            settings("WeldaTra_com_lansavia_www_Service1") = url
        End Try
    End Sub

    Private Sub StartSplash(ByVal exe As Assembly)
        Dim app As Object = Activator.CreateInstance(exe.GetType("My.MyApplication", True), True)
        Const Hidden As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public
        app.GetType().GetMethod("OnCreateMainForm", Hidden).Invoke(app, Nothing)
        MainForm = CType(app.GetType().GetProperty("MainForm", Hidden).GetValue(app), Form)
        SplashSetAtStart = AppState.frmSplsh

        AppState.frmRegister = Registration
        Dim sweeper As New Windows.Forms.Timer With {.Interval = 200}
        AddHandler sweeper.Tick, Sub()
                                     For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                         If Not TypeOf f Is frmSplash AndAlso f IsNot Registration Then f.Close()
                                     Next
                                 End Sub
        sweeper.Start()

        MainForm.Show()
        Dim tmr As Windows.Forms.Timer = CType(GetType(frmSplash).GetProperty("tmr_Splash", Hidden).GetValue(MainForm), Windows.Forms.Timer)
        TimerEnabledAfterLoad = tmr.Enabled
        GetType(Windows.Forms.Timer).GetMethod("OnTick", Hidden).Invoke(tmr, New Object() {EventArgs.Empty})
        TimerEnabledAfterTick = tmr.Enabled
        SplashVisibleAfterTick = MainForm.Visible

        Dim check As Thread = CType(MainForm, frmSplash).TH_CheckLastRegistration
        If check IsNot Nothing Then check.Join(30000)
        sweeper.Stop()
        MainForm.Close()
        AppState.frmRegister = Nothing
    End Sub
End Class

Public Class StartTests
    Implements IClassFixture(Of StartRun)

    Private ReadOnly run As StartRun

    Public Sub New(ByVal run As StartRun)
        Me.run = run
    End Sub

    <Fact>
    Public Sub SplashIsTheMainFormAndItsTimerRunsTheStart()
        Assert.IsType(Of frmSplash)(run.MainForm)
        Assert.Same(run.MainForm, run.SplashSetAtStart)
        Assert.True(run.TimerEnabledAfterLoad)
        ' CheckRegistrationAndStart ran on the tick: it switched its timer off and hid the splash.
        Assert.False(run.TimerEnabledAfterTick)
        Assert.False(run.SplashVisibleAfterTick)
    End Sub

    <Fact>
    Public Sub FreshInstallFailsEveryLocalLicenceCheckAndGoesToRegistration()
        ' Only the branch where no licence check passes opens the registration form.
        Assert.Equal(1, run.Registration.TimesShown)
        Assert.False(run.Registration.SplashVisibleWhenShown)
    End Sub
End Class
