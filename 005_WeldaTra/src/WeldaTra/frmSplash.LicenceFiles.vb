' Reads and writes the splash form's registration files. Each Load function builds a path on the
' drive named by the first character of gaw, joins the file's lines, and cuts a fixed-width record
' into fxv. It checks the record's leading three-digit code against allowed ranges, then sets
' feature flags and returns the value built by gbf or gbg. Each call overwrites the shared fields
' fzs, fxv, fxu and fzu, so they hold whatever the latest Load call read. The Save subs choose a
' target by fzq, which the form's Load handler sets before anything else runs.
Imports System.Threading
Imports Microsoft.Win32
Imports Support

Namespace WeldaTra
Partial Public Class frmSplash
    Inherits System.Windows.Forms.Form

#Region " Declare Variables "
#End Region

#Region " Functions To Check Last Registration "
    ''' <summary>
    ''' Returns Nothing when SET1.inf is missing or when its code falls outside 20–28, 30–48 and
    ''' 50–58. Codes 29 and 49 are rejected because each range's upper bound is exclusive. All three
    ''' accepted ranges set the same nine flags and call gbf the same way.
    ''' </summary>
    Private Function LoadRegistrationFile() As String
        pgt("Checking for AR_RATES Files before ")
        _fileSystem = New Scripting.FileSystemObject
        Dim ReturnedValue As String
        Dim fileReader As IO.StreamReader
        Dim temp_str As String

        Try
            Dim WinTemp As Scripting.Folder = _fileSystem.GetSpecialFolder(2)
        Catch ex As Exception

        End Try
        ' Only the first character of gaw is used, so a gaw of "D:\Data" gives
        ' "D:\AR_RATES\SET1.inf".
        fzs = Strings.Left(gaw, 1) & ":\AR_RATES\SET1.inf"
        If Not IO.File.Exists(fzs) Then
            ReturnedValue = Nothing
        Else
            pgt("Opening AR_RATES File " & fzs)
            _fileSystem.OpenTextFile(fzs, 1, True)
            fileReader = New System.IO.StreamReader(fzs)
            ' ReadLine drops line breaks, so a multi-line file becomes one continuous string and
            ' the record offsets below count across what were separate lines.
            Do While fileReader.Peek <> -1
                temp_str += fileReader.ReadLine
            Loop
            ' Skips the first 10 characters and keeps at most 113. For a 200-character text, fxv
            ' holds characters 11 to 123.
            fxv = Mid(temp_str, 11, 113)
            fxu = pgh()
            fileReader.Close()
            fileReader = Nothing
            ' fzu gets characters 9 and 10 of the record.
            fzu = Mid(fxv, 9, 2)
            ' Val reads only leading digits, so a record starting "25A" gives 25 and is accepted,
            ' while a non-numeric start gives 0 and is rejected.
            If Val(Strings.Left(fxv, 3)) >= 20 And Val(Strings.Left(fxv, 3)) < 29 Then
                ' The three fields are at record positions 14–21, 27–34 and 40–48. They are passed
                ' through gbj before gbf combines them.
                Dim ardate As String = gbj(Mid(fxv, 11 + 3, 8), 1, 8)
                Dim d As String = gbj(Mid(fxv, 11 + 16, 8), 1, 8)
                Dim sn As String = gbj(Mid(fxv, 11 + 29, 9), 1, 9)
                fzw = True
                fzv = True
                fzx = True
                fzy = True
                fzz = True
                gaa = True
                gab = True
                gac = True
                gad = True
                ReturnedValue = gbf(ardate, d, sn)
            ElseIf Val(Strings.Left(fxv, 3)) >= 30 And Val(Strings.Left(fxv, 3)) < 49 Then
                Dim ardate As String = gbj(Mid(fxv, 11 + 3, 8), 1, 8)
                Dim d As String = gbj(Mid(fxv, 11 + 16, 8), 1, 8)
                Dim sn As String = gbj(Mid(fxv, 11 + 29, 9), 1, 9)
                fzw = True
                fzv = True
                fzx = True
                fzy = True
                fzz = True
                gaa = True
                gab = True
                gac = True
                gad = True
                ReturnedValue = gbf(ardate, d, sn)
            ElseIf Val(Strings.Left(fxv, 3)) >= 50 And Val(Strings.Left(fxv, 3)) < 59 Then
                Dim ardate As String = gbj(Mid(fxv, 11 + 3, 8), 1, 8)
                Dim d As String = gbj(Mid(fxv, 11 + 16, 8), 1, 8)
                Dim sn As String = gbj(Mid(fxv, 11 + 29, 9), 1, 9)
                fzw = True
                fzv = True
                fzx = True
                fzy = True
                fzz = True
                gaa = True
                gab = True
                gac = True
                gad = True
                ReturnedValue = gbf(ardate, d, sn)
            End If
        End If
        Return ReturnedValue
    End Function

    Private Function LoadAlternateRegistrationFile() As String
        pgt("Checking for NC_RATES Files before ")
        _fileSystem = New Scripting.FileSystemObject
        Dim ReturnedValue As String
        Dim fileReader As IO.StreamReader
        Dim temp_str As String

        Try
            Dim WinTemp As Scripting.Folder = _fileSystem.GetSpecialFolder(2)
        Catch ex As Exception

        End Try
        ' Same record layout as the AR_RATES reader, but under NC_RATES.
        fzs = Strings.Left(gaw, 1) & ":\NC_RATES\SET1.inf"
        If Not IO.File.Exists(fzs) Then
            ReturnedValue = Nothing
        Else
            pgt("Opening NC_RATES File " & fzs)
            Dim ts As Scripting.TextStream = _fileSystem.OpenTextFile(fzs, 1, True)
            fileReader = New System.IO.StreamReader(fzs)
            Do While fileReader.Peek <> -1
                temp_str += fileReader.ReadLine
            Loop

            fxv = Mid(temp_str, 11, 113)

            fxu = pgh()

            fileReader.Close()
            fileReader = Nothing

            fzu = Mid(fxv, 9, 2)

            ' VB's And binds tighter than Or, so this is the union of the three ranges 20–28,
            ' 30–48 and 50–58. It accepts exactly what LoadRegistrationFile accepts.
            If Val(Strings.Left(fxv, 3)) >= 20 And Val(Strings.Left(fxv, 3)) < 29 Or
                    Val(Strings.Left(fxv, 3)) >= 30 And Val(Strings.Left(fxv, 3)) < 49 Or
                Val(Strings.Left(fxv, 3)) >= 50 And Val(Strings.Left(fxv, 3)) < 59 Then
                Dim ardate As String = gbj(Mid(fxv, 11 + 3, 8), 1, 8)
                Dim d As String = gbj(Mid(fxv, 11 + 16, 8), 1, 8)
                Dim sn As String = gbj(Mid(fxv, 11 + 29, 9), 1, 9)
                ' Sets the same flags as LoadRegistrationFile except gad, which keeps whatever
                ' value it already had.
                fzw = True
                fzv = True
                fzx = True
                fzy = True
                fzz = True
                gaa = True
                gab = True
                gac = True
                ReturnedValue = gbf(ardate, d, sn)
            End If
        End If
        Return ReturnedValue
    End Function

    ''' <summary>
    ''' Accepts only codes 20–28 and sets two more flags, gae and gaf. It returns Nothing for a
    ''' missing file or any other code.
    ''' </summary>
    Private Function LoadRegistrationFileWithBackup() As String
        pgt("Checking for NA_RATES Files before ")
        _fileSystem = New Scripting.FileSystemObject
        Dim ReturnedValue As String
        Dim fileReader As IO.StreamReader
        Dim temp_str As String

        Try
            Dim WinTemp As Scripting.Folder = _fileSystem.GetSpecialFolder(2)
        Catch ex As Exception

        End Try
        fzs = Strings.Left(gaw, 1) & ":\NA_RATES\SET1.inf"
        If Not IO.File.Exists(fzs) Then
            ReturnedValue = Nothing
        Else
            ' Before reading, it copies SET1.inf to a fixed .inf file at the drive root, but only
            ' if that root file does not already exist. A copy made earlier is never refreshed.
            If Not IO.File.Exists(Strings.Left(gaw, 1) & ":\Brasatia whole salers.inf") Then
                IO.File.Copy(fzs, Strings.Left(gaw, 1) & ":\Brasatia whole salers.inf", True)
            End If
            pgt("Opening NA_RATES File " & fzs)
            _fileSystem.OpenTextFile(fzs, 1, True)
            fileReader = New System.IO.StreamReader(fzs)
            Do While fileReader.Peek <> -1
                temp_str += fileReader.ReadLine
            Loop
            fxv = Mid(temp_str, 11, 113)
            fxu = pgh()
            fileReader.Close()
            fileReader = Nothing
            fzu = Mid(fxv, 9, 2)
            If Val(Strings.Left(fxv, 3)) >= 20 And Val(Strings.Left(fxv, 3)) < 29 Then
                Dim ardate As String = gbj(Mid(fxv, 11 + 3, 8), 1, 8)
                Dim d As String = gbj(Mid(fxv, 11 + 16, 8), 1, 8)
                Dim sn As String = gbj(Mid(fxv, 11 + 29, 9), 1, 9)
                fzw = True
                fzv = True
                fzx = True
                fzy = True
                fzz = True
                gaa = True
                gab = True
                gac = True
                gad = True
                gae = True
                gaf = True

                ReturnedValue = gbf(ardate, d, sn)
            End If
        End If

        Return ReturnedValue
    End Function

#End Region

#Region "States"
    ''' <summary>
    ''' Reads "&lt;key&gt; digits inst.inf" from AR_RATES. Key "16" opens "16 digits inst.inf". It
    ''' returns Nothing if the file is missing. If the file exists it returns String.Empty unless
    ''' key and code match. Unlike the Load functions, it sets no flags.
    ''' </summary>
    Private Function ReadLicenseByKey(ByVal key As String) As String
        pgt("Checking for " & key)
        Dim ReturnedValue As String
        Dim fileReader As IO.StreamReader
        Dim temp_str As String
        Dim LicenseValue As String = String.Empty
        _fileSystem = New Scripting.FileSystemObject
        Try
            _fileSystem.GetSpecialFolder(2)
        Catch ex As Exception

        End Try
        fzs = Strings.Left(gaw, 1) & ":\AR_RATES\" & key & " digits inst.inf"
        If Not IO.File.Exists(fzs) Then
            ReturnedValue = Nothing
        Else
            ' Uses the same copy-once rule and the same root file as
            ' LoadRegistrationFileWithBackup, so whichever of the two runs first decides that
            ' file's contents.
            If Not IO.File.Exists(Strings.Left(gaw, 1) & ":\Brasatia whole salers.inf") Then
                IO.File.Copy(fzs, Strings.Left(gaw, 1) & ":\Brasatia whole salers.inf", True)
            End If
            pgt("Opening " & key & " digits File " & fzs)
            Dim ts As Scripting.TextStream = _fileSystem.OpenTextFile(fzs, 1, True)
            fileReader = New System.IO.StreamReader(fzs)
            Do While fileReader.Peek <> -1
                temp_str += fileReader.ReadLine
            Loop
            fxv = Mid(temp_str, 11, 113)
            fxu = pgh()
            fileReader.Close()
            fileReader = Nothing
            pgt("Read registration data of length " & Len(temp_str))
            fzu = Mid(fxv, 9, 2)
            ' Val("12") is 12. Key 12 accepts codes 20–28 and key 16 accepts codes 30–48. Every
            ' other key, and every mismatched code, leaves LicenseValue empty.
            Select Case Val(key)
                Case 12
                    If Val(Strings.Left(fxv, 3)) >= 20 And Val(Strings.Left(fxv, 3)) < 29 Then
                        ' Same field positions as the Load functions, but the fields go through
                        ' gbk and are combined by gbg instead of gbj and gbf.
                        Dim ardate As String = gbk(Mid(fxv, 11 + 3, 8), 1, 8)
                        Dim d As String = gbk(Mid(fxv, 11 + 16, 8), 1, 8)
                        Dim sn As String = gbk(Mid(fxv, 11 + 29, 9), 1, 9)
                        LicenseValue = gbg(ardate, d, sn)
                    End If
                Case 16
                    If Val(Strings.Left(fxv, 3)) >= 30 And Val(Strings.Left(fxv, 3)) < 49 Then
                        Dim ardate As String = gbk(Mid(fxv, 11 + 3, 8), 1, 8)
                        Dim d As String = gbk(Mid(fxv, 11 + 16, 8), 1, 8)
                        Dim sn As String = gbk(Mid(fxv, 11 + 29, 9), 1, 9)
                        LicenseValue = gbg(ardate, d, sn)
                    End If
            End Select
            ReturnedValue = LicenseValue
        End If
        Return ReturnedValue

    End Function

#End Region

#Region " Functions To Save Last Registration "
    ''' <summary>
    ''' Copies three values from HKCU\Software\&lt;str_Translate_Refnames&gt; into lastreg.dll
    ''' beside the executable, one value per line. CreateSubKey opens the key, or creates it if it
    ''' is missing. If the registry step throws, the three strings stay unassigned and the file is
    ''' still written.
    ''' </summary>
    Private Sub SaveRegistryToFile()
        Dim REGSTR1, REGSTR2, LVLSTR As String
        Dim fso As New Scripting.FileSystemObject
        Dim FPath As String
        Try
            Dim reg As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\" & str_Translate_Refnames)
            REGSTR1 = reg.GetValue("FNASTEST")
            REGSTR2 = reg.GetValue("FNASDATA")
            LVLSTR = reg.GetValue("FNASMEMO")
        Catch

        End Try
        Try
            FPath = Application.StartupPath & "\lastreg.dll"

        Catch

        End Try
        If fso.FileExists(FPath) Then fso.DeleteFile(FPath)
        ' The arguments are overwrite = True and unicode = True, so the file is written as Unicode
        ' text. The delete on the line above already cleared any old copy.
        Dim ts As Scripting.TextStream = fso.CreateTextFile(FPath, True, True)
        ts.WriteLine(REGSTR1)
        ts.WriteLine(REGSTR2)
        ts.WriteLine(LVLSTR)
        ts.Close()
        fso = Nothing


    End Sub
    ''' <summary>
    ''' With fzq set, it writes lastregar.dll into drive:\AR_RATES and creates that folder first if
    ''' needed. Otherwise it writes lastregar.dll to the application's startup folder. The old file
    ''' is deleted and a three-line Unicode file is written from the three local strings.
    ''' </summary>
    Private Sub SaveUserLicenseFile()
        pgt("Starting save last registration AR_RATES")
        Dim REGSTR1, REGSTR2, LVLSTR As String
        Dim fso As New Scripting.FileSystemObject
        Dim FPath As String
        Try
            Try
                If fzq Then
                    If Not IO.Directory.Exists(Strings.Left(gaw, 1) & ":\AR_RATES") Then
                        Dim di As System.IO.DirectoryInfo = System.IO.Directory.CreateDirectory(Strings.Left(gaw, 1) & ":\AR_RATES")
                    End If
                    FPath = Strings.Left(gaw, 1) & ":\AR_RATES\lastregar.dll"
                Else
                    FPath = Application.StartupPath & "\lastregar.dll"
                End If
            Catch ex As Exception

            End Try
        Catch ex As Exception

        End Try

        If fso.FileExists(FPath) Then fso.DeleteFile(FPath)
        Dim ts As Scripting.TextStream = fso.CreateTextFile(FPath, True, True)
        ts.WriteLine(REGSTR1)
        ts.WriteLine(REGSTR2)
        ts.WriteLine(LVLSTR)
        ts.Close()
        fso = Nothing


    End Sub
    ''' <summary>
    ''' Same logic as SaveUserLicenseFile, writing lastregnc.dll. With fzq set, it still targets the
    ''' AR_RATES folder, not an NC_RATES folder.
    ''' </summary>
    Private Sub SaveSharedLicenseFile()
        pgt("Starting save last registration NC_RATES")
        Dim REGSTR1, REGSTR2, LVLSTR As String
        Dim fso As New Scripting.FileSystemObject
        Dim FPath As String
        Try
            Try
                If fzq Then
                    If Not IO.Directory.Exists(Strings.Left(gaw, 1) & ":\AR_RATES") Then
                        IO.Directory.CreateDirectory(Strings.Left(gaw, 1) & ":\AR_RATES")
                    End If
                    FPath = Strings.Left(gaw, 1) & ":\AR_RATES\lastregnc.dll"
                Else
                    FPath = Application.StartupPath & "\lastregnc.dll"
                End If
            Catch ex As Exception

            End Try
        Catch ex As Exception

        End Try
        If fso.FileExists(FPath) Then fso.DeleteFile(FPath)
        Dim ts As Scripting.TextStream = fso.CreateTextFile(FPath, True, True)
        ts.WriteLine(REGSTR1)
        ts.WriteLine(REGSTR2)
        ts.WriteLine(LVLSTR)
        ts.Close()
        fso = Nothing


    End Sub
    ''' <summary>
    ''' Same logic again, writing lastregna.dll, also into AR_RATES when fzq is set.
    ''' </summary>
    Private Sub SaveLocalLicenseFile()
        pgt("Starting save last registration NA_RATES")
        Dim REGSTR1, REGSTR2, LVLSTR As String
        Dim fso As New Scripting.FileSystemObject
        Dim FPath As String
        Try
            Try
                If fzq Then
                    If Not IO.Directory.Exists(Strings.Left(gaw, 1) & ":\AR_RATES") Then
                        Dim di As System.IO.DirectoryInfo = System.IO.Directory.CreateDirectory(Strings.Left(gaw, 1) & ":\AR_RATES")
                    End If
                    FPath = Strings.Left(gaw, 1) & ":\AR_RATES\lastregna.dll"
                Else
                    FPath = Application.StartupPath & "\lastregna.dll"
                End If
            Catch ex As Exception

            End Try
        Catch ex As Exception

        End Try
        If fso.FileExists(FPath) Then fso.DeleteFile(FPath)
        Dim ts As Scripting.TextStream = fso.CreateTextFile(FPath, True, True)
        ts.WriteLine(REGSTR1)
        ts.WriteLine(REGSTR2)
        ts.WriteLine(LVLSTR)
        ts.Close()
        fso = Nothing


    End Sub
#End Region

#Region "End State Files"
    ''' <summary>
    ''' Runs on the BackgroundWorker thread. ChkLastReg starts on its own thread whether or not the
    ''' product key verifies. The result of LoadAndVerifyProductKey only sets that thread's
    ''' priority: Highest on success, Lowest on failure.
    ''' </summary>
    Private Sub StartRegistrationCheck(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackgroundWorker1.DoWork

        If LoadAndVerifyProductKey(ReadProductKey()) Then
            TH_CheckLastRegistration = New System.Threading.Thread(AddressOf ChkLastReg)
            TH_CheckLastRegistration.Priority = ThreadPriority.Highest
            TH_CheckLastRegistration.Start()
        Else
            TH_CheckLastRegistration = New System.Threading.Thread(AddressOf ChkLastReg)
            TH_CheckLastRegistration.Priority = ThreadPriority.Lowest
            TH_CheckLastRegistration.Start()
        End If

    End Sub

    Private Sub DoNothing()
    End Sub

    ''' <summary>
    ''' End stops the whole process at once on the timer's tick. No form-closing events run and no
    ''' later code executes.
    ''' </summary>
    Private Sub ExitApplication(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmr_Exit.Tick
        End
    End Sub

    ''' <summary>
    ''' fzq must be set here, before the splash timer starts, because the Save subs read it to
    ''' choose their target folder.
    ''' </summary>
    Private Sub OnFormLoad(sender As Object, e As EventArgs) Handles MyBase.Load
        InitializeControlArrays(Me)
        fzq = StartWithFiles
        ' If TestIfSystemFilesBeforeStart returns True, a critical message is shown and the
        ' process ends before either timer runs.
        If TestIfSystemFilesBeforeStart() Then
            MsgBox("Error", MsgBoxStyle.Critical, "")
            End
        End If
        ' Keeps the exit timer from firing while the splash sequence runs.
        tmr_Exit.Enabled = False
        tmr_Splash.Start()
    End Sub

#End Region

End Class
End Namespace
