' Shows a banner popup and, when clicked, opens a browser at a stored link with the current user
' id added in protected, URL-encoded form. Sendoption must run first to set the link and
' background image. Both click handlers pick one of two user-id sources from AppState.OpenFromAPI,
' log through AppState.Pub_Add, and pass the address to OpenUrl. OpenUrl chooses a launcher from
' the Internet Explorer registry version and ignores launch failures.
Imports System.IO
Imports System.Net
Imports Support

Namespace WeldaTra
Public Class frm_PopUp
    ''' <summary>
    ''' Stays empty until Sendoption runs; while blank, clicks open the fixed fallback address.
    ''' </summary>
    Private lastLink As String = ""
    Sub New()
        InitializeComponent()
    End Sub

    Public Sub Sendoption(BannerPath As String, bannerurl As String)
        lastLink = bannerurl
        ' A blank path or missing file leaves the background unchanged, so Image.FromFile is never
        ' reached with a bad path.
        If BannerPath.Trim.Length > 0 Then
            If File.Exists(BannerPath) Then
                Me.BackgroundImage = Image.FromFile(BannerPath)
            End If
        End If
    End Sub

    Private Sub frm_PopUp_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.Close()
        End If
    End Sub

    Private Sub frm_PopUp_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.DoubleBuffered = True
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        Me.Close()
    End Sub

    Private Sub lblOpenBrasatiaSite_Click(sender As Object, e As EventArgs) Handles lblOpenBrasatiaSite.Click
        AppState.Pub_Add("lastLink = " & lastLink)

        If lastLink.Trim.Length > 0 Then
            ' The chosen id is protected with mode "E", URL-encoded and appended as the d query
            ' parameter.
            If AppState.OpenFromAPI = True Then
                AppState.Pub_Add("cls_ServiceAdd.UserIdVLink = " & AppState.UserIdVLink)
                OpenUrl(lastLink & "?&d=" & WebUtility.UrlEncode(RemotingChannelStore.StrCryptProtectData(AppState.UserIdVLink, "E")))
            Else
                AppState.Pub_Add("clsMain.isLogin = " & AppState.gUserIdVLink)
                OpenUrl(lastLink & "?&d=" & WebUtility.UrlEncode(RemotingChannelStore.StrCryptProtectData(AppState.gUserIdVLink, "E")))
            End If
        Else
            OpenUrl("www.BrasatiaGlobal.in")
        End If
        Exit Sub
    End Sub

    ''' <summary>
    ''' Clicks on the form itself follow the same steps as the label handler.
    ''' </summary>
    Private Sub sf_Label_Click(sender As Object, e As EventArgs) Handles Me.Click
        If lastLink.Trim.Length > 0 Then
            If AppState.OpenFromAPI = True Then
                AppState.Pub_Add("cls_ServiceAdd.UserIdVLink = " & AppState.UserIdVLink)
                OpenUrl(lastLink & "?&d=" & WebUtility.UrlEncode(RemotingChannelStore.StrCryptProtectData(AppState.UserIdVLink, "E")))
            Else
                AppState.Pub_Add("clsMain.isLogin = " & AppState.gUserIdVLink)
                OpenUrl(lastLink & "?&d=" & WebUtility.UrlEncode(RemotingChannelStore.StrCryptProtectData(AppState.gUserIdVLink, "E")))
            End If
        Else
            OpenUrl("www.BrasatiaGlobal.in")
        End If
        Exit Sub
    End Sub

    Public Sub OpenUrl(ByVal url As String)
        Try
            ' Val reads the leading number, so "11.0" gives 11 and an empty string gives 0, which
            ' leads to the fallback chain.
            If Val(GetIEVersion()) > 9 Then
                Process.Start("IExplore.exe", url)
            Else
                Try
                    Process.Start("Microsoft Edge", url)
                    Exit Sub
                Catch ex As Exception
                End Try

                Try
                    Process.Start("Google Chrome", url)
                    Exit Sub
                Catch ex As Exception
                End Try

                ' Last fallback passes the address to the shell; a failure here is caught by the
                ' outer Try and ignored.
                Process.Start(url)

            End If

        Catch
        End Try
    End Sub

    Public Function GetIEVersion() As String
        Dim ss As String = ""
        Using key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Internet Explorer")
            ' A missing key leaves the result as an empty string.
            If key IsNot Nothing Then ss = CStr(key.GetValue("Version"))
        End Using
        GetIEVersion = ss
    End Function

End Class
End Namespace
