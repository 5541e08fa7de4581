Imports System.Diagnostics
Imports System.Drawing
Imports System.Reflection
Imports Support
Imports WeldaTra

' The registration form and the licence dialogs, through the real forms (run under Xvfb).
' Dialogs that write next to the program or end it run in a child process (a copy of the xunit
' runner and this test folder in a throw-away directory, which is then Application.StartupPath).
Public Class RegistrationTests

    Private Const ChildVariable As String = "WELDATRA_REGISTRATION_CHILD"

    Private Shared Function Member(Of T)(ByVal owner As Object, ByVal name As String) As T
        Dim p As PropertyInfo = owner.GetType().GetProperty(name, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic)
        Return CType(p.GetValue(owner), T)
    End Function

    ' Raises a control's event the way a user action or timer does (its protected OnX method).
    Private Shared Sub Raise(ByVal target As Object, ByVal onMethod As String, ByVal e As EventArgs)
        Dim m As MethodInfo = target.GetType().GetMethod(onMethod, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, New Type() {e.GetType()}, Nothing)
        m.Invoke(target, New Object() {e})
    End Sub

    Private Shared Function TempDir() As String
        Dim d As String = Path.Combine(Path.GetTempPath(), "weldatra-reg-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(d)
        Return d
    End Function

    ''' <summary>Runs one test of this class again in a child process whose program folder is a new
    ''' throw-away directory; returns that directory and the exit code.</summary>
    Private Shared Function RunChild(ByVal test As String, ByRef exitCode As Integer) As String
        Dim dir As String = TempDir()
        Dim runner As String = Path.GetFullPath(Environment.GetCommandLineArgs()(0))
        For Each src As String In {Path.GetDirectoryName(runner), Path.GetDirectoryName(New Uri(GetType(RegistrationTests).Assembly.CodeBase).LocalPath)}
            For Each f As String In Directory.GetFiles(src)
                File.Copy(f, Path.Combine(dir, Path.GetFileName(f)), True)
            Next
        Next
        Dim psi As New ProcessStartInfo("mono", """" & Path.Combine(dir, Path.GetFileName(runner)) & """ """ &
                                        Path.Combine(dir, "WeldaTra.Tests.dll") & """ -noshadow -method WeldaTra.Tests.RegistrationTests." & test)
        psi.UseShellExecute = False
        psi.RedirectStandardOutput = True
        psi.EnvironmentVariables(ChildVariable) = "1"
        psi.EnvironmentVariables("MONO_IOMAP") = "all"
        Using p As Process = Process.Start(psi)
            Dim output As String = p.StandardOutput.ReadToEnd()
            Assert.True(p.WaitForExit(120000))
            exitCode = p.ExitCode
            Assert.True(exitCode = 0, output)
        End Using
        Return dir
    End Function

    Private Shared ReadOnly Property IsChild As Boolean
        Get
            Return Environment.GetEnvironmentVariable(ChildVariable) = "1"
        End Get
    End Property

    <Fact>
    Public Sub NotifyRegistration_RisesFromBelowTheScreenAndClosesOnItsCross()
        ' Opened from the main window, its Load places it just below the working area and starts
        ' the slide-up timer, each tick raises it by 5 pixels.
        Using main As New frmWhatsNew(), f As Form = main.OpenForm("Frm_NotifyRegistration")
            Assert.Single(main.Controls.Find("btn_Frm_NotifyRegistration", True))
            Dim area As Rectangle = Screen.GetWorkingArea(f)
            Assert.Equal(New Point(area.Width - f.Width, area.Height), f.Location)
            Dim slideUp As Timer = Member(Of Timer)(f, "Timer1")
            Assert.True(slideUp.Enabled)
            Raise(slideUp, "OnTick", EventArgs.Empty)
            Assert.Equal(area.Height - 5, f.Location.Y)
            Raise(Member(Of PictureBox)(f, "PictureBox1"), "OnClick", EventArgs.Empty)
            Assert.True(f.IsDisposed OrElse Not f.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub PopUp_ShowsTheBannerItIsGivenAndClosesOnEnter()
        ' Opened from the main window; Sendoption gives it its picture and link.
        Dim banner As String = Path.Combine(TempDir(), "banner.png")
        Using b As New Bitmap(40, 20)
            b.Save(banner, Imaging.ImageFormat.Png)
        End Using
        Using main As New frmWhatsNew(), f As Form = main.OpenForm("frm_PopUp")
            Assert.Single(main.Controls.Find("btn_frm_PopUp", True))
            CType(f, frm_PopUp).Sendoption(banner, "http://127.0.0.1:8731/banner")
            Assert.Equal(New Size(40, 20), f.BackgroundImage.Size)
            Raise(f, "OnKeyDown", New KeyEventArgs(Keys.Enter))
            Assert.True(f.IsDisposed OrElse Not f.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub SoftwareSetup_SingleUserWritesTheInstallFilesBesideTheProgram()
        If IsChild Then
            Using main As New frmWhatsNew(), f As Form = main.OpenForm("Frm_SoftwareSetup")
                Assert.Single(main.Controls.Find("btn_Frm_SoftwareSetup", True))
                Member(Of Button)(f, "btn_Single").PerformClick()
                Assert.True(f.IsDisposed OrElse Not f.Visible)
            End Using
            Return
        End If
        Dim exitCode As Integer
        Dim dir As String = RunChild("SoftwareSetup_SingleUserWritesTheInstallFilesBesideTheProgram", exitCode)
        Assert.Equal(0, exitCode)
        Assert.Equal("install = 0", File.ReadAllText(Path.Combine(dir, "install.par")))
        Assert.Equal("Installtype = 2", File.ReadAllText(Path.Combine(dir, "msinstall.par")))
        Directory.Delete(dir, True)
    End Sub

    <Fact>
    Public Sub SoftwareSetup_CancelEndsTheProgramWritingNothing()
        If IsChild Then
            Using main As New frmWhatsNew(), f As Form = main.OpenForm("Frm_SoftwareSetup")
                Member(Of Button)(f, "btn_Cancel").PerformClick()
                File.WriteAllText(Path.Combine(Application.StartupPath, "still-running.txt"), "")
            End Using
            Return
        End If
        Dim exitCode As Integer
        Dim dir As String = RunChild("SoftwareSetup_CancelEndsTheProgramWritingNothing", exitCode)
        Assert.Equal(0, exitCode)
        Assert.False(File.Exists(Path.Combine(dir, "still-running.txt")))
        Assert.False(File.Exists(Path.Combine(dir, "install.par")))
        Directory.Delete(dir, True)
    End Sub
End Class
