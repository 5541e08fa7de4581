Imports System.IO
Imports Support

Namespace WeldaTra
Partial Public Class Frm_Registration
    Inherits Form

    Private Sub SaveRegistrationFiles()
        If Directory.Exists(Strings.Left(AppState.SystemDrive, 3) + "PridaRex") Then
            If (Not Directory.Exists(Strings.Left(AppState.SystemDrive, 3) + "PridaRex\BrasaTia")) Then
                Directory.CreateDirectory(Strings.Left(AppState.SystemDrive, 3) + "PridaRex\BrasaTia")
            End If

            Dim shortcutname As String
            shortcutname = Strings.Left(AppState.SystemDrive, 3) + "PridaRex\BrasaTia\AppHotkey.txt"
            If (File.Exists(shortcutname)) Then
                Try
                    File.Delete(shortcutname)
                Catch ex As Exception
                End Try
            End If
            Dim Hotkey As String
            Hotkey = LblReg_CompName.Text + "|" + LblReg_PhoneNo.Text + "|" + LblReg_PhoneNextNo.Text + "|"
            Hotkey = Hotkey + _cdKeyValue1 + "|" + _cdKeyValue2 + "|" + _cdKeyValue3 + "|"
            Hotkey = Hotkey + LblReg_Password.Text + "|" + Lblreg_CompName_Date.Text + "|" + Lblreg_CompName_Time.Text + "|"
            File.WriteAllText(shortcutname, Hotkey)
            If File.Exists(Strings.Left(AppState.SystemDrive, 3) + "PridaRex\Brasatia\Registration.txt") Then
                File.Delete(Strings.Left(AppState.SystemDrive, 3) + "PridaRex\Brasatia\Registration.txt")
            End If

            If Not File.Exists(Strings.Left(AppState.SystemDrive, 3) + "PridaRex\Brasatia\Registration.txt") Then
                File.WriteAllText(Strings.Left(AppState.SystemDrive, 3) + "PridaRex\Brasatia\Registration.txt", Hotkey)
            End If
            If File.Exists(Strings.Left(AppState.SystemDrive, 3) + "PridaRex\DIDS\GroupPass.txt") Then
                File.Delete(Strings.Left(AppState.SystemDrive, 3) + "PridaRex\DIDS\GroupPass.txt")
            End If

            If Not File.Exists(Strings.Left(AppState.SystemDrive, 3) + "PridaRex\DIDS\GroupPass.txt") Then
                File.WriteAllText(Strings.Left(AppState.SystemDrive, 3) + "PridaRex\DIDS\GroupPass.txt", Hotkey)
            End If

            If File.Exists(Strings.Left(AppState.SystemDrive, 3) + "PridaRex\PrepaidSMS\ComInfo.txt") Then
                File.Delete(Strings.Left(AppState.SystemDrive, 3) + "PridaRex\PrepaidSMS\ComInfo.txt")
            End If

            If Not File.Exists(Strings.Left(AppState.SystemDrive, 3) + "PridaRex\PrepaidSMS\ComInfo.txt") Then
                File.WriteAllText(Strings.Left(AppState.SystemDrive, 3) + "PridaRex\PrepaidSMS\ComInfo.txt", Hotkey)
            End If

            If File.Exists(Strings.Left(AppState.SystemDrive, 3) + "") Then
                File.Delete(Strings.Left(AppState.SystemDrive, 3) + "")
            End If

            If Not File.Exists(Strings.Left(AppState.SystemDrive, 3) + "") Then
                File.WriteAllText(Strings.Left(AppState.SystemDrive, 3) + "", Hotkey)
            End If
        End If
    End Sub
    Private Sub SaveRegistrationBackups()
        If Directory.Exists(Strings.Left(AppState.SystemDrive, 3) + "PridaRex") Then
            If (Not Directory.Exists(Strings.Left(AppState.SystemDrive, 3) + "PridaRex\BrasaTia")) Then
                Directory.CreateDirectory(Strings.Left(AppState.SystemDrive, 3) + "PridaRex\BrasaTia")
            End If
            Dim shortcutname As String
            shortcutname = Strings.Left(AppState.SystemDrive, 3) + "PridaRex\BrasaTia\AppHotkey.txt"
            If (File.Exists(shortcutname)) Then
                Try
                    File.Delete(shortcutname)
                Catch ex As Exception
                End Try
            End If
            Dim Hotkey As String
            Hotkey = LblReg_CompName.Text + "|" + LblReg_PhoneNo.Text + "|" + LblReg_PhoneNextNo.Text + "|"
            Hotkey = Hotkey + _cdKeyValue1 + "|" + _cdKeyValue2 + "|" + _cdKeyValue3 + "|"
            Hotkey = Hotkey + LblReg_Password.Text + "|" + Lblreg_CompName_Date.Text + "|" + Lblreg_CompName_Time.Text + "|"
            File.WriteAllText(shortcutname, Hotkey)

            If File.Exists(Strings.Left(AppState.SystemDrive, 3) + "PridaRex\Brasatia\Registration.txt") Then
                File.Delete(Strings.Left(AppState.SystemDrive, 3) + "PridaRex\Brasatia\Registration.txt")
            End If

            If Not File.Exists(Strings.Left(AppState.SystemDrive, 3) + "PridaRex\Brasatia\Registration.txt") Then
                File.WriteAllText(Strings.Left(AppState.SystemDrive, 3) + "PridaRex\Brasatia\Registration.txt", Hotkey)
            End If
            If File.Exists(Strings.Left(AppState.SystemDrive, 3) + "PridaRex\DIDS\GroupPass.txt") Then
                File.Delete(Strings.Left(AppState.SystemDrive, 3) + "PridaRex\DIDS\GroupPass.txt")
            End If

            If Not File.Exists(Strings.Left(AppState.SystemDrive, 3) + "PridaRex\DIDS\GroupPass.txt") Then
                File.WriteAllText(Strings.Left(AppState.SystemDrive, 3) + "PridaRex\DIDS\GroupPass.txt", Hotkey)
            End If

            If File.Exists(Strings.Left(AppState.SystemDrive, 3) + "PridaRex\PrepaidSMS\ComInfo.txt") Then
                File.Delete(Strings.Left(AppState.SystemDrive, 3) + "PridaRex\PrepaidSMS\ComInfo.txt")
            End If

            If Not File.Exists(Strings.Left(AppState.SystemDrive, 3) + "PridaRex\PrepaidSMS\ComInfo.txt") Then
                File.WriteAllText(Strings.Left(AppState.SystemDrive, 3) + "PridaRex\PrepaidSMS\ComInfo.txt", Hotkey)
            End If

            If File.Exists(Strings.Left(AppState.SystemDrive, 3) + "") Then
                File.Delete(Strings.Left(AppState.SystemDrive, 3) + "")
            End If

            If Not File.Exists(Strings.Left(AppState.SystemDrive, 3) + "") Then
                File.WriteAllText(Strings.Left(AppState.SystemDrive, 3) + "", Hotkey)
            End If
        End If
    End Sub
    Private Sub SaveRegistrationToStartup()
        If Directory.Exists(Strings.Left(AppState.SystemDrive, 3) + "PridaRex") Then
            Dim systemfile As String
            If AppState.FromOnlineTRPS = True Then
                If (Not Directory.Exists(Strings.Left(AppState.SystemDrive, 3) + "PridaRex\BrasaTia")) Then
                    Directory.CreateDirectory(Strings.Left(AppState.SystemDrive, 3) + "PridaRex\BrasaTia")
                End If
                systemfile = Strings.Left(AppState.SystemDrive, 3) + "PridaRex\BrasaTia\onlineRegistration.txt"
            Else
                systemfile = Application.StartupPath + "\Registration.txt"
            End If
            If (File.Exists(systemfile)) Then
                Try
                    File.Delete(systemfile)
                Catch ex As Exception
                End Try
            End If
            Dim Hotkey As String = LblReg_CompName.Text + "|" + LblReg_PhoneNo.Text + "|" + LblReg_PhoneNextNo.Text + "|"
            Hotkey = Hotkey + _cdKeyValue1 + "|" + _cdKeyValue2 + "|" + _cdKeyValue3 + "|"
            Hotkey = Hotkey + LblReg_Password.Text + "|" + Lblreg_CompName_Date.Text + "|" + Lblreg_CompName_Time.Text + "|"
            File.WriteAllText(systemfile, Hotkey)
            If AppState.FromOnlineTRPS = True Then
                If File.Exists(Strings.Left(AppState.SystemDrive, 3) + "PridaRex\Brasatia\OnlineRegistration.txt") Then
                    File.Delete(Strings.Left(AppState.SystemDrive, 3) + "PridaRex\Brasatia\OnlineRegistration.txt")
                End If
                If (Not File.Exists(Strings.Left(AppState.SystemDrive, 3) + "PridaRex\Brasatia\OnlineRegistration.txt")) Then
                    File.WriteAllText(Strings.Left(AppState.SystemDrive, 3) + "PridaRex\Brasatia\OnlineRegistration.txt", Hotkey)
                End If

                If File.Exists(Strings.Left(AppState.SystemDrive, 3) + "PridaRex\DIDS\GroupPass.txt") Then
                    File.Delete(Strings.Left(AppState.SystemDrive, 3) + "PridaRex\DIDS\GroupPass.txt")
                End If

                If Not (File.Exists(Strings.Left(AppState.SystemDrive, 3) + "PridaRex\DIDS\GroupPass.txt")) Then
                    File.WriteAllText(Strings.Left(AppState.SystemDrive, 3) + "PridaRex\DIDS\GroupPass.txt", Hotkey)
                End If

                If File.Exists(Strings.Left(AppState.SystemDrive, 3) + "PridaRex\PrepaidSMS\ComInfo.txt") Then
                    File.Delete(Strings.Left(AppState.SystemDrive, 3) + "PridaRex\PrepaidSMS\ComInfo.txt")
                End If

                If Not (File.Exists(Strings.Left(AppState.SystemDrive, 3) + "PridaRex\PrepaidSMS\ComInfo.txt")) Then
                    File.WriteAllText(Strings.Left(AppState.SystemDrive, 3) + "PridaRex\PrepaidSMS\ComInfo.txt", Hotkey)
                End If

                If File.Exists(Strings.Left(AppState.SystemDrive, 3) + "") Then
                    File.Delete(Strings.Left(AppState.SystemDrive, 3) + "")
                End If

                If Not (File.Exists(Strings.Left(AppState.SystemDrive, 3) + "")) Then
                    File.WriteAllText(Strings.Left(AppState.SystemDrive, 3) + "", Hotkey)
                End If
            End If
        End If
    End Sub
    Private Sub SaveRegistrationToStartupPath()
        Dim fileName As String
        If AppState.FromOnlineTRPS = True Then
            If (Not Directory.Exists(Strings.Left(AppState.SystemDrive, 3) + "PridaRex\BrasaTia")) Then
                Directory.CreateDirectory(Strings.Left(AppState.SystemDrive, 3) + "PridaRex\BrasaTia")
            End If
            fileName = Strings.Left(AppState.SystemDrive, 3) + "PridaRex\BrasaTia\onlineRegistration.txt"
        Else
            fileName = Application.StartupPath + "\CentralizedPBXRegistration.txt"
        End If
        If File.Exists(fileName) Then
            Try
                File.Delete(fileName)
            Catch ex As Exception
            End Try
        End If
        Dim msg As String
        msg = LblReg_CompName.Text + "|" + LblReg_PhoneNo.Text + "|" + LblReg_PhoneNextNo.Text + "|"
        msg = msg + _cdKeyValue1 + "|" + _cdKeyValue2 + "|" + _cdKeyValue3 + "|"
        msg = msg + LblReg_Password.Text + "|" + Lblreg_CompName_Date.Text + "|" + Lblreg_CompName_Time.Text + "|"
        File.WriteAllText(fileName, msg)

        If AppState.FromOnlineTRPS = True Then
            If Not File.Exists(Strings.Left(AppState.SystemDrive, 3) + "PridaRex\Brasatia\OnlineRegistration.txt") Then
                File.WriteAllText(Strings.Left(AppState.SystemDrive, 3) + "PridaRex\Brasatia\OnlineRegistration.txt", msg)
            End If

            If File.Exists(Strings.Left(AppState.SystemDrive, 3) + "PridaRex\DIDS\GroupPass.txt") Then
                File.Delete(Strings.Left(AppState.SystemDrive, 3) + "PridaRex\DIDS\GroupPass.txt")
            End If
            If Not File.Exists(Strings.Left(AppState.SystemDrive, 3) + "PridaRex\DIDS\GroupPass.txt") Then
                File.WriteAllText(Strings.Left(AppState.SystemDrive, 3) + "PridaRex\DIDS\GroupPass.txt", msg)
            End If

            If File.Exists(Strings.Left(AppState.SystemDrive, 3) + "PridaRex\PrepaidSMS\ComInfo.txt") Then
                File.Delete(Strings.Left(AppState.SystemDrive, 3) + "PridaRex\PrepaidSMS\ComInfo.txt")
            End If
            If Not File.Exists(Strings.Left(AppState.SystemDrive, 3) + "PridaRex\PrepaidSMS\ComInfo.txt") Then
                File.WriteAllText(Strings.Left(AppState.SystemDrive, 3) + "PridaRex\PrepaidSMS\ComInfo.txt", msg)
            End If

            If File.Exists(Strings.Left(AppState.SystemDrive, 3) + "") Then
                File.Delete(Strings.Left(AppState.SystemDrive, 3) + "")
            End If
            If Not File.Exists(Strings.Left(AppState.SystemDrive, 3) + "") Then
                File.WriteAllText(Strings.Left(AppState.SystemDrive, 3) + "", msg)
            End If
        End If
    End Sub
    Private Sub SaveRegistrationCopies()
        Dim fileName As String
        If AppState.FromOnlineTRPS = True Then
            If (Not Directory.Exists(Strings.Left(AppState.SystemDrive, 3) + "PridaRex\BrasaTia")) Then
                Dim Dir = Directory.CreateDirectory(Strings.Left(AppState.SystemDrive, 3) + "PridaRex\BrasaTia")
            End If
            fileName = Strings.Left(AppState.SystemDrive, 3) + "PridaRex\BrasaTia\onlineRegistration.txt"
        Else
            fileName = Application.StartupPath + "\CentralizedBranchPBXRegistration.txt"
        End If
        If File.Exists(fileName) Then
            Try
                File.Delete(fileName)
            Catch ex As Exception
            End Try
        End If
        Dim msg As String
        msg = LblReg_CompName.Text + "|" + LblReg_PhoneNo.Text + "|" + LblReg_PhoneNextNo.Text + "|"
        msg = msg + _cdKeyValue1 + "|" + _cdKeyValue2 + "|" + _cdKeyValue3 + "|"
        msg = msg + LblReg_Password.Text + "|" + Lblreg_CompName_Date.Text + "|" + Lblreg_CompName_Time.Text + "|"
        File.WriteAllText(fileName, msg)

        If AppState.FromOnlineTRPS = True Then
            If Not File.Exists(Strings.Left(AppState.SystemDrive, 3) + "PridaRex\Brasatia\OnlineRegistration.txt") Then
                File.WriteAllText(Strings.Left(AppState.SystemDrive, 3) + "PridaRex\Brasatia\OnlineRegistration.txt", msg)
            End If

            If Not File.Exists(Strings.Left(AppState.SystemDrive, 3) + "PridaRex\DIDS\GroupPass.txt") Then
                File.WriteAllText(Strings.Left(AppState.SystemDrive, 3) + "PridaRex\DIDS\GroupPass.txt", msg)
            End If

            If Not File.Exists(Strings.Left(AppState.SystemDrive, 3) + "PridaRex\PrepaidSMS\ComInfo.txt") Then
                File.WriteAllText(Strings.Left(AppState.SystemDrive, 3) + "PridaRex\PrepaidSMS\ComInfo.txt", msg)
            End If
        End If
    End Sub
    Private Sub WriteStartupRegistrationFile()
        Dim fileName As String = Application.StartupPath + ""
        If File.Exists(fileName) Then
            Try
                File.Delete(fileName)
            Catch ex As Exception
            End Try
        End If
        Dim msg As String
        msg = LblReg_CompName.Text + "|" + LblReg_PhoneNo.Text + "|" + LblReg_PhoneNextNo.Text + "|"
        msg = msg + _cdKeyValue1 + "|" + _cdKeyValue2 + "|" + _cdKeyValue3 + "|"
        msg = msg + LblReg_Password.Text + "|" + Lblreg_CompName_Date.Text + "|" + Lblreg_CompName_Time.Text + "|"
        File.WriteAllText(fileName, msg)
    End Sub
    Private Sub WriteStartupRegistrationSnapshot()
        Dim fileName As String = Application.StartupPath + ""
        If File.Exists(fileName) Then
            Try
                File.Delete(fileName)
            Catch ex As Exception
            End Try
        End If
        Dim msg As String
        msg = LblReg_CompName.Text + "|" + LblReg_PhoneNo.Text + "|" + LblReg_PhoneNextNo.Text + "|"
        msg = msg + _cdKeyValue1 + "|" + _cdKeyValue2 + "|" + _cdKeyValue3 + "|"
        msg = msg + LblReg_Password.Text + "|" + Lblreg_CompName_Date.Text + "|" + Lblreg_CompName_Time.Text + "|"
        File.WriteAllText(fileName, msg)
    End Sub
End Class
End Namespace
