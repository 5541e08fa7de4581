Imports System.IO
Imports DBServiceSrv
Imports Support

Namespace WeldaTra
Partial Public Class Frm_Registration
    Inherits System.Windows.Forms.Form

    Public Function getHScramble_2018(ByVal scdKey1 As String, ByVal scdKey2 As String, ByVal scdKey3 As String)
        Dim tmp_data As String = SingletonHolder285.Base64Decode(Me, txt_enc_key.Text)
        _cdKeyValue1 = Mid(tmp_data, 1, 25)
        _cdKeyValue2 = Mid(tmp_data, 36, 25)
        _cdKeyValue3 = Mid(tmp_data, 71, 25)
        _cdKeyValue1 = AppState.Scramble_new(_cdKeyValue1, 3, 13)
        _cdKeyValue2 = AppState.Scramble_new(_cdKeyValue2, 6, 8)
        _cdKeyValue3 = AppState.Scramble_new(_cdKeyValue3, 7, 20)
        _regKeyValue = _cdKeyValue1
        _actKeyValue1 = _cdKeyValue2
        _actKeyValue2 = _cdKeyValue3
        Dim str_C1, str_C2, str_C3 As String
        Select Case txt_enc_key.Text.Length
            Case 255
                str_C1 = AppState.ScrambleRNew(_cdKeyValue1, scdKey1)
                str_C2 = AppState.ScrambleRNew(_cdKeyValue2, scdKey2)
                str_C3 = AppState.ScrambleRNew(_cdKeyValue3, scdKey3)
            Case Else
                str_C1 = DeriveKeyB(_cdKeyValue1, scdKey1)
                str_C2 = DeriveKeyB(_cdKeyValue2, scdKey2)
                str_C3 = DeriveKeyB(_cdKeyValue3, scdKey3)
        End Select

        _actKeyValue3 = str_C1
        _matchedPart2 = str_C2
        _hardDiskIdValue = str_C3
        AppState.MessageP("Key = " & _actKeyValue3 & "-" & _matchedPart2 & "-" & _hardDiskIdValue)
        If _actKeyValue3 <> "" And _matchedPart2 <> "" And _hardDiskIdValue <> "" Then
            If _actKeyValue3 = txt_key1.Text And _matchedPart2 = txt_key2.Text And _hardDiskIdValue = txt_key3.Text Then
                AppState.MessageP("sucess")

                If Val(txt_Reg_Limit.Text) >= 1 And Val(txt_Reg_Limit.Text) < 50 Then
                    AppState.MessageP("Brasatia3 Plus 25 Licence")
                    Me.SaveLicenseFiles(ClsRForm.DB_PLAnti15)
                    AppState.MessageP("file saved")
                    MigrateLegacyFiles()
                    WriteRegistrationFile()
                    AppState.fltpno = 0
                    AppSettings.EnableLogging = True

                    AppState.MessageP("  Checking Windows Folder 1")
                    AppState.CheckAntiTampering()
                    AppState.MessageP("  File Check 1")
                    Dim fileNames As String = ""
                    fileNames = Environment.GetFolderPath(Environment.SpecialFolder.Windows)
                    Try
                        If (Trim(fileNames) <> "") = 0 Or IsNothing(fileNames) Then
                            fileNames = (New Scripting.FileSystemObject).GetSpecialFolder(Scripting.SpecialFolderConst.WindowsFolder).Path.ToString
                        End If
                    Catch ex As Exception
                    End Try
                    Try
                        If My.Computer.FileSystem.FileExists(fileNames & "\DLS_IVRSIds.sys") Then
                            Try
                                My.Computer.FileSystem.DeleteFile(fileNames & "\DLS_IVRSIds.sys")
                            Catch ex As Exception
                            End Try
                        End If
                    Catch ex As Exception
                    End Try

                ElseIf Val(txt_Reg_Limit.Text) >= 50 And Val(txt_Reg_Limit.Text) < 100 Then
                    AppState.MessageP("Brasatia3 Plus 50 Licence")
                    Me.SaveLicenseFiles(ClsRForm.DB_PLAnti15_50)
                    AppState.MessageP("file saved")
                    MigrateLegacyFiles()
                    WriteRegistrationFile()
                    AppState.fltpno = 0
                    AppSettings.EnableLogging = True

                    AppState.MessageP("  Checking Windows Folder 2")
                    AppState.CheckAntiTampering()
                    AppState.MessageP("  File Check 2")
                    Dim fileNames As String = ""
                    fileNames = Environment.GetFolderPath(Environment.SpecialFolder.Windows)
                    Try
                        If (Trim(fileNames) <> "") = 0 Or IsNothing(fileNames) Then
                            fileNames = (New Scripting.FileSystemObject).GetSpecialFolder(Scripting.SpecialFolderConst.WindowsFolder).Path.ToString
                        End If
                    Catch ex As Exception
                    End Try
                    Try
                        If My.Computer.FileSystem.FileExists(fileNames & "\DLS_IVRSIds.sys") Then
                            Try
                                My.Computer.FileSystem.DeleteFile(fileNames & "\DLS_IVRSIds.sys")
                            Catch ex As Exception
                            End Try
                        End If
                    Catch ex As Exception
                    End Try
                ElseIf Val(txt_Reg_Limit.Text) >= 100 And Val(txt_Reg_Limit.Text) < 200 Then
                    AppState.MessageP("Brasatia4 Plus 25 Licence")
                    SaveKey("PLAnti15")
                    MigrateLegacyFiles()
                    AppSettings.EnableLogging = True
                    AppState.fltpno = 1
                    AppState.MessageP("  Checking Windows Folder 3")
                    AppState.CheckAntiTampering()
                    AppState.MessageP("  File Check 3")
                    Dim fileNames As String = ""
                    fileNames = Environment.GetFolderPath(Environment.SpecialFolder.Windows)
                    Try
                        If (Trim(fileNames) <> "") = 0 Or IsNothing(fileNames) Then
                            fileNames = (New Scripting.FileSystemObject).GetSpecialFolder(Scripting.SpecialFolderConst.WindowsFolder).Path.ToString
                        End If
                    Catch ex As Exception
                    End Try
                    Try

                        If My.Computer.FileSystem.FileExists(fileNames & "\DLSIds.sys") Then
                            Try
                                My.Computer.FileSystem.DeleteFile(fileNames & "\DLSIds.sys")
                            Catch ex As Exception
                            End Try
                        End If
                    Catch ex As Exception
                    End Try
                ElseIf Val(txt_Reg_Limit.Text) >= 200 And Val(txt_Reg_Limit.Text) < 300 Then
                    AppState.MessageP("REPANTI")
                    SaveKey(ClsRForm.REP_ANT_FORM)
                    MigrateLegacyFiles()
                    AppSettings.EnableLogging = True
                    AppState.fltpno = 1
                    AppState.MessageP("  Checking Windows Folder 3")
                    AppState.CheckAntiTampering()
                    AppState.MessageP("  Rep Anti File")
                    Dim fileNames As String = ""
                    fileNames = Environment.GetFolderPath(Environment.SpecialFolder.Windows)
                    Try
                        If (Trim(fileNames) <> "") = 0 Or IsNothing(fileNames) Then
                            fileNames = (New Scripting.FileSystemObject).GetSpecialFolder(Scripting.SpecialFolderConst.WindowsFolder).Path.ToString
                        End If
                    Catch ex As Exception
                    End Try
                    Try
                        If My.Computer.FileSystem.FileExists(fileNames & "\DLSIds.sys") Then
                            Try
                                My.Computer.FileSystem.DeleteFile(fileNames & "\DLSIds.sys")
                            Catch ex As Exception
                            End Try
                        End If
                    Catch ex As Exception
                    End Try
                ElseIf Val(txt_Reg_Limit.Text) >= 300 And Val(txt_Reg_Limit.Text) < 999 Then
                    AppState.MessageP("MNT")
                    Me.SaveLicenseFiles("MNT")
                    AppState.MessageP("file saved")
                    MigrateLegacyFiles()
                    WriteRegistrationFile()
                    AppState.fltpno = 1
                    AppSettings.EnableLogging = True
                    AppState.MessageP("  Checking Windows Folder 3")
                    AppState.CheckAntiTampering()
                    AppState.MessageP("  File Check 3")
                    Dim fileNames As String = ""
                    fileNames = Environment.GetFolderPath(Environment.SpecialFolder.Windows)
                    Try
                        If (Trim(fileNames) <> "") = 0 Or IsNothing(fileNames) Then
                            fileNames = (New Scripting.FileSystemObject).GetSpecialFolder(Scripting.SpecialFolderConst.WindowsFolder).Path.ToString
                        End If
                    Catch ex As Exception
                    End Try
                    Try
                        If My.Computer.FileSystem.FileExists(fileNames & "\DLSIds.sys") Then
                            Try
                                My.Computer.FileSystem.DeleteFile(fileNames & "\DLSIds.sys")
                            Catch ex As Exception
                            End Try
                        End If
                    Catch ex As Exception
                    End Try
                End If
                AppState.MainForm.Hide()
                AppState.glic = txt_Limit.Text.Trim & txt_key1.Text.Trim & txt_name.Text.Trim
                AppState.glicc = AppState.glic
                AppState.MessageP("Reg Key -> " & AppState.glic)
                If AppState.ProcessForm.Visible Then
                    AppState.ProcessForm.Visible = False
                    AppState.ProcessForm = Nothing
                    AppState.MessageP("Main to Proc")
                    If AppState.ShowPaintAmount Then
                        AppState.PaintAmountForm = SingletonHolder39.DBPaintAmount
                        AppState.PaintAmountForm.ShowDialog()
                        AppState.ApplyPaintAmount()
                    End If
                    AppState.ProcessForm = SingletonHolder1844.Proc
                    Me.Visible = True
                    Dim regs As DialogResult = AppState.ProcessForm.ShowDialog
                Else
                    If AppState.ProcessForm.Visible = False Then
                        AppState.MessageP("hide to forward")
                        If AppState.ShowPaintAmount Then
                            AppState.PaintAmountForm = SingletonHolder39.DBPaintAmount
                            AppState.PaintAmountForm.ShowDialog()
                            AppState.ApplyPaintAmount()
                        End If
                        AppState.ProcessForm = SingletonHolder1844.Proc
                        AppState.MainForm.Hide()
                        AppState.ProcessForm.ShowDialog()
                    End If
                End If
            Else
                AppUtils.ShowBalloonTip(txt_key1, _balloonToolTip, "Invalid Registration Key.", "Invalid Registration Key", CBalloonToolTip.ttIconType.NoIcon, CBalloonToolTip.ttStyleEnum.Balloon, True)
                Dim regs As Boolean = txt_key1.Focus
            End If
        End If
    End Function
    Private Function DeriveKeyB(R1 As String, Scrdkey As String) As String

        Dim amrR1, amrR2, amrR3, amrR4, amrR5, amrR6, key, keyR As String
        Dim i As Integer
        For i = 1 To Len(Scrdkey) - 7 Step 3
            key = key & AppState.RepScramble(Mid(Scrdkey, i + 1, 7))
        Next
        amrR1 = AppState.fxCipher(Mid(R1, 1, 8), Mid(Scrdkey, 10, 10), 1)
        amrR2 = AppState.fxCipher(Mid(R1, 8, 8), Mid(Scrdkey, 10, 10), 1)
        amrR3 = AppState.fxCipher(Mid(R1, 16, 8), Mid(Scrdkey, 10, 10), 1)
        amrR4 = AppState.fxCipher(Mid(R1, 24, 8), Mid(Scrdkey, 10, 10), 1)
        amrR5 = AppState.fxCipher(Mid(R1, 32, 8), Mid(Scrdkey, 10, 10), 1)
        amrR6 = AppState.fxCipher(Mid(R1, 40, 8), Mid(Scrdkey, 10, 10), 1)
        keyR = amrR1 & amrR2 & amrR3 & amrR4 & amrR5 & amrR6
        Return keyR
    End Function

    Private Function DeriveKeyA(R1 As String, Scrdkey As String) As String

        Dim amrR1, amrR2, amrR3, amrR4, amrR5, amrR6, key, keyR As String
        Dim i As Integer
        For i = 1 To Len(Scrdkey) - 7 Step 3
            key = key & AppState.RepScramble(Mid(Scrdkey, i + 1, 7))
        Next
        amrR1 = AppState.getfxCipher(Mid(R1, 1, 8), Mid(Scrdkey, 9, 10), 1)
        amrR2 = AppState.getfxCipher(Mid(R1, 7, 8), Mid(Scrdkey, 9, 10), 1)
        amrR3 = AppState.getfxCipher(Mid(R1, 15, 8), Mid(Scrdkey, 9, 10), 1)
        amrR4 = AppState.getfxCipher(Mid(R1, 23, 8), Mid(Scrdkey, 9, 10), 1)
        amrR5 = AppState.getfxCipher(Mid(R1, 31, 8), Mid(Scrdkey, 9, 10), 1)
        amrR6 = AppState.getfxCipher(Mid(R1, 39, 8), Mid(Scrdkey, 9, 10), 1)
        keyR = amrR1 & amrR2 & amrR3 & amrR4 & amrR5 & amrR6
        Return keyR
    End Function
    Private Sub SaveLicenseFiles(ByVal fname As String)
        If Not Directory.Exists(Strings.Left(AppState.ginit & "ML\Resources", 2) & "\Brasatia3\Resources") Then
            Dim di As DirectoryInfo = Directory.CreateDirectory(Strings.Left(AppState.ginit & "ML\Resources", 2) & "\Brasatia3\Resources")
        End If

        Dim filename As String = Strings.Left(AppState.ginit & "ML\Resources", 2) & "\Brasatia3\Resources\SysDir" & fname & ".File"
        Dim strR = txt_enc_key.Text & "-" & str_key1.Text & "-" & str_key2.Text & "~"
        strR = strR & _cdKeyValue1 & "-" & _cdKeyValue2 & "-" & _cdKeyValue3 & "~"
        strR = strR & txt_key1.Text & "-" & txt_key2.Text & "-" & txt_key3.Text
        File.WriteAllText(filename, strR)

        Dim inp As Double = Val(fname)
        Select Case inp
            Case ClsRForm.DB_PLAnti15
                File.WriteAllText(Strings.Left(AppState.ginit & "ML\Resources", 2) & "\Brasatia3\Resources\DMyComputer.dat", strR & "~" & Val(txt_Reg_Limit.Text.Trim).ToString)
            Case ClsRForm.DB_PLAnti15_50
                File.WriteAllText(Strings.Left(AppState.ginit & "ML\Resources", 2) & "\Brasatia3\Resources\DMyComputer2.dat", strR & "~" & Val(txt_Reg_Limit.Text.Trim).ToString)
            Case ClsRForm.REP_ANT_FORM
                File.WriteAllText(Strings.Left(AppState.ginit & "ML\Resources", 2) & "\Brasatia3\Resources\DMyComputer3.dat", strR & "~" & Val(txt_Reg_Limit.Text.Trim).ToString)
        End Select

        File.WriteAllText(Strings.Left(AppState.ginit & "ML\Resources", 2) & "\Brasatia3\Resources\SysDirDS.File", strR)

        If (Val(fname) < ClsRForm.DB_PLAnti15) Then
            File.WriteAllText(Strings.Left(AppState.ginit & "ML\Resources", 2) & "\Brasatia3\Resources\SysDirlss.File", strR)
            File.WriteAllText(Strings.Left(AppState.ginit & "ML\Resources", 2) & "\Brasatia3\Resources\sysdir7z.File", strR)
            File.WriteAllText(Strings.Left(AppState.ginit & "ML\Resources", 2) & "\Brasatia3\Resources\sysdirinfo.File", strR)
        End If
    End Sub
End Class
End Namespace
