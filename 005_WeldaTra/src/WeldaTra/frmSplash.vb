' Runs the splash screen's start-up license checks in two phases: first a demo registration and
' pin check, then a password check. Each phase is backed by a pair of empty marker files, one in
' the application's SaveFiles folder and one in the common application data Temp folder. When
' AppState.CheckDemoResult is False, a leftover marker forces the registration dialog. When it is
' True, the markers are deleted and demoserver is asked again; if the match fails, the markers are
' recreated and the dialog is shown. SystemBGWorker_DoWork and ChkLastReg carry out the same
' sequence, while VerifyRegistration compares a stored string with its argument.
Imports System.Threading
Imports Express
Imports System.IO
Imports Microsoft.Win32
Imports Support

Namespace WeldaTra
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmSplash
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each registration path disables this timer just before showing the modal registration
    ''' dialog, so it cannot tick while the dialog is open.
    ''' </summary>
    Friend WithEvents tmr_Exit As System.Windows.Forms.Timer
    Friend WithEvents tmr_Splash As System.Windows.Forms.Timer
    ''' <summary>
    ''' Progress reporting is switched on in InitializeComponent, although the methods shown here
    ''' report none.
    ''' </summary>
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker

    ''' <summary>
    ''' Created inside VerifyRegistration to locate the system folder and test for files, then set
    ''' to Nothing once a file has been read, so it does not keep its value between calls.
    ''' </summary>
    Private _fileSystem As Scripting.FileSystemObject
    Private _backupFileSystem As Scripting.FileSystemObject
    ''' <summary>
    ''' Reassigned from demoserver.InitDemoServer on every pass of each phase, then passed to the
    ''' registration and match calls that follow.
    ''' </summary>
    Private _webService As SmsWebService.Service1
    Public TH_CheckLastRegistration As System.Threading.Thread

    ''' <summary>
    ''' InitializeComponent must run first so the timers and the worker exist before any check
    ''' method touches tmr_Exit.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The two timers were constructed with _components as their container, so disposing it
        ' also disposes them; BackgroundWorker1 was created without the container and is not
        ' covered here.
        If disposing AndAlso _components IsNot Nothing Then
            _components.Dispose()
        End If
        ' The base form dispose always runs, whether or not disposing is True, so native window
        ' resources are released in both cases.
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Me.tmr_Exit = New System.Windows.Forms.Timer(Me._components)
        Me.tmr_Splash = New System.Windows.Forms.Timer(Me._components)
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.SuspendLayout()
        '
        'tmr_Exit
        '
        Me.tmr_Exit.Interval = 45000
        '
        'tmr_Splash
        '
        Me.tmr_Splash.Interval = 45004
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerReportsProgress = True
        '
        'frmSplash
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(45012.0!, 45016.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Company_Splash
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(45028, 45032)
        Me.ControlBox = False
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmSplash"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmSplash"
        Me.ResumeLayout(False)

    End Sub

    ''' <summary>
    ''' Has the BackgroundWorker DoWork signature but never reads sender or e, and never reports
    ''' progress. It performs the same two-phase check as ChkLastReg: a demo phase keyed on
    ''' RegAlt.ini and CPak, then, only when AppState.RegNumber has non-space characters, a password
    ''' phase keyed on PasswordVerification.ini and Vlite.
    ''' </summary>
    Public Sub SystemBGWorker_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        AppState.ShowMessage("Checking Last Reg Status...")

        AppState.ShowMessage("Reg. No. = " & AppState.RegNumber & " Pin No. = " & AppState.Region)

        Try
            ' The SaveFiles folder must exist before any marker file is created in it. A failure
            ' here is swallowed, so the later Create calls, each inside its own Try, simply fail
            ' silently.
            If Not System.IO.Directory.Exists(System.Windows.Forms.Application.StartupPath & "\SaveFiles") Then
                Dim di_APPPath As IO.DirectoryInfo = System.IO.Directory.CreateDirectory(System.Windows.Forms.Application.StartupPath & "\SaveFiles")
            End If
        Catch ex As Exception

        End Try

        Try
            ' The False branch makes no web call at all. It only checks whether a marker left by
            ' an earlier failed run is still present.
            If Not AppState.CheckDemoResult() Then

                ' Or evaluates both File.Exists calls. Either marker alone is enough, so deleting
                ' just one of the pair still leaves the dialog forced.
                If System.IO.File.Exists(System.Windows.Forms.Application.StartupPath & "\SaveFiles\RegAlt.ini") _
                    Or System.IO.File.Exists(System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\Temp\CPak") Then

                    AppState.ShowMessage("Before Demo")
                    Me.tmr_Exit.Enabled = False

                    ' Every registration path takes the same shared instance from
                    ' SingletonHolder0913 and sets its tag, "RegistrationNew" for this demo phase,
                    ' before showing it modally.
                    AppState.RegistrationForm = SingletonHolder0913.Instance
                    AppState.RegistrationForm.SetTagValue("RegistrationNew")
                    AppState.RegistrationForm.ShowDialog()
                End If
            Else
                AppState.ShowMessage("demoserver.CheckDemoResult")

                ' The auth header is built with makeauth and then makeauthDecrypt before
                ' registerfordemo receives it. The other steps of this branch depend on that
                ' order.
                Dim obj_AuthHeader_Service As New SmsWebService.AuthHeader
                demoserver.makeauth(obj_AuthHeader_Service, "")
                demoserver.makeauthDecrypt(obj_AuthHeader_Service, "i")

                AppState.ShowMessage("demoserver.CheckDemoDays")

                ' On this branch the old markers are removed first, so they are recreated only if
                ' the fresh DemoPinMatchOnly call below fails again.
                If System.IO.File.Exists(System.Windows.Forms.Application.StartupPath & "\SaveFiles\RegAlt.ini") _
                    Or System.IO.File.Exists(System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\Temp\CPak") Then

                    AppState.ShowMessage("\SaveFiles\RegAlt.ini")
                    ' Each delete has its own Try, so a failure deleting the first marker still
                    ' lets the second delete run.
                    Try
                        System.IO.File.Delete(System.Windows.Forms.Application.StartupPath & "\SaveFiles\RegAlt.ini")
                    Catch uaex As Exception
                        AppState.ShowMessage("UA Error During File Delete")
                    End Try
                    Try
                        System.IO.File.Delete(System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\Temp\CPak")
                    Catch uaex As Exception
                        AppState.ShowMessage("UA Error During File Delete")
                    End Try

                End If

                ' Replaces Nothing with empty strings so the concatenation and the match call
                ' below always get string values.
                If AppState.RegNumber Is Nothing Then AppState.RegNumber = ""
                If AppState.Region Is Nothing Then AppState.Region = ""

                _webService = demoserver.InitDemoServer

                AppState.ShowMessage("Registering For Demo")
                demoserver.registerfordemo(_webService, obj_AuthHeader_Service)

                AppState.ShowMessage("Demo Reg. No. = " & AppState.RegNumber & " Pin No. = " & AppState.Region)

                ' A False result means the demo pin did not match. The markers are then written so
                ' that a later run taking the CheckDemoResult False path still sees them and
                ' forces the dialog.
                If demoserver.DemoPinMatchOnly(_webService, AppState.RegNumber, AppState.Region) = False Then

                    AppState.ShowMessage("Inserting File ''Before Demo'' in C:\Windows\system.ini >> 1")

                    Try
                        ' Creates an empty RegAlt.ini, overwriting any existing file. Only its
                        ' existence matters to the checks above.
                        System.IO.File.Create(System.Windows.Forms.Application.StartupPath & "\SaveFiles\RegAlt.ini")
                    Catch fne As Exception
                    End Try

                    Try
                        ' The CPak stream is closed at once so its last-write time can be set
                        ' right after.
                        System.IO.File.Create(System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\Temp\CPak").Close()
                        System.Windows.Forms.Application.DoEvents()

                        Dim createdate1 As System.DateTime

                        ' The CPak marker's last-write time is set to this fixed timestamp, so its
                        ' date does not reflect when it was created.
                        createdate1 = New DateTime(2007, 9, 25)
                        System.IO.File.SetLastWriteTime(System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\Temp\CPak", createdate1)
                    Catch unfne As Exception
                    End Try

                    Me.tmr_Exit.Enabled = False
                    AppState.RegistrationForm = SingletonHolder0913.Instance
                    AppState.RegistrationForm.SetTagValue("RegistrationNew")

                    ' The dialog result is stored but not inspected. The method carries on to the
                    ' password phase whatever the user chose.
                    Dim result_foamtobemounted As DialogResult
                    result_foamtobemounted = AppState.RegistrationForm.ShowDialog()

                End If

            End If

            ' Reached after either demo branch finishes without an exception. Any exception in the
            ' phase is caught below and only logged, so the password phase still runs.
            AppState.ShowMessage("End File ''Before Demo''")

        Catch nex As Exception
            AppState.ShowMessage("Something Else Was During LastReg")
        End Try

        ' Uses RegNumber.Length directly; RegNumber is only replaced with an empty string on the
        ' CheckDemoResult True branch above.
        AppState.ShowMessage("Express.localpass = """ & AppState.RegNumber & """ , Express.localpass.Length = " & AppState.RegNumber.Length)

        Try
            ' Spaces are removed before the length test, so a value such as "   " counts as empty
            ' and ends the method before the password phase.
            If AppState.RegNumber.Replace(" ", "").Trim.Length = 0 Then
                AppState.ShowMessage("After Reg: Express.localpass.Trim.length = 0 or equals null")
                Exit Sub
            End If

            AppState.ShowMessage("Inside Before Reg")

            ' CheckDemoResult is called again rather than reusing the first result, so the two
            ' phases may take different branches if its value changes.
            If Not AppState.CheckDemoResult() Then
                ' Same marker test as the demo phase, but with the password pair
                ' PasswordVerification.ini and Vlite, and the dialog is tagged "RegistrationPass".
                If System.IO.File.Exists(System.Windows.Forms.Application.StartupPath & "\SaveFiles\PasswordVerification.ini") _
                    Or System.IO.File.Exists(System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\Temp\Vlite") Then

                    AppState.ShowMessage("Before Demo")
                    Me.tmr_Exit.Enabled = False

                    AppState.RegistrationForm = SingletonHolder0913.Instance
                    AppState.RegistrationForm.SetTagValue("RegistrationPass")
                    AppState.RegistrationForm.ShowDialog()
                End If
            Else
                AppState.ShowMessage("")

                ' A fresh auth header is built for this phase in the same order as in the demo
                ' phase.
                Dim obj_AuthHeader_Service As New SmsWebService.AuthHeader
                demoserver.makeauth(obj_AuthHeader_Service, "")
                demoserver.makeauthDecrypt(obj_AuthHeader_Service, "i")

                AppState.ShowMessage("demoserver.CheckDemoDays")

                If System.IO.File.Exists(System.Windows.Forms.Application.StartupPath & "\SaveFiles\PasswordVerification.ini") _
                    Or System.IO.File.Exists(System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\Temp\Vlite") Then

                    Try
                        System.IO.File.Delete(System.Windows.Forms.Application.StartupPath & "\SaveFiles\PasswordVerification.ini")
                    Catch uaex As Exception
                    End Try
                    Try
                        System.IO.File.Delete(System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\Temp\Vlite")
                    Catch uaex As Exception
                    End Try

                End If

                ' Only RegNumber is normalised here because PasswordMatchOnly takes no region
                ' argument.
                If AppState.RegNumber Is Nothing Then AppState.RegNumber = ""

                _webService = demoserver.InitDemoServer

                demoserver.registerfordemo(_webService, obj_AuthHeader_Service)

                ' A False result recreates both password markers, backdates Vlite and shows the
                ' dialog, mirroring the demo phase.
                If demoserver.PasswordMatchOnly(_webService, AppState.RegNumber) = False Then

                    AppState.ShowMessage("Inserting File ''Before Reg'' in C:\Windows\vwebvitalite.ini >> 1")

                    Try
                        Dim fs As FileStream

                        fs = System.IO.File.Create(System.Windows.Forms.Application.StartupPath & "\SaveFiles\PasswordVerification.ini")
                    Catch fne As Exception
                    End Try

                    Try
                        Dim fs1 As FileStream

                        ' Vlite is closed before its last-write time is set, just as CPak is in
                        ' the demo phase.
                        fs1 = System.IO.File.Create(System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\Temp\Vlite")
                        fs1.Close()
                        System.Windows.Forms.Application.DoEvents()

                        Dim createdate1 As System.DateTime

                        createdate1 = New DateTime(2007, 9, 25)
                        System.IO.File.SetLastWriteTime(System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\Temp\Vlite", createdate1)
                    Catch unfne As Exception
                    End Try

                    Me.tmr_Exit.Enabled = False
                    AppState.RegistrationForm = SingletonHolder0913.Instance
                    AppState.RegistrationForm.SetTagValue("RegistrationPass")

                    Dim result_foamtobemounted As DialogResult
                    ' As in the demo phase, the result is kept but never read.
                    result_foamtobemounted = AppState.RegistrationForm.ShowDialog()

                End If

            End If
        Catch nrex As Exception
            ' Any exception in the password phase is logged and swallowed, so the method returns
            ' normally.
            AppState.ShowMessage("Something Else Was During LastReg")
        End Try

    End Sub

    ''' <summary>
    ''' Runs step for step the same two phases as SystemBGWorker_DoWork, but can be called directly
    ''' without worker arguments. It ignores the dialog results, so a change to one copy of the
    ''' logic has to be made in both.
    ''' </summary>
    Public Sub ChkLastReg()
        AppState.ShowMessage("Checking Last Reg Status...")

        AppState.ShowMessage("Reg. No. = " & AppState.RegNumber & " Pin No. = " & AppState.Region)

        Try
            If Not System.IO.Directory.Exists(System.Windows.Forms.Application.StartupPath & "\SaveFiles") Then
                System.IO.Directory.CreateDirectory(System.Windows.Forms.Application.StartupPath & "\SaveFiles")
            End If
        Catch ex As Exception

        End Try

        Try
            ' Demo phase: a leftover RegAlt.ini or CPak forces the "RegistrationNew" dialog when
            ' CheckDemoResult is False.
            If Not AppState.CheckDemoResult() Then

                If System.IO.File.Exists(System.Windows.Forms.Application.StartupPath & "\SaveFiles\RegAlt.ini") _
                    Or System.IO.File.Exists(System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\Temp\CPak") Then

                    AppState.ShowMessage("Before Demo")
                    Me.tmr_Exit.Enabled = False

                    AppState.RegistrationForm = SingletonHolder0913.Instance
                    AppState.RegistrationForm.SetTagValue("RegistrationNew")
                    AppState.RegistrationForm.ShowDialog()
                End If
            Else
                AppState.ShowMessage("demoserver.CheckDemoResult")

                Dim obj_AuthHeader_Service As New SmsWebService.AuthHeader
                demoserver.makeauth(obj_AuthHeader_Service, "")
                demoserver.makeauthDecrypt(obj_AuthHeader_Service, "i")

                AppState.ShowMessage("demoserver.CheckDemoDays")

                ' Old demo markers are cleared before the web check, so a successful match leaves
                ' none behind.
                If System.IO.File.Exists(System.Windows.Forms.Application.StartupPath & "\SaveFiles\RegAlt.ini") _
                    Or System.IO.File.Exists(System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\Temp\CPak") Then

                    AppState.ShowMessage("\SaveFiles\RegAlt.ini")
                    Try
                        System.IO.File.Delete(System.Windows.Forms.Application.StartupPath & "\SaveFiles\RegAlt.ini")
                    Catch uaex As Exception
                        AppState.ShowMessage("UA Error During File Delete")
                    End Try
                    Try
                        System.IO.File.Delete(System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\Temp\CPak")
                    Catch uaex As Exception
                        AppState.ShowMessage("UA Error During File Delete")
                    End Try

                End If

                If AppState.RegNumber Is Nothing Then AppState.RegNumber = ""
                If AppState.Region Is Nothing Then AppState.Region = ""

                _webService = demoserver.InitDemoServer

                AppState.ShowMessage("Registering For Demo")
                demoserver.registerfordemo(_webService, obj_AuthHeader_Service)

                AppState.ShowMessage("Demo Reg. No. = " & AppState.RegNumber & " Pin No. = " & AppState.Region)

                ' On a failed pin match both demo markers are recreated and CPak is backdated
                ' before the dialog is shown.
                If demoserver.DemoPinMatchOnly(_webService, AppState.RegNumber, AppState.Region) = False Then

                    AppState.ShowMessage("Inserting File ''Before Demo'' in C:\Windows\system.ini >> 1")

                    Try
                        System.IO.File.Create(System.Windows.Forms.Application.StartupPath & "\SaveFiles\RegAlt.ini")
                    Catch fne As Exception
                    End Try

                    Try
                        Dim fs1 As FileStream

                        fs1 = System.IO.File.Create(System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\Temp\CPak")
                        fs1.Close()
                        System.Windows.Forms.Application.DoEvents()

                        Dim createdate1 As System.DateTime

                        createdate1 = New DateTime(2007, 9, 25)
                        System.IO.File.SetLastWriteTime(System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\Temp\CPak", createdate1)
                    Catch unfne As Exception
                    End Try

                    Me.tmr_Exit.Enabled = False
                    AppState.RegistrationForm = SingletonHolder0913.Instance
                    AppState.RegistrationForm.SetTagValue("RegistrationNew")
                    AppState.RegistrationForm.ShowDialog()

                End If

            End If

            AppState.ShowMessage("End File ''Before Demo''")

        Catch nex As Exception
            AppState.ShowMessage("Something Else Was During LastReg")
        End Try

        AppState.ShowMessage("Express.localpass = """ & AppState.RegNumber & """ , Express.localpass.Length = " & AppState.RegNumber.Length)

        Try
            ' A registration number that is empty or only spaces skips the password phase
            ' entirely.
            If AppState.RegNumber.Replace(" ", "").Trim.Length = 0 Then
                AppState.ShowMessage("After Reg: Express.localpass.Trim.length = 0 or equals null")
                Exit Sub
            End If

            AppState.ShowMessage("Inside Before Reg")

            ' Password phase: the same pattern, keyed on PasswordVerification.ini and Vlite and
            ' using PasswordMatchOnly.
            If Not AppState.CheckDemoResult() Then
                If System.IO.File.Exists(System.Windows.Forms.Application.StartupPath & "\SaveFiles\PasswordVerification.ini") _
                    Or System.IO.File.Exists(System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\Temp\Vlite") Then

                    AppState.ShowMessage("Before Demo")
                    Me.tmr_Exit.Enabled = False

                    AppState.RegistrationForm = SingletonHolder0913.Instance
                    AppState.RegistrationForm.SetTagValue("RegistrationPass")
                    AppState.RegistrationForm.ShowDialog()
                End If
            Else
                AppState.ShowMessage("")

                Dim obj_AuthHeader_Service As New SmsWebService.AuthHeader
                demoserver.makeauth(obj_AuthHeader_Service, "")
                demoserver.makeauthDecrypt(obj_AuthHeader_Service, "i")

                AppState.ShowMessage("demoserver.CheckDemoDays")

                If System.IO.File.Exists(System.Windows.Forms.Application.StartupPath & "\SaveFiles\PasswordVerification.ini") _
                    Or System.IO.File.Exists(System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\Temp\Vlite") Then

                    Try
                        System.IO.File.Delete(System.Windows.Forms.Application.StartupPath & "\SaveFiles\PasswordVerification.ini")
                    Catch uaex As Exception
                    End Try
                    Try
                        System.IO.File.Delete(System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\Temp\Vlite")
                    Catch uaex As Exception
                    End Try

                End If

                If AppState.RegNumber Is Nothing Then AppState.RegNumber = ""

                _webService = demoserver.InitDemoServer

                demoserver.registerfordemo(_webService, obj_AuthHeader_Service)

                ' On a failed password match both password markers are recreated and Vlite is
                ' backdated before the "RegistrationPass" dialog is shown.
                If demoserver.PasswordMatchOnly(_webService, AppState.RegNumber) = False Then

                    AppState.ShowMessage("Inserting File ''Before Reg'' in C:\Windows\vwebvitalite.ini >> 1")

                    Try
                        Dim fs As FileStream

                        fs = System.IO.File.Create(System.Windows.Forms.Application.StartupPath & "\SaveFiles\PasswordVerification.ini")
                    Catch fne As Exception
                    End Try

                    Try
                        Dim fs1 As FileStream

                        fs1 = System.IO.File.Create(System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\Temp\Vlite")
                        fs1.Close()
                        System.Windows.Forms.Application.DoEvents()

                        Dim createdate1 As System.DateTime

                        createdate1 = New DateTime(2007, 9, 25)
                        System.IO.File.SetLastWriteTime(System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\Temp\Vlite", createdate1)
                    Catch unfne As Exception
                    End Try

                    Me.tmr_Exit.Enabled = False
                    AppState.RegistrationForm = SingletonHolder0913.Instance
                    AppState.RegistrationForm.SetTagValue("RegistrationPass")
                    AppState.RegistrationForm.ShowDialog()

                End If

            End If
        Catch nrex As Exception
            AppState.ShowMessage("Something Else Was During LastReg")
        End Try

    End Sub

    ''' <summary>
    ''' Returns True only when AppState.LastRegWebsite ends up equal to plainSimpleText. The value
    ''' is first read from the registry and then, if a marker text file is read, replaced by
    ''' characters 10 to 29 of that file's joined lines. Whichever text file is read, the stored
    ''' value comes from that file, not from the registry.
    ''' </summary>
    Private Function VerifyRegistration(ByVal plainSimpleText As String) As Boolean
        AppState.ShowMessage("Inside CheckLastWebSiteRegistered Function")

        Try
            ' CreateSubKey opens the current user's Run key, creating it if it is missing, and the
            ' named value is read. If this throws, LastRegWebsite keeps whatever value it already
            ' had.
            AppState.LastRegWebsite = CStr(Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Run").GetValue("VWebVitalite"))
        Catch ex As Exception
        End Try

        Dim TSO As Scripting.TextStream
        Dim TSR As StreamReader
        Dim TSRt As String
        Dim SpcFldr As Scripting.Folder

        Try
            _fileSystem = New Scripting.FileSystemObjectClass
            ' SpcFldr is the system folder. Its short path is used below to find vwebvitalite.ini.
            SpcFldr = _fileSystem.GetSpecialFolder(Scripting.SpecialFolderConst.SystemFolder)
        Catch ex As Exception
        End Try

        ' In VB, comparing a string with Nothing is also True for an empty string, so both a
        ' missing and an empty registry value take this branch.
        If AppState.LastRegWebsite = Nothing Then
            ' The local copy in SaveFiles takes priority. The system-folder file is read only when
            ' no local copy exists, and it is then copied into SaveFiles.
            If Not System.IO.File.Exists(System.Windows.Forms.Application.StartupPath & "\SaveFiles\PasswordVerification.ini") Then
                If _fileSystem.FileExists(SpcFldr.ShortPath & "\vwebvitalite.ini") Then
                    TSO = _fileSystem.OpenTextFile(SpcFldr.ShortPath & "\vwebvitalite.ini", Scripting.IOMode.ForReading, False, Scripting.Tristate.TristateTrue)
                    TSR = New StreamReader(SpcFldr.ShortPath & "\vwebvitalite.ini")

                    ' Lines are joined with no separator. For lines "ABC" and "DEF", TSRt becomes
                    ' "ABCDEF".
                    Do Until TSR.Peek = -1
                        TSRt += TSR.ReadLine()
                    Loop

                    _fileSystem = Nothing
                    ' Mid is 1-based, so this takes up to 20 characters starting at the tenth. For
                    ' a 35-character TSRt that is characters 10 to 29; for a text shorter than 10
                    ' characters it is empty.
                    AppState.LastRegWebsite = Mid(TSRt, 10, 20)

                    ' The copy overwrites any existing PasswordVerification.ini, so later calls
                    ' read the local copy instead of the system-folder file.
                    System.IO.File.Copy(SpcFldr.ShortPath & "\vwebvitalite.ini", _
                            System.Windows.Forms.Application.StartupPath & "\SaveFiles\PasswordVerification.ini", True)

                End If
            Else
                ' Reads the local copy. The substring rule is the same as for the system-folder
                ' file, so both sources give identical results for identical content.
                If _fileSystem.FileExists(System.Windows.Forms.Application.StartupPath & "\SaveFiles\PasswordVerification.ini") Then
                    _fileSystem.OpenTextFile(System.Windows.Forms.Application.StartupPath & "\SaveFiles\PasswordVerification.ini", Scripting.IOMode.ForReading, False, Scripting.Tristate.TristateTrue)
                    TSR = New StreamReader(System.Windows.Forms.Application.StartupPath & "\SaveFiles\PasswordVerification.ini")

                    Do Until TSR.Peek = -1
                        TSRt += TSR.ReadLine()
                    Loop

                    _fileSystem = Nothing
                    AppState.LastRegWebsite = Mid(TSRt, 10, 20)
                End If
            End If
        Else
            ' Registry value present: the same file order is followed, but if neither file exists,
            ' SaveRegistryToFile is called instead of leaving the value unchanged.
            If Not System.IO.File.Exists(System.Windows.Forms.Application.StartupPath & "\SaveFiles\PasswordVerification.ini") Then
                If _fileSystem.FileExists(SpcFldr.ShortPath & "\vwebvitalite.ini") Then
                    Dim textStream As Scripting.TextStream
                    textStream = _fileSystem.OpenTextFile(SpcFldr.ShortPath & "\vwebvitalite.ini", Scripting.IOMode.ForReading, False, Scripting.Tristate.TristateTrue)
                    TSR = New StreamReader(SpcFldr.ShortPath & "\vwebvitalite.ini")

                    Do Until TSR.Peek = -1
                        TSRt += TSR.ReadLine()
                    Loop

                    AppState.LastRegWebsite = Mid(TSRt, 10, 20)
                    _fileSystem = Nothing
                    'Close the underlying file stream
                    TSR.Close()
                    TSR = Nothing

                    System.IO.File.Copy(SpcFldr.ShortPath & "\vwebvitalite.ini", _
                        System.Windows.Forms.Application.StartupPath & "\SaveFiles\PasswordVerification.ini", True)

                Else
                    _fileSystem = Nothing

                    ' Reached only when the registry value is present and both text files are
                    ' missing; LastRegWebsite keeps the registry value.
                    SaveRegistryToFile()

                End If
            Else
                _fileSystem.OpenTextFile(System.Windows.Forms.Application.StartupPath & "\SaveFiles\PasswordVerification.ini", Scripting.IOMode.ForReading, False, Scripting.Tristate.TristateTrue)
                TSR = New StreamReader(System.Windows.Forms.Application.StartupPath & "\SaveFiles\PasswordVerification.ini")

                Do Until TSR.Peek = -1
                    TSRt += TSR.ReadLine()
                Loop

                ' Here too the registry value is replaced by the substring read from the local
                ' copy.
                AppState.LastRegWebsite = Mid(TSRt, 10, 20)
                _fileSystem = Nothing
                'Close the underlying file stream
                TSR.Close()
                TSR = Nothing

            End If
        End If

        ' An absent or empty value always gives False, even when plainSimpleText is empty too.
        If AppState.LastRegWebsite = Nothing Then
            VerifyRegistration = False
        Else
            ' Uses VB string comparison, so the result also depends on the file's Option Compare
            ' setting.
            If AppState.LastRegWebsite <> plainSimpleText Then
                VerifyRegistration = False
            Else
                VerifyRegistration = True
            End If
        End If

    End Function

End Class
End Namespace
