' Checks a stored license string against an expected value while the splash form runs. Each
' verifier finds a license text file and joins its lines. It then takes 58 characters starting at
' the 8th into the shared field strLicenseText and compares that with its argument. The
' LoadAndVerify methods can also copy a fallback file into the primary location, or call a Save
' routine when only an in-memory value exists. The shared _fileSystem field is recreated at the
' start of each method and set to Nothing once reading is done, so no method can rely on it
' surviving from an earlier call. ReadStoredRegistrationData fills strkeymadd the same way from
' the registry or files, then builds a key from parts of it through AppState.MakeKey.
Imports System.IO
Imports Scripting
Imports WeldaTra
Imports Support


Namespace WeldaTra
Partial Public Class frmSplash
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when strLicenseText ends up non-empty and equal to strkey. strLicenseText
    ''' is both input and output. When it is already set and a file exists, the file's contents
    ''' replace it, so disk wins over memory. When it is set but no file exists, the value is kept
    ''' and written out through SaveUserLicenseFile.
    ''' </summary>
    Private Function LoadAndVerifyProductKey(ByVal strkey As String) As Boolean
        AppState.WriteLog(LanguageString(3169))

        Dim FSO As Folder

        ' A fresh FileSystemObject is built for this call, because earlier calls leave _fileSystem
        ' set to Nothing. Errors from creation, or from GetFolder on a missing folder, are caught
        ' and ignored.
        Try
            _fileSystem = New FileSystemObjectClass
            FSO = _fileSystem.GetFolder(CurrentFolder & LanguageString(3168))
        Catch ex As Exception

        End Try
        Dim Dat As TextStream
        Dim s As System.IO.StreamReader
        Dim sFileText As String
        Dim filePath As String
        Dim fPath As String
        filePath = ""
        fPath = ""
        ' In ExchangeMail mode only one path is used: the first three characters of the folder
        ' path (for "C:\App" that is "C:\") plus a file name. fPath stays empty in that mode, so
        ' the fallback lookups below find nothing. Otherwise filePath sits beside the executable
        ' and fPath is a fallback under the folder's short path.
        If ExchangeMail Then
            filePath = Strings.Left(CurrentFolder & LanguageString(3168), 3) & LanguageString(3170)
        Else
            filePath = Application.StartupPath & LanguageString(3171)
            fPath = FSO.ShortPath & LanguageString(3172)
        End If

        ' The branch depends on whether a license value is already held in memory from an earlier
        ' call.
        If strLicenseText = vbNullString Then
            ' When the primary file is missing, the fallback file is tried. Outside ExchangeMail
            ' mode it is then copied to the primary location, so later runs find it there
            ' directly.
            If Not IO.File.Exists(filePath) Then
                If _fileSystem.FileExists(fPath) Then
                    Dat = _fileSystem.OpenTextFile(fPath, IOMode.ForAppending, False, Tristate.TristateFalse)
                    s = New StreamReader(fPath)

                    ' Lines are joined with no separator, so line breaks do not count toward the
                    ' character positions used by Mid below.
                    Do While s.Peek <> -1
                        sFileText = sFileText + s.ReadLine()
                    Loop
                    _fileSystem = Nothing
                    ' Mid is 1-based and keeps characters 8 through 65, skipping a 7-character
                    ' prefix. With 70 characters read, 58 are kept. With 30 read, only characters
                    ' 8 to 30 (23 characters) are kept. With fewer than 8, the result is empty and
                    ' the check at the end fails.
                    strLicenseText = Mid(sFileText, 8, 58)
                    If ExchangeMail = False Then
                        ' The third argument True lets the copy overwrite an existing primary
                        ' file.
                        IO.File.Copy(fPath, filePath, True)
                    End If
                End If
            Else
                ' When the primary file is present, its contents replace whatever strLicenseText
                ' held.
                If _fileSystem.FileExists(filePath) Then
                    _fileSystem.OpenTextFile(filePath, IOMode.ForReading, False, Tristate.TristateFalse)
                    s = New StreamReader(filePath)
                    Do While s.Peek <> -1
                        sFileText = sFileText + s.ReadLine()
                    Loop
                    _fileSystem = Nothing
                    strLicenseText = Mid(sFileText, 8, 58)
                End If
            End If
        Else
            ' A value is already held, so the search order is the same as above. The difference is
            ' that when neither file exists, the held value is saved rather than left only in
            ' memory.
            If Not IO.File.Exists(filePath) Then
                If _fileSystem.FileExists(fPath) Then
                    _fileSystem.OpenTextFile(fPath, IOMode.ForReading, False, Tristate.TristateFalse)
                    s = New StreamReader(fPath)

                    Do While s.Peek <> -1
                        sFileText = sFileText + s.ReadLine()
                    Loop
                    strLicenseText = Mid(sFileText, 8, 58)
                    _fileSystem = Nothing
                    s.Close()
                    s = Nothing
                    If ExchangeMail = False Then
                        IO.File.Copy(fPath, filePath, True)
                    End If
                Else
                    _fileSystem = Nothing
                    ' Reached only when neither the primary nor the fallback file exists. What
                    ' gets written is up to SaveUserLicenseFile.
                    Call SaveUserLicenseFile()
                End If
            Else
                _fileSystem.OpenTextFile(filePath, IOMode.ForReading, False, Tristate.TristateFalse)
                s = New StreamReader(filePath)

                Do While s.Peek <> -1
                    sFileText = sFileText + s.ReadLine()
                Loop
                strLicenseText = Mid(sFileText, 8, 58)
                _fileSystem = Nothing
                s.Close()
                s = Nothing
            End If
        End If
        ' The empty test comes first, so an empty strkey can never verify, even against an empty
        ' or absent license.
        If strLicenseText = vbNullString Then
            LoadAndVerifyProductKey = False
        ElseIf strLicenseText <> strkey Then
            LoadAndVerifyProductKey = False
        Else
            LoadAndVerifyProductKey = True
        End If
    End Function
    ''' <summary>
    ''' Follows the same find, copy or save, then compare flow as LoadAndVerifyProductKey, using its
    ''' own file names and log text. The extracted 58 characters are compared with StrPurDate rather
    ''' than with a key. When no file exists but a value is held, SaveSharedLicenseFile persists it.
    ''' </summary>
    Private Function LoadAndVerifyProductKeyLegacy(ByVal StrPurDate As String) As Boolean
        AppState.WriteLog(LanguageString(3173))

        Dim FSO As Folder

        Try
            _fileSystem = New FileSystemObjectClass
            FSO = _fileSystem.GetFolder(CurrentFolder & LanguageString(3168))
        Catch ex As Exception

        End Try
        Dim Dat As TextStream
        Dim s As System.IO.StreamReader
        Dim sFileText As String
        Dim filePath As String
        Dim fPath As String
        filePath = ""
        fPath = ""
        If ExchangeMail Then
            filePath = Strings.Left(CurrentFolder & LanguageString(3168), 3) & LanguageString(3174)
        Else
            filePath = Application.StartupPath & LanguageString(3175)
            fPath = FSO.ShortPath & LanguageString(3176)
        End If

        ' As above, an empty in-memory value means the files are the only source, and finding
        ' neither leaves the result False.
        If strLicenseText = vbNullString Then
            If Not IO.File.Exists(filePath) Then
                If _fileSystem.FileExists(fPath) Then
                    Dat = _fileSystem.OpenTextFile(fPath, IOMode.ForAppending, False, Tristate.TristateFalse)
                    s = New StreamReader(fPath)

                    Do While s.Peek <> -1
                        sFileText = sFileText + s.ReadLine()
                    Loop
                    _fileSystem = Nothing
                    strLicenseText = Mid(sFileText, 8, 58)
                    If ExchangeMail = False Then
                        IO.File.Copy(fPath, filePath, True)
                    End If
                End If
            Else
                If _fileSystem.FileExists(filePath) Then
                    Dat = _fileSystem.OpenTextFile(filePath, IOMode.ForReading, False, Tristate.TristateFalse)
                    s = New StreamReader(filePath)
                    Do While s.Peek <> -1
                        sFileText = sFileText + s.ReadLine()
                    Loop
                    _fileSystem = Nothing
                    strLicenseText = Mid(sFileText, 8, 58)
                End If
            End If
        Else
            ' A value is held here. An existing primary file overrides it, a fallback file
            ' overrides it and is copied, and no file at all triggers SaveSharedLicenseFile.
            If Not IO.File.Exists(filePath) Then
                If _fileSystem.FileExists(fPath) Then
                    _fileSystem.OpenTextFile(fPath, IOMode.ForReading, False, Tristate.TristateFalse)
                    s = New StreamReader(fPath)
                    Do While s.Peek <> -1
                        sFileText = sFileText + s.ReadLine()
                    Loop
                    strLicenseText = Mid(sFileText, 8, 58)
                    _fileSystem = Nothing
                    s.Close()
                    s = Nothing
                    If ExchangeMail = False Then
                        IO.File.Copy(fPath, filePath, True)
                    End If
                Else
                    _fileSystem = Nothing
                    Call SaveSharedLicenseFile()
                End If
            Else
                Dat = _fileSystem.OpenTextFile(filePath, IOMode.ForReading, False, Tristate.TristateFalse)
                s = New StreamReader(filePath)

                Do While s.Peek <> -1
                    sFileText = sFileText + s.ReadLine()
                Loop
                strLicenseText = Mid(sFileText, 8, 58)
                _fileSystem = Nothing
                s.Close()
                s = Nothing
            End If
        End If
        If strLicenseText = vbNullString Then
            LoadAndVerifyProductKeyLegacy = False
        ElseIf strLicenseText <> StrPurDate Then
            LoadAndVerifyProductKeyLegacy = False
        Else
            LoadAndVerifyProductKeyLegacy = True
        End If
    End Function
    ''' <summary>
    ''' A third copy of the same flow with its own log text and file names. When a value is held but
    ''' neither file exists, it is persisted through SaveLocalLicenseFile.
    ''' </summary>
    Private Function LoadAndVerifyProductKeyAlt(ByVal strkey As String) As Boolean
        AppState.WriteLog(LanguageString(3177))

        Dim FSO As Folder

        Try
            _fileSystem = New FileSystemObjectClass
            FSO = _fileSystem.GetFolder(CurrentFolder & LanguageString(3168))
        Catch ex As Exception

        End Try
        Dim Dat As TextStream
        Dim s As System.IO.StreamReader
        Dim sFileText As String
        Dim filePath As String
        Dim fPath As String
        filePath = ""
        fPath = ""
        If ExchangeMail Then
            filePath = Strings.Left(CurrentFolder & LanguageString(3168), 3) & LanguageString(3178)
        Else
            filePath = Application.StartupPath & LanguageString(3179)
            fPath = FSO.ShortPath & LanguageString(3180)
        End If

        ' With nothing held in memory, a missing primary and fallback file leave strLicenseText
        ' empty, so this method returns False.
        If strLicenseText = vbNullString Then
            If Not IO.File.Exists(filePath) Then
                If _fileSystem.FileExists(fPath) Then
                    _fileSystem.OpenTextFile(fPath, IOMode.ForAppending, False, Tristate.TristateFalse)
                    s = New StreamReader(fPath)

                    Do While s.Peek <> -1
                        sFileText = sFileText + s.ReadLine()
                    Loop
                    _fileSystem = Nothing
                    strLicenseText = Mid(sFileText, 8, 58)
                    If ExchangeMail = False Then
                        IO.File.Copy(fPath, filePath, True)
                    End If
                End If
            Else
                If _fileSystem.FileExists(filePath) Then
                    Dat = _fileSystem.OpenTextFile(filePath, IOMode.ForReading, False, Tristate.TristateFalse)
                    s = New StreamReader(filePath)
                    Do While s.Peek <> -1
                        sFileText = sFileText + s.ReadLine()
                    Loop
                    _fileSystem = Nothing
                    strLicenseText = Mid(sFileText, 8, 58)
                End If
            End If
        Else
            ' An existing fallback file replaces the held value and, outside ExchangeMail mode, is
            ' copied to the primary path.
            If Not IO.File.Exists(filePath) Then
                If _fileSystem.FileExists(fPath) Then
                    Dat = _fileSystem.OpenTextFile(fPath, IOMode.ForReading, False, Tristate.TristateFalse)
                    s = New StreamReader(fPath)

                    Do While s.Peek <> -1
                        sFileText = sFileText + s.ReadLine()
                    Loop
                    strLicenseText = Mid(sFileText, 8, 58)
                    _fileSystem = Nothing
                    s.Close()
                    s = Nothing
                    If ExchangeMail = False Then
                        IO.File.Copy(fPath, filePath, True)
                    End If
                Else
                    _fileSystem = Nothing
                    Call SaveLocalLicenseFile()
                End If
            Else
                Dat = _fileSystem.OpenTextFile(filePath, IOMode.ForReading, False, Tristate.TristateFalse)
                s = New StreamReader(filePath)

                Do While s.Peek <> -1
                    sFileText = sFileText + s.ReadLine()
                Loop
                strLicenseText = Mid(sFileText, 8, 58)
                _fileSystem = Nothing
                s.Close()
                s = Nothing
            End If
        End If
        If strLicenseText = vbNullString Then
            LoadAndVerifyProductKeyAlt = False
        ElseIf strLicenseText <> strkey Then
            LoadAndVerifyProductKeyAlt = False
        Else
            LoadAndVerifyProductKeyAlt = True
        End If
    End Function
    ''' <summary>
    ''' The simplest variant: it looks at a single file under the drive-root prefix of the folder
    ''' path, with no fallback, copy or save. A missing file returns False and leaves strLicenseText
    ''' untouched. A present file always overwrites strLicenseText, even when the comparison then
    ''' fails.
    ''' </summary>
    Private Function VerifyKeyFromLocalFile(ByVal strkey As String) As Boolean
        AppState.WriteLog(LanguageString(3201))

        Try
            _fileSystem = New FileSystemObjectClass
        Catch ex As Exception

        End Try
        Dim s As System.IO.StreamReader
        Dim sFileText As String
        Dim filePath As String
        filePath = ""
        filePath = Strings.Left(CurrentFolder & LanguageString(3168), 3) & LanguageString(3202)
        If Not IO.File.Exists(filePath) Then
            VerifyKeyFromLocalFile = False
        Else
            ' The text is read through the StreamReader opened on the next line, and the same
            ' 8-to-65 character window is extracted.
            _fileSystem.OpenTextFile(filePath, IOMode.ForReading, False, Tristate.TristateFalse)
            s = New StreamReader(filePath)
            Do While s.Peek <> -1
                sFileText = sFileText + s.ReadLine()
            Loop
            strLicenseText = Mid(sFileText, 8, 58)
            _fileSystem = Nothing
            s.Close()
            s = Nothing
            If strLicenseText = vbNullString Then
                VerifyKeyFromLocalFile = False
            ElseIf strLicenseText <> strkey Then
                VerifyKeyFromLocalFile = False
            Else
                VerifyKeyFromLocalFile = True
            End If
        End If
    End Function
    ''' <summary>
    ''' Behaves like VerifyKeyFromLocalFile, with its own log text and file name under the same
    ''' drive-root prefix.
    ''' </summary>
    Private Function VerifyKeyFromLocalFileCopy(ByVal strkey As String) As Boolean
        AppState.WriteLog(LanguageString(3228))

        Try
            _fileSystem = New FileSystemObjectClass
        Catch ex As Exception

        End Try
        Dim Dat As TextStream
        Dim s As System.IO.StreamReader
        Dim sFileText As String
        Dim filePath As String
        filePath = ""
        filePath = Strings.Left(CurrentFolder & LanguageString(3168), 3) & LanguageString(3229)
        ' A missing file gives False at once, and the held license value stays as it was.
        If Not IO.File.Exists(filePath) Then
            VerifyKeyFromLocalFileCopy = False
        Else
            Dat = _fileSystem.OpenTextFile(filePath, IOMode.ForReading, False, Tristate.TristateFalse)
            s = New StreamReader(filePath)
            Do While s.Peek <> -1
                sFileText = sFileText + s.ReadLine()
            Loop
            strLicenseText = Mid(sFileText, 8, 58)
            _fileSystem = Nothing
            s.Close()
            s = Nothing
            If strLicenseText = vbNullString Then
                VerifyKeyFromLocalFileCopy = False
            ElseIf strLicenseText <> strkey Then
                VerifyKeyFromLocalFileCopy = False
            Else
                VerifyKeyFromLocalFileCopy = True
            End If
        End If
    End Function
    ''' <summary>
    ''' Another single-file check with the same rules: no fallback, and on success or failure the
    ''' file's extracted text is left in strLicenseText.
    ''' </summary>
    Private Function VerifyKeyFromLocalFileBackup(ByVal strkey As String) As Boolean
        AppState.WriteLog(LanguageString(3230))

        Try
            _fileSystem = New FileSystemObjectClass
        Catch ex As Exception

        End Try
        Dim Dat As TextStream
        Dim s As System.IO.StreamReader
        Dim sFileText As String
        Dim filePath As String
        filePath = ""
        filePath = Strings.Left(CurrentFolder & LanguageString(3168), 3) & LanguageString(3231)
        If Not IO.File.Exists(filePath) Then
            VerifyKeyFromLocalFileBackup = False
        Else
            Dat = _fileSystem.OpenTextFile(filePath, IOMode.ForReading, False, Tristate.TristateFalse)
            s = New StreamReader(filePath)
            Do While s.Peek <> -1
                sFileText = sFileText + s.ReadLine()
            Loop
            strLicenseText = Mid(sFileText, 8, 58)
            _fileSystem = Nothing
            s.Close()
            s = Nothing
            If strLicenseText = vbNullString Then
                VerifyKeyFromLocalFileBackup = False
            ElseIf strLicenseText <> strkey Then
                VerifyKeyFromLocalFileBackup = False
            Else
                VerifyKeyFromLocalFileBackup = True
            End If
        End If
    End Function
    ''' <summary>
    ''' Same single-file check against yet another file name. A caller can try these variants one
    ''' after another, since each only reads and overwrites strLicenseText.
    ''' </summary>
    Private Function VerifyKeyFromLocalFileOnly(ByVal strkey As String) As Boolean
        AppState.WriteLog(LanguageString(3232))

        Try
            _fileSystem = New FileSystemObjectClass
        Catch ex As Exception

        End Try
        Dim s As System.IO.StreamReader
        Dim sFileText As String
        Dim filePath As String
        filePath = ""
        filePath = Strings.Left(CurrentFolder & LanguageString(3168), 3) & LanguageString(3233)
        If Not IO.File.Exists(filePath) Then
            VerifyKeyFromLocalFileOnly = False
        Else
            _fileSystem.OpenTextFile(filePath, IOMode.ForReading, False, Tristate.TristateFalse)
            s = New StreamReader(filePath)
            Do While s.Peek <> -1
                sFileText = sFileText + s.ReadLine()
            Loop
            strLicenseText = Mid(sFileText, 8, 58)
            _fileSystem = Nothing
            s.Close()
            s = Nothing
            If strLicenseText = vbNullString Then
                VerifyKeyFromLocalFileOnly = False
            ElseIf strLicenseText <> strkey Then
                VerifyKeyFromLocalFileOnly = False
            Else
                VerifyKeyFromLocalFileOnly = True
            End If
        End If
    End Function

    ''' <summary>
    ''' The file name embeds strExpDate between two fixed parts, so each expiry value maps to its
    ''' own file. Unlike the other verifiers, the key is the whole second line of the file rather
    ''' than a window of the joined text.
    ''' </summary>
    Private Function VerifyKeyWithSuffix(ByVal strkey As String, ByVal strExpDate As String) As Boolean
        AppState.WriteLog(LanguageString(3211) & strExpDate)

        Try
            _fileSystem = New FileSystemObjectClass
        Catch ex As Exception

        End Try

        Dim s As System.IO.StreamReader
        Dim sFileText As String
        Dim filePath As String
        filePath = ""
        ' Only the drive-root prefix is used here, with no ExchangeMail distinction.
        filePath = Strings.Left(CurrentFolder & LanguageString(3168), 3) & LanguageString(3212) & strExpDate & LanguageString(3213)
        If Not IO.File.Exists(filePath) Then
            VerifyKeyWithSuffix = False
        Else
            _fileSystem.OpenTextFile(filePath, IOMode.ForReading, False, Tristate.TristateFalse)
            s = New StreamReader(filePath)
            Dim i As Integer = 0
            Do While s.Peek <> -1
                ' i counts lines read so far, and only line index 1 (the second line) is stored.
                ' If the file has fewer than two lines, strLicenseText is not assigned here and
                ' keeps its earlier value.
                If i = 1 Then
                    strLicenseText = s.ReadLine()
                    sFileText += strLicenseText
                Else
                    sFileText += s.ReadLine()
                End If
                i += 1
            Loop
            _fileSystem = Nothing
            s.Close()
            s = Nothing
            ' The result rule is the same as in the other verifiers: empty fails, and anything not
            ' equal to strkey fails.
            If strLicenseText = vbNullString Then
                VerifyKeyWithSuffix = False
            ElseIf strLicenseText <> strkey Then
                VerifyKeyWithSuffix = False
            Else
                VerifyKeyWithSuffix = True
            End If
        End If

    End Function

    ''' <summary>
    ''' Fills strkeymadd from up to three sources. The registry value is read first. A file beside
    ''' the executable overrides it, and failing that a file in the Windows folder does, which is
    ''' then copied beside the executable. A key is derived from the result only when its first
    ''' character parses to a value from 0 to 4; otherwise the function returns Nothing.
    ''' </summary>
    Private Function ReadStoredRegistrationData() As String
        Dim fSpecial As Folder
        Dim s As System.IO.StreamReader
        Dim sFileText As String
        Try
            ' CreateSubKey opens the key under HKEY_CURRENT_USER, creating it if needed, so an
            ' absent value gives Nothing. Other registry errors are ignored, leaving strkeymadd
            ' unchanged.
            strkeymadd = CType(Microsoft.Win32.Registry.CurrentUser.CreateSubKey(LanguageString(3214)).GetValue(LanguageString(3215)), String)
        Catch rex As Exception

        End Try
        _fileSystem = New FileSystemObjectClass
        Try
            ' The Windows folder's short path locates the fallback copy of the registration file.
            fSpecial = _fileSystem.GetSpecialFolder(SpecialFolderConst.WindowsFolder)
        Catch ex As Exception
        End Try

        If Not IO.File.Exists(Application.StartupPath & LanguageString(3216)) Then
            ' When the copy beside the executable is missing, the Windows-folder copy is read. It
            ' is then copied beside the executable, overwriting any existing file there.
            If _fileSystem.FileExists(fSpecial.ShortPath & LanguageString(3217)) Then
                _fileSystem.OpenTextFile(fSpecial.ShortPath & LanguageString(3218), IOMode.ForReading, False, Tristate.TristateFalse)
                s = New StreamReader(fSpecial.ShortPath & LanguageString(3219))
                Do While s.Peek <> -1
                    sFileText = sFileText + s.ReadLine()
                Loop
                strkeymadd = Mid(sFileText, 8, 58)
                s.Close()
                s = Nothing
                IO.File.Copy(fSpecial.ShortPath & LanguageString(3220), Application.StartupPath & LanguageString(3221), True)

            Else
                _fileSystem = Nothing
                ' No file was found anywhere. If the registry supplied a value, SaveRegistryToFile
                ' writes it out.
                If Not strkeymadd = vbNullString Then
                    Call SaveRegistryToFile()
                End If
            End If
        Else
            Dim Dat As TextStream = _fileSystem.OpenTextFile(Application.StartupPath & LanguageString(3222), IOMode.ForReading, False, Tristate.TristateFalse)
            s = New StreamReader(Application.StartupPath & LanguageString(3223))
            Do While s.Peek <> -1
                sFileText = sFileText + s.ReadLine()
            Loop
            ' The same 58-character window starting at the 8th character is used as in the license
            ' files.
            strkeymadd = Mid(sFileText, 8, 58)
            s.Close()
            s = Nothing
        End If
        ' The first 8 characters of the registration string are kept in the shared field
        ' strDateStr.
        strDateStr = Mid(strkeymadd, 1, 8)
        ' Val reads the leading character as a number, and a non-numeric or empty string gives 0,
        ' which passes. For example "3..." gives 3 and passes, "A..." gives 0 and passes, and
        ' "7..." gives 7 and fails, so nothing is assigned and the function returns Nothing.
        If (Val(Strings.Left(strkeymadd, 1)) >= 0 And Val(Strings.Left(strkeymadd, 1)) < 5) Then
            ' Characters 1 to 6, 11 and 12, and 9 and 10 each go through AppState.readString with
            ' the same arguments. In the string, the value passed as the year comes after the
            ' value passed as the month, and MakeKey combines the three pieces.
            Dim TerminalId As String = AppState.readString(Mid(strkeymadd, 1, 6), 4, 3)
            Dim strsqYear As String = AppState.readString(Mid(strkeymadd, 11, 2), 4, 3)
            Dim strsqMonth As String = AppState.readString(Mid(strkeymadd, 9, 2), 4, 3)
            ReadStoredRegistrationData = AppState.MakeKey(TerminalId, strsqYear, strsqMonth)
        End If
    End Function
End Class
End Namespace
