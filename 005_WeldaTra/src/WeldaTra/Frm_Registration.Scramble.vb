' Checks a registration attempt made on this form and, when it succeeds, stores the registration
' and opens the login screen. getHScramble decrypts the registration code in rcTxt and cuts three
' 3-character segments from fixed positions. It derives one value from each segment and a
' caller-supplied key, and requires all three values to equal the texts of smTxt, dmTxt and
' trnCode. The leading number of the undecrypted code then picks a storage routine and the
' AppState flags to raise; AppState.UpdateRegistration is called, and an scmData.registration file
' in the common application data folder is deleted. Results are shared with the rest of the
' partial class through the _cdKeyValue, _actKeyValue, _regKeyValue, _matchedPart2 and
' _hardDiskIdValue fields.
Imports Support.AppUtils
Imports WeldaTra.CBalloonToolTip
Imports Support.AppState
Imports System.Management
Imports System.Text.RegularExpressions
Imports DBServiceSrv.Service
Imports WeldaTra.DBServiceSrv.Service
Imports System.DirectoryServices
Imports WeldaTra.RemotingClass
Imports System.IO
Imports Microsoft.Win32
Imports Support

Namespace WeldaTra
    Partial Public Class Frm_Registration
        Inherits Form

        ''' <summary>
        ''' Checks the decrypted registration code against the three entered codes. scdKey1, scdKey2
        ''' and scdKey3 are the derivation keys, paired by position with the first, second and third
        ''' segment. On a match it completes registration and opens the login dialog modally, so the
        ''' call does not return until that dialog closes. On a mismatch it shows a warning balloon
        ''' on trnCode. If any derived value is empty, it ends with no message and no focus change.
        ''' </summary>
        Public Function getHScramble(ByVal scdKey1 As String, ByVal scdKey2 As String, ByVal scdKey3 As String) As System.Object
            ' The raw text of rcTxt is decrypted once here, and all three segments come from this
            ' one string. The length test and the numeric range tests further down read the
            ' undecrypted text instead.
            Dim decryptStr As String = SingletonHolder2045.DecryptText(Me, rcTxt.Text)
            ' Mid is 1-based, so the three segments start at characters 16, 20 and 24 and are up
            ' to four characters long each. Characters 1 to 15 of the decrypted string are not
            ' used by this method.
            _cdKeyValue1 = Mid(decryptStr, 16, 4)
            _cdKeyValue2 = Mid(decryptStr, 20, 4)
            _cdKeyValue3 = Mid(decryptStr, 24, 4)
            ' Only the first three characters of each segment are kept. A decrypted string shorter
            ' than 26 characters leaves at least one segment under three characters, and Substring
            ' then throws. For example, a 25-character string gives a third segment of only
            ' characters 24 and 25, so the call on the third segment fails.
            _cdKeyValue1 = _cdKeyValue1.Substring(0, 3)
            _cdKeyValue2 = _cdKeyValue2.Substring(0, 3)
            _cdKeyValue3 = _cdKeyValue3.Substring(0, 3)
            ' The truncated segments are also copied into these fields, so other members of the
            ' partial class can read them after this method has run.
            _regKeyValue = _cdKeyValue1
            _actKeyValue1 = _cdKeyValue2
            _actKeyValue2 = _cdKeyValue3
            Dim encrRes_1 As String
            Dim encrRes_2 As String
            Dim encrRes_3 As String
            ' The length of the undecrypted code picks the derivation routine. Exactly 24
            ' characters uses AppState.DeriveKey, and any other length uses DeriveKeyA. Both
            ' receive the same segment and key pairs, so changing this test changes which routine
            ' produces the values that must match the entered codes.
            If rcTxt.Text.Length = 24 Then
                ' Each segment is paired with the key of the same position. For example, the
                ' second segment and scdKey2 produce the value that is later compared with dmTxt.
                encrRes_1 = AppState.DeriveKey(_cdKeyValue1, scdKey1)
                encrRes_2 = AppState.DeriveKey(_cdKeyValue2, scdKey2)
                encrRes_3 = AppState.DeriveKey(_cdKeyValue3, scdKey3)
            Else
                ' Same pairing as above, through DeriveKeyA. A 23- or 25-character code lands
                ' here, as does an empty one.
                encrRes_1 = DeriveKeyA(_cdKeyValue1, scdKey1)
                encrRes_2 = DeriveKeyA(_cdKeyValue2, scdKey2)
                encrRes_3 = DeriveKeyA(_cdKeyValue3, scdKey3)
            End If
            ' The derived values are stored in fields, and the checks below read the fields rather
            ' than the locals. The first value ends up in _actKeyValue3, the second in
            ' _matchedPart2 and the third in _hardDiskIdValue.
            _actKeyValue3 = encrRes_1
            _matchedPart2 = encrRes_2
            _hardDiskIdValue = encrRes_3

            ' All three derived values must be non-empty before any comparison. VB string
            ' comparison treats Nothing as equal to an empty string, so a routine that returns
            ' Nothing also fails this test, and the method then ends silently. The And operator
            ' here does not short-circuit, so every operand is evaluated.
            If _actKeyValue3 <> "" And _matchedPart2 <> "" And _hardDiskIdValue <> "" Then
                ' Each derived value must equal the untrimmed text of its box: the first against
                ' smTxt, the second against dmTxt and the third against trnCode. Leading or
                ' trailing spaces typed into a box therefore make the match fail, even though the
                ' same boxes are trimmed later.
                If _actKeyValue3 = smTxt.Text And _matchedPart2 = dmTxt.Text And _hardDiskIdValue = trnCode.Text Then
                    ' The status text is posted before any storage work starts, so it is shown
                    ' even when the code's number matches no branch below.
                    AppState.mthRunText("Register user...")
                    ' Val reads the leading number of the raw code and ignores the rest, so "35AB"
                    ' gives 35 and text that does not start with a digit gives 0. The ranges are
                    ' half-open blocks of ten, such as 11 up to but not including 21. None of them
                    ' overlap, so the order of the ElseIf tests never changes which branch runs.
                    ' Because Val returns a Double, 20.5 still falls in this 11–20 branch.
                    If Val(rcTxt.Text) >= 11 And Val(rcTxt.Text) < 21 Then
                        ' The 11–20 band saves with this key string, runs the migration and
                        ' registration-file steps, and records RegisteredVersion 1.
                        SaveLicenseFiles("JRy1/0ding_0rdne")
                        MigrateLegacyFiles()
                        WriteRegistrationFile()
                        ' RegisteredVersion and EnableLogging are set before UpdateRegistration
                        ' runs, so the update sees the new values. Every branch that sets them
                        ' keeps this order.
                        AppState.RegisteredVersion = 1
                        AppSettings.EnableLogging = True
                        AppState.UpdateRegistration()
                        'Delete previous scmData.registration file
                        Dim dirPathList As String = ""
                        ' The file to remove is looked up in the machine-wide
                        ' CommonApplicationData folder. This cleanup block is repeated unchanged
                        ' at the end of every branch.
                        dirPathList = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
                        Try
                            ' If the folder path comes back blank, the Scripting FileSystemObject
                            ' supplies the temporary folder (special folder 2) instead. Trim of
                            ' Nothing yields an empty string, so the first test already covers a
                            ' null path. Any error from this fallback is swallowed, and the path
                            ' obtained above is kept.
                            If Trim(dirPathList) = "" Or dirPathList Is Nothing Then
                                Dim fs As New Scripting.FileSystemObject
                                dirPathList = fs.GetSpecialFolder(2).Path.ToString()
                            End If
                        Catch ex As Exception
                        End Try
                        Try
                            ' Deletion is best-effort. A missing file is skipped, and any I/O or
                            ' permission error is swallowed by the nested handlers, so
                            ' registration carries on even if the file remains.
                            If File.Exists(dirPathList & "\scmData.registration") Then
                                Try
                                    File.Delete(dirPathList & "\scmData.registration")
                                Catch ex As Exception
                                End Try
                            End If
                        Catch ex As Exception
                        End Try
                    ElseIf Val(rcTxt.Text) >= 31 And Val(rcTxt.Text) < 41 Then
                        ' The 31–40 band runs the same steps as 11–20 with the same key string.
                        ' Its only effective difference is RegisteredVersion 2.
                        SaveLicenseFiles("JRy1/0ding_0rdne")
                        MigrateLegacyFiles()
                        Dim lCheck As Boolean = WriteRegistrationFile()
                        AppState.RegisteredVersion = 2
                        AppSettings.EnableLogging = True
                        AppState.UpdateRegistration()
                        'Delete previous scmData.registration file
                        Dim dirPathList As String = ""
                        dirPathList = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
                        Try
                            If Trim(dirPathList) = "" Or dirPathList Is Nothing Then
                                Dim fs As New Scripting.FileSystemObject
                                dirPathList = fs.GetSpecialFolder(2).Path.ToString()
                            End If
                        Catch ex As Exception
                        End Try
                        Try
                            If File.Exists(dirPathList & "\scmData.registration") Then
                                Try
                                    File.Delete(dirPathList & "\scmData.registration")
                                Catch ex As Exception
                                End Try
                            End If
                        Catch ex As Exception
                        End Try
                    ElseIf Val(rcTxt.Text) >= 61 And Val(rcTxt.Text) < 71 Then
                        ' The 61–70 band runs the same steps as 11–20 but passes the other key
                        ' string to SaveLicenseFiles, and records RegisteredVersion 3.
                        SaveLicenseFiles("SCRAMBLE_KEY")
                        MigrateLegacyFiles()
                        WriteRegistrationFile()
                        AppState.RegisteredVersion = 3
                        AppSettings.EnableLogging = True
                        AppState.UpdateRegistration()
                        'Delete previous scmData.registration file
                        Dim dirPathList As String = ""
                        dirPathList = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
                        Try
                            If Trim(dirPathList) = "" Or dirPathList Is Nothing Then
                                Dim fs As New Scripting.FileSystemObject
                                dirPathList = fs.GetSpecialFolder(2).Path.ToString()
                            End If
                        Catch ex As Exception
                        End Try
                        Try
                            If File.Exists(dirPathList & "\scmData.registration") Then
                                Try
                                    File.Delete(dirPathList & "\scmData.registration")
                                Catch ex As Exception
                                End Try
                            End If
                        Catch ex As Exception
                        End Try
                    ElseIf Val(rcTxt.Text) >= 71 And Val(rcTxt.Text) < 81 Then
                        ' The 71–80 band stores through hsScramble_CPack instead of
                        ' SaveLicenseFiles, does not call WriteRegistrationFile, and records
                        ' RegisteredVersion 4. It is tested before 41–50 even though its numbers
                        ' are higher; the ranges are disjoint, so this order has no effect.
                        hsScramble_CPack("JRy1/0ding_0rdne")
                        MigrateLegacyFiles()
                        AppSettings.EnableLogging = True
                        AppState.RegisteredVersion = 4
                        AppState.UpdateRegistration()
                        'Delete previous scmData.registration file
                        Dim dirPathList As String = ""
                        dirPathList = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
                        Try
                            If Trim(dirPathList) = "" Or dirPathList Is Nothing Then
                                Dim fs As New Scripting.FileSystemObject
                                dirPathList = fs.GetSpecialFolder(2).Path.ToString()
                            End If
                        Catch ex As Exception
                        End Try
                        Try
                            If File.Exists(dirPathList & "\scmData.registration") Then
                                Try
                                    File.Delete(dirPathList & "\scmData.registration")
                                Catch ex As Exception
                                End Try
                            End If
                        Catch ex As Exception
                        End Try
                    ElseIf Val(rcTxt.Text) >= 41 And Val(rcTxt.Text) < 51 Then
                        ' The 41–50 band mirrors 71–80 with the other key string and
                        ' RegisteredVersion 5. The five bands from here up are the only ones that
                        ' set RegisteredVersion or EnableLogging.
                        hsScramble_CPack("SCRAMBLE_KEY")
                        MigrateLegacyFiles()
                        AppSettings.EnableLogging = True
                        AppState.RegisteredVersion = 5
                        AppState.UpdateRegistration()
                        'Delete previous scmData.registration file
                        Dim dirPathList As String = ""
                        dirPathList = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
                        Try
                            If Trim(dirPathList) = "" Or dirPathList Is Nothing Then
                                Dim fs As New Scripting.FileSystemObject
                                dirPathList = fs.GetSpecialFolder(2).Path.ToString()
                            End If
                        Catch ex As Exception
                        End Try
                        Try
                            If File.Exists(dirPathList & "\scmData.registration") Then
                                Try
                                    File.Delete(dirPathList & "\scmData.registration")
                                Catch ex As Exception
                                End Try
                            End If
                        Catch ex As Exception
                        End Try
                    ElseIf Val(rcTxt.Text) >= 81 And Val(rcTxt.Text) < 91 Then
                        ' From the 81–90 band onward, RegisteredVersion is not touched; each
                        ' branch raises a set of AppState flags instead. This band raises all
                        ' eleven, including the audio and video selection flags. Flags are only
                        ' ever set to True in this method, so a flag already True stays True.
                        hsScramble_AddMM()
                        MigrateLegacyFiles()
                        AppState.insertMMData = True
                        AppState.delMMData = True
                        AppState.updMMData = True
                        AppState.SelMMData = True
                        AppState.insertMMCatData = True
                        AppState.delMMCatData = True
                        AppState.updMMCatData = True
                        AppState.SelMMCatData = True
                        AppState.SelMMSubData = True
                        AppState.SelMMAudioData = True
                        AppState.SelMMVideoData = True
                        ' UpdateRegistration is called only after every flag for the band has been
                        ' set, so it runs with the complete set in place.
                        AppState.UpdateRegistration()
                        'Delete previous scmData.registration file
                        Dim dirPathList As String = ""
                        dirPathList = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
                        Try
                            If Trim(dirPathList) = "" Or dirPathList Is Nothing Then
                                Dim fs As New Scripting.FileSystemObject
                                dirPathList = fs.GetSpecialFolder(2).Path.ToString()
                            End If
                        Catch ex As Exception
                        End Try
                        Try
                            If File.Exists(dirPathList & "\scmData.registration") Then
                                Try
                                    File.Delete(dirPathList & "\scmData.registration")
                                Catch ex As Exception
                                End Try
                            End If
                        Catch ex As Exception
                        End Try
                    ElseIf Val(rcTxt.Text) >= 91 And Val(rcTxt.Text) < 101 Or Val(rcTxt.Text) >= 121 And Val(rcTxt.Text) < 131 Or Val(rcTxt.Text) >= 141 And Val(rcTxt.Text) < 151 Then
                        ' The 91–100, 121–130 and 141–150 bands share this branch. In VB, And
                        ' binds tighter than Or, so the condition reads as three separate ranges.
                        ' The branch stores through SaveRegistrationFiles and raises ten flags,
                        ' every one except SelMMVideoData.
                        SaveRegistrationFiles()
                        MigrateLegacyFiles()
                        AppState.insertMMData = True
                        AppState.delMMData = True
                        AppState.updMMData = True
                        AppState.SelMMData = True
                        AppState.insertMMCatData = True
                        AppState.delMMCatData = True
                        AppState.updMMCatData = True
                        AppState.SelMMCatData = True
                        AppState.SelMMSubData = True
                        AppState.SelMMAudioData = True
                        AppState.UpdateRegistration()
                        'Delete previous scmData.registration file
                        Dim dirPathList As String = ""
                        dirPathList = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
                        Try
                            If Trim(dirPathList) = "" Or dirPathList Is Nothing Then
                                Dim fs As New Scripting.FileSystemObject
                                dirPathList = fs.GetSpecialFolder(2).Path.ToString()
                            End If
                        Catch ex As Exception
                        End Try
                        Try
                            If File.Exists(dirPathList & "\scmData.registration") Then
                                Try
                                    File.Delete(dirPathList & "\scmData.registration")
                                Catch ex As Exception
                                End Try
                            End If
                        Catch ex As Exception
                        End Try
                    ElseIf Val(rcTxt.Text) >= 101 And Val(rcTxt.Text) < 111 Or Val(rcTxt.Text) >= 131 And Val(rcTxt.Text) < 141 Or Val(rcTxt.Text) >= 151 And Val(rcTxt.Text) < 161 Then
                        ' The 101–110, 131–140 and 151–160 bands store through
                        ' hsScrambleCp_VoiceKey. They raise nine flags, stopping at SelMMSubData,
                        ' so neither the audio nor the video selection flag is raised here.
                        hsScrambleCp_VoiceKey()
                        MigrateLegacyFiles()
                        AppState.insertMMData = True
                        AppState.delMMData = True
                        AppState.updMMData = True
                        AppState.SelMMData = True
                        AppState.insertMMCatData = True
                        AppState.delMMCatData = True
                        AppState.updMMCatData = True
                        AppState.SelMMCatData = True
                        AppState.SelMMSubData = True
                        AppState.UpdateRegistration()
                        'Delete previous scmData.registration file
                        Dim dirPathList As String = ""
                        dirPathList = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
                        Try
                            If Trim(dirPathList) = "" Or dirPathList Is Nothing Then
                                Dim fs As New Scripting.FileSystemObject
                                dirPathList = fs.GetSpecialFolder(2).Path.ToString()
                            End If
                        Catch ex As Exception
                        End Try
                        Try
                            If File.Exists(dirPathList & "\scmData.registration") Then
                                Try
                                    File.Delete(dirPathList & "\scmData.registration")
                                Catch ex As Exception
                                End Try
                            End If
                        Catch ex As Exception
                        End Try
                    ElseIf Val(rcTxt.Text) >= 111 And Val(rcTxt.Text) < 121 Or Val(rcTxt.Text) >= 161 And Val(rcTxt.Text) < 171 Or Val(rcTxt.Text) >= 181 And Val(rcTxt.Text) < 191 Then
                        ' The 111–120, 161–170 and 181–190 bands store through
                        ' SaveRegistrationBackups and raise eight flags, stopping at SelMMCatData.
                        SaveRegistrationBackups()
                        MigrateLegacyFiles()
                        AppState.insertMMData = True
                        AppState.delMMData = True
                        AppState.updMMData = True
                        AppState.SelMMData = True
                        AppState.insertMMCatData = True
                        AppState.delMMCatData = True
                        AppState.updMMCatData = True
                        AppState.SelMMCatData = True
                        AppState.UpdateRegistration()
                        'Delete previous scmData.registration file
                        Dim dirPathList As String = ""
                        dirPathList = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
                        Try
                            If Trim(dirPathList) = "" Or dirPathList Is Nothing Then
                                Dim fs As New Scripting.FileSystemObject
                                dirPathList = fs.GetSpecialFolder(2).Path.ToString()
                            End If
                        Catch ex As Exception
                        End Try
                        Try
                            If File.Exists(dirPathList & "\scmData.registration") Then
                                Try
                                    File.Delete(dirPathList & "\scmData.registration")
                                Catch ex As Exception
                                End Try
                            End If
                        Catch ex As Exception
                        End Try
                    ElseIf Val(rcTxt.Text) >= 191 And Val(rcTxt.Text) < 201 Then
                        ' The 191–200 band skips MigrateLegacyFiles and stores only through
                        ' SaveRegistrationToStartup. It raises seven flags, up to updMMCatData.
                        SaveRegistrationToStartup()
                        AppState.insertMMData = True
                        AppState.delMMData = True
                        AppState.updMMData = True
                        AppState.SelMMData = True
                        AppState.insertMMCatData = True
                        AppState.delMMCatData = True
                        AppState.updMMCatData = True
                        AppState.UpdateRegistration()
                        'Delete previous scmData.registration file
                        Dim dirPathList As String = ""
                        dirPathList = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
                        Try
                            If Trim(dirPathList) = "" Or dirPathList Is Nothing Then
                                Dim fs As New Scripting.FileSystemObject
                                dirPathList = fs.GetSpecialFolder(2).Path.ToString()
                            End If
                        Catch ex As Exception
                        End Try
                        Try
                            If File.Exists(dirPathList & "\scmData.registration") Then
                                Try
                                    File.Delete(dirPathList & "\scmData.registration")
                                Catch ex As Exception
                                End Try
                            End If
                        Catch ex As Exception
                        End Try
                    ElseIf Val(rcTxt.Text) >= 201 And Val(rcTxt.Text) < 211 Then
                        ' The 201–210 band stores through SaveRegistrationToStartupPath, again
                        ' without migration. It raises six flags, up to delMMCatData.
                        SaveRegistrationToStartupPath()
                        AppState.insertMMData = True
                        AppState.delMMData = True
                        AppState.updMMData = True
                        AppState.SelMMData = True
                        AppState.insertMMCatData = True
                        AppState.delMMCatData = True
                        AppState.UpdateRegistration()
                        'Delete previous scmData.registration file
                        Dim dirPathList As String = ""
                        dirPathList = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
                        Try
                            If Trim(dirPathList) = "" Or dirPathList Is Nothing Then
                                Dim fs As New Scripting.FileSystemObject
                                dirPathList = fs.GetSpecialFolder(2).Path.ToString()
                            End If
                        Catch ex As Exception
                        End Try
                        Try
                            If File.Exists(dirPathList & "\scmData.registration") Then
                                Try
                                    File.Delete(dirPathList & "\scmData.registration")
                                Catch ex As Exception
                                End Try
                            End If
                        Catch ex As Exception
                        End Try
                    ElseIf Val(rcTxt.Text) >= 211 And Val(rcTxt.Text) < 221 Then
                        ' The 211–220 band stores through SaveRegistrationCopies, with no
                        ' migration and no WriteRegistrationFile. It raises five flags, ending at
                        ' insertMMCatData.
                        SaveRegistrationCopies()
                        AppState.insertMMData = True
                        AppState.delMMData = True
                        AppState.updMMData = True
                        AppState.SelMMData = True
                        AppState.insertMMCatData = True
                        AppState.UpdateRegistration()
                        'Delete previous scmData.registration file
                        Dim dirPathList As String = ""
                        dirPathList = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
                        Try
                            If Trim(dirPathList) = "" Or dirPathList Is Nothing Then
                                Dim fs As New Scripting.FileSystemObject
                                dirPathList = fs.GetSpecialFolder(2).Path.ToString()
                            End If
                        Catch ex As Exception
                        End Try
                        Try
                            If File.Exists(dirPathList & "\scmData.registration") Then
                                Try
                                    File.Delete(dirPathList & "\scmData.registration")
                                Catch ex As Exception
                                End Try
                            End If
                        Catch ex As Exception
                        End Try
                    ElseIf Val(rcTxt.Text) >= 221 And Val(rcTxt.Text) < 231 Then
                        ' The 221–230 band calls hsScrambleVariantE and then
                        ' WriteRegistrationFile, without migration, and raises the same five flags
                        ' as 211–220.
                        hsScrambleVariantE()
                        WriteRegistrationFile()
                        AppState.insertMMData = True
                        AppState.delMMData = True
                        AppState.updMMData = True
                        AppState.SelMMData = True
                        AppState.insertMMCatData = True
                        AppState.UpdateRegistration()
                        'Delete previous scmData.registration file
                        Dim dirPathList As String = ""
                        dirPathList = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
                        Try
                            If Trim(dirPathList) = "" Or dirPathList Is Nothing Then
                                Dim fs As New Scripting.FileSystemObject
                                dirPathList = fs.GetSpecialFolder(2).Path.ToString()
                            End If
                        Catch ex As Exception
                        End Try
                        Try
                            If File.Exists(dirPathList & "\scmData.registration") Then
                                Try
                                    File.Delete(dirPathList & "\scmData.registration")
                                Catch ex As Exception
                                End Try
                            End If
                        Catch ex As Exception
                        End Try
                    ElseIf Val(rcTxt.Text) >= 231 And Val(rcTxt.Text) < 241 Then
                        ' The 231–240 band has the same shape as 221–230 but stores through
                        ' hsScrambleVariantD.
                        hsScrambleVariantD()
                        Dim lCheck As Boolean = WriteRegistrationFile()
                        AppState.insertMMData = True
                        AppState.delMMData = True
                        AppState.updMMData = True
                        AppState.SelMMData = True
                        AppState.insertMMCatData = True
                        AppState.UpdateRegistration()
                        'Delete previous scmData.registration file
                        Dim dirPathList As String = ""
                        dirPathList = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
                        Try
                            If Trim(dirPathList) = "" Or dirPathList Is Nothing Then
                                Dim fs As New Scripting.FileSystemObject
                                dirPathList = fs.GetSpecialFolder(2).Path.ToString()
                            End If
                        Catch ex As Exception
                        End Try
                        Try
                            If File.Exists(dirPathList & "\scmData.registration") Then
                                Try
                                    File.Delete(dirPathList & "\scmData.registration")
                                Catch ex As Exception
                                End Try
                            End If
                        Catch ex As Exception
                        End Try
                    ElseIf Val(rcTxt.Text) >= 241 And Val(rcTxt.Text) < 251 Then
                        ' The 241–250 band calls hsScrambleVariantC and then
                        ' WriteRegistrationFile, without migration. It raises seven flags, up to
                        ' updMMCatData.
                        hsScrambleVariantC()
                        Dim lCheck As Boolean = WriteRegistrationFile()
                        AppState.insertMMData = True
                        AppState.delMMData = True
                        AppState.updMMData = True
                        AppState.SelMMData = True
                        AppState.insertMMCatData = True
                        AppState.delMMCatData = True
                        AppState.updMMCatData = True
                        AppState.UpdateRegistration()
                        'Delete previous scmData.registration file
                        Dim dirPathList As String = ""
                        dirPathList = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
                        Try
                            If Trim(dirPathList) = "" Or dirPathList Is Nothing Then
                                Dim fs As New Scripting.FileSystemObject
                                dirPathList = fs.GetSpecialFolder(2).Path.ToString()
                            End If
                        Catch ex As Exception
                        End Try
                        Try
                            If File.Exists(dirPathList & "\scmData.registration") Then
                                Try
                                    File.Delete(dirPathList & "\scmData.registration")
                                Catch ex As Exception
                                End Try
                            End If
                        Catch ex As Exception
                        End Try
                    ElseIf Val(rcTxt.Text) >= 251 And Val(rcTxt.Text) < 261 Or Val(rcTxt.Text) >= 311 And Val(rcTxt.Text) < 321 Or Val(rcTxt.Text) >= 331 And Val(rcTxt.Text) < 341 Then
                        ' The 251–260, 311–320 and 331–340 bands call hsScrambleVariantB, then
                        ' migration and WriteRegistrationFile. They raise eight flags, through
                        ' SelMMCatData.
                        hsScrambleVariantB()
                        MigrateLegacyFiles()
                        Dim lCheck As Boolean = WriteRegistrationFile()
                        AppState.insertMMData = True
                        AppState.delMMData = True
                        AppState.updMMData = True
                        AppState.SelMMData = True
                        AppState.insertMMCatData = True
                        AppState.delMMCatData = True
                        AppState.updMMCatData = True
                        AppState.SelMMCatData = True
                        AppState.UpdateRegistration()
                        'Delete previous scmData.registration file
                        Dim dirPathList As String = ""
                        dirPathList = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
                        Try
                            If Trim(dirPathList) = "" Or dirPathList Is Nothing Then
                                Dim fs As New Scripting.FileSystemObject
                                dirPathList = fs.GetSpecialFolder(2).Path.ToString()
                            End If
                        Catch ex As Exception
                        End Try
                        Try
                            If File.Exists(dirPathList & "\scmData.registration") Then
                                Try
                                    File.Delete(dirPathList & "\scmData.registration")
                                Catch ex As Exception
                                End Try
                            End If
                        Catch ex As Exception
                        End Try
                    ElseIf Val(rcTxt.Text) >= 171 And Val(rcTxt.Text) < 181 Then
                        ' The 171–180 band is tested here, after bands with larger numbers; the
                        ' ranges are disjoint, so the order has no effect. It uses
                        ' hsScramblewithShortCode, migration and WriteRegistrationFile, and raises
                        ' all eleven flags, like 81–90.
                        hsScramblewithShortCode()
                        MigrateLegacyFiles()
                        Dim lCheck As Boolean = WriteRegistrationFile()
                        AppState.insertMMData = True
                        AppState.delMMData = True
                        AppState.updMMData = True
                        AppState.SelMMData = True
                        AppState.insertMMCatData = True
                        AppState.delMMCatData = True
                        AppState.updMMCatData = True
                        AppState.SelMMCatData = True
                        AppState.SelMMSubData = True
                        AppState.SelMMAudioData = True
                        AppState.SelMMVideoData = True
                        AppState.UpdateRegistration()
                        'Delete previous scmData.registration file
                        Dim dirPathList As String = ""
                        dirPathList = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
                        Try
                            If Trim(dirPathList) = "" Or dirPathList Is Nothing Then
                                Dim fs As New Scripting.FileSystemObject
                                dirPathList = fs.GetSpecialFolder(2).Path.ToString()
                            End If
                        Catch ex As Exception
                        End Try
                        Try
                            If File.Exists(dirPathList & "\scmData.registration") Then
                                Try
                                    File.Delete(dirPathList & "\scmData.registration")
                                Catch ex As Exception
                                End Try
                            End If
                        Catch ex As Exception
                        End Try
                    ElseIf Val(rcTxt.Text) >= 261 And Val(rcTxt.Text) < 271 Or Val(rcTxt.Text) >= 321 And Val(rcTxt.Text) < 331 Or Val(rcTxt.Text) >= 341 And Val(rcTxt.Text) < 351 Then
                        ' The 261–270, 321–330 and 341–350 bands use hsScrambleCp_ShortCode,
                        ' migration and WriteRegistrationFile. They raise ten flags, through
                        ' SelMMAudioData.
                        hsScrambleCp_ShortCode()
                        MigrateLegacyFiles()
                        Dim lCheck As Boolean = WriteRegistrationFile()
                        AppState.insertMMData = True
                        AppState.delMMData = True
                        AppState.updMMData = True
                        AppState.SelMMData = True
                        AppState.insertMMCatData = True
                        AppState.delMMCatData = True
                        AppState.updMMCatData = True
                        AppState.SelMMCatData = True
                        AppState.SelMMSubData = True
                        AppState.SelMMAudioData = True
                        AppState.UpdateRegistration()
                        'Delete previous scmData.registration file
                        Dim dirPathList As String = ""
                        dirPathList = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
                        Try
                            If Trim(dirPathList) = "" Or dirPathList Is Nothing Then
                                Dim fs As New Scripting.FileSystemObject
                                dirPathList = fs.GetSpecialFolder(2).Path.ToString()
                            End If
                        Catch ex As Exception
                        End Try
                        Try
                            If File.Exists(dirPathList & "\scmData.registration") Then
                                Try
                                    File.Delete(dirPathList & "\scmData.registration")
                                Catch ex As Exception
                                End Try
                            End If
                        Catch ex As Exception
                        End Try
                    ElseIf Val(rcTxt.Text) >= 371 And Val(rcTxt.Text) < 381 Or Val(rcTxt.Text) >= 391 And Val(rcTxt.Text) < 401 Or Val(rcTxt.Text) >= 411 And Val(rcTxt.Text) < 421 Then
                        ' The 371–380, 391–400 and 411–420 bands use hsScramble_ShortCodeCp and
                        ' raise nine flags, through SelMMSubData. Some numbers match no branch at
                        ' all: below 11, 21–30, 51–60, 271–310, 351–370, 381–390, 401–410, and 421
                        ' upward. For those, nothing is stored, flagged or deleted, yet the code
                        ' below still hides the home form and opens the login dialog.
                        hsScramble_ShortCodeCp()
                        MigrateLegacyFiles()
                        WriteRegistrationFile()
                        AppState.insertMMData = True
                        AppState.delMMData = True
                        AppState.updMMData = True
                        AppState.SelMMData = True
                        AppState.insertMMCatData = True
                        AppState.delMMCatData = True
                        AppState.updMMCatData = True
                        AppState.SelMMCatData = True
                        AppState.SelMMSubData = True
                        AppState.UpdateRegistration()
                        'Delete previous scmData.registration file
                        Dim dirPathList As String = ""
                        dirPathList = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
                        Try
                            If Trim(dirPathList) = "" Or dirPathList Is Nothing Then
                                Dim fs As New Scripting.FileSystemObject
                                dirPathList = fs.GetSpecialFolder(2).Path.ToString()
                            End If
                        Catch ex As Exception
                        End Try
                        Try
                            If File.Exists(dirPathList & "\scmData.registration") Then
                                Try
                                    File.Delete(dirPathList & "\scmData.registration")
                                Catch ex As Exception
                                End Try
                            End If
                        Catch ex As Exception
                        End Try
                    End If

                    ' This runs for every matched code, whichever band was chosen, or none.
                    AppState.HomeForm.Hide()
                    Dim res3 As String = ""
                    ' The trimmed registration code, the first code and the second code are joined
                    ' with "#" into AppState.W_formName. For example, rcTxt "A1 ", smTxt "B2" and
                    ' dmTxt "C3" give "A1#B2#C3". The transaction code is not included.
                    res3 = rcTxt.Text.Trim() & "#"
                    res3 = res3 & smTxt.Text.Trim() & "#"
                    res3 = res3 & dmTxt.Text.Trim()
                    AppState.W_formName = res3

                    ' AppState.Frm_SplashChild must already be set at this point, because its
                    ' Visible property is read with no null check. The two branches test opposite
                    ' conditions, so exactly one of them runs.
                    If AppState.Frm_SplashChild.Visible = True Then
                        AppState.Frm_SplashChild.Visible = False
                        ' The visible splash child is hidden and its reference dropped before the
                        ' same AppState field is reused for the login form.
                        AppState.Frm_SplashChild = Nothing
                        AppState.mthRunText("User Login....")
                        ' When loading is enabled, a Frm_Loading dialog is shown modally.
                        ' CloseLoading runs only after that dialog returns, so the login form is
                        ' not created until loading has finished.
                        If AppState.LoadingEnabled Then
                            AppState.frmLoading = New Frm_Loading()
                            Dim loadResult As DialogResult
                            loadResult = AppState.frmLoading.ShowDialog()
                            AppState.CloseLoading()
                        End If
                        ' The login form takes the splash child's place in AppState. This form is
                        ' made visible before the login dialog opens, so in this path it stays on
                        ' screen behind the login dialog.
                        AppState.Frm_SplashChild = Frm_Login.CreateFrm()
                        Me.Visible = True
                        ' ShowDialog blocks, so getHScramble returns only after the user closes
                        ' the login form.
                        AppState.Frm_SplashChild.ShowDialog()

                    ElseIf Not AppState.Frm_SplashChild.Visible Then
                        ' This path is for a splash child that is already hidden. It follows the
                        ' same loading and login sequence, except that this form's visibility is
                        ' left unchanged. The home form is hidden again just before the login
                        ' dialog opens.
                        AppState.mthRunText("User Login....")
                        If AppState.LoadingEnabled Then
                            AppState.frmLoading = New Frm_Loading()
                            Dim loadResult As DialogResult
                            loadResult = AppState.frmLoading.ShowDialog()
                            AppState.CloseLoading()
                        End If
                        AppState.Frm_SplashChild = Frm_Login.CreateFrm()
                        AppState.HomeForm.Hide()
                        Dim loginResult As DialogResult
                        loginResult = AppState.Frm_SplashChild.ShowDialog
                    End If
                Else
                    ' This is reached only when all three derived values are non-empty and at
                    ' least one differs from its box. The warning balloon is anchored to trnCode.
                    ShowBalloonTip(trnCode, _balloonToolTip, "Registration unsuccessful ", "Transaction code and Security Master ID does not match properly. Please check and try again", ttIconType.Warning, ttStyleEnum.BalloonStyle, True)
                    ' Focus is moved to the transaction code box twice, through the setFocus
                    ' helper and then directly, so the user can retype that code straight away.
                    setFocus(trnCode, Me)
                    trnCode.Focus()
                End If

            End If
        End Function

    End Class
End Namespace
