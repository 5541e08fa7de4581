' Checks and loads activation data stored in plain text files: the CheckSettings functions read a
' settings file, keep its first 54 characters in the shared field strSettings2013SMulti, and
' compare them with the key passed in. On a match they switch a fixed set of module flags
' (gblnInboundStat, gblnReportStat and others) on or off. The GetActKey functions read a general
' file, keep its first 54 characters, and use the two leading characters to choose whether and how
' fixed four-character slices are passed through GetChar and then GetKeyVal to build a key.
' Several methods share one FileSystemObject field, _fileSystem, which is created at the start of
' each method and cleared to Nothing after a file has been read.
Imports System.Data.SqlClient
Imports System.Drawing.Printing

Imports Microsoft.Office.Interop
Imports System.Net.Mail
Imports RemoteClass
Imports Scripting
Imports Support

Namespace WeldaTra
Partial Public Class frmSplash
    Inherits System.Windows.Forms.Form

#Region "Check Settings Combo Multi"

    ''' <summary>
    ''' Finds Settings.txt in the startup folder, or else in a special folder, and compares its
    ''' first 54 characters with GActKey. A match sets the module flags and returns True; anything
    ''' else returns False and leaves the flags unchanged.
    ''' </summary>
    Public Function CheckSettings2013Multi(GActKey As String) As Boolean
        Dim FsoActFolder As Folder
        Dim blnSubFolders As Boolean

        Try
            ' Any exception here is swallowed, so FsoActFolder can still be Nothing when the file
            ' checks below run.
            _fileSystem = New FileSystemObject
            FsoActFolder = _fileSystem.GetSpecialFolder(50)
        Catch ex As Exception

        End Try

        ' In VB a String compared with Nothing with = is also True for an empty string, so an
        ' empty cached value takes this branch too.
        If strSettings2013SMulti = Nothing Then

            ' The copy in the startup folder is read first; the special folder is checked only
            ' when that copy is absent.
            If Not IO.File.Exists(Application.StartupPath & "\Settings.txt") Then

                If _fileSystem.FileExists(FsoActFolder.ShortPath & "\Settings.txt") Then
                    Dim FsoActFile As TextStream = _fileSystem.OpenTextFile(FsoActFolder.ShortPath & "\Settings.txt", 1, False, Tristate.TristateUseDefault)
                    Dim objStreamReader As New System.IO.StreamReader(FsoActFolder.ShortPath & "\Settings.txt")
                    Dim strLine As String = ""
                    While objStreamReader.Peek <> -1
                        ' ReadLine drops the line breaks, so a key split over several lines is
                        ' joined into one string before it is cut to 54 characters.
                        strLine = strLine & objStreamReader.ReadLine
                    End While

                    ' Mid returns fewer characters when the text is shorter than 54, and an empty
                    ' string for an empty file, which later fails the Nothing check.
                    strSettings2013SMulti = Mid(strLine, 1, 54)
                    ' blnSubFolders is never assigned, so False is passed as the overwrite flag.
                    ' The target is absent at this point, and this copy makes later calls read the
                    ' startup folder file.
                    System.IO.File.Copy(FsoActFolder.ShortPath & "\Settings.txt", Application.StartupPath & "\Settings.txt", blnSubFolders)
                    objStreamReader.Close()
                    objStreamReader.Dispose()
                    _fileSystem = Nothing

                End If

                ' When neither file exists, strSettings2013SMulti keeps whatever value it held
                ' before this call.
                _fileSystem = Nothing
            Else
                Dim FsoFileSettings As TextStream = _fileSystem.OpenTextFile(Application.StartupPath & "\Settings.txt", 1, False, Tristate.TristateUseDefault)

                Dim objStreamReader As New System.IO.StreamReader(Application.StartupPath & "\Settings.txt")
                Dim strLine As String = ""
                While objStreamReader.Peek <> -1
                    strLine = strLine & objStreamReader.ReadLine
                End While

                strSettings2013SMulti = Mid(strLine, 1, 54)
                objStreamReader.Close()
                objStreamReader.Dispose()
                _fileSystem = Nothing
            End If

        Else
            ' The branch for an already cached value reads the files in the same way, so each call
            ' replaces the cached value whenever one of the files is found.
            If Not IO.File.Exists(Application.StartupPath & "\Settings.txt") Then

                If _fileSystem.FileExists(FsoActFolder.ShortPath & "\Settings.txt") Then
                    Dim FsoActFile As TextStream = _fileSystem.OpenTextFile(FsoActFolder.ShortPath & "\Settings.txt", 1, False, Tristate.TristateUseDefault)
                    Dim objStreamReader As New System.IO.StreamReader(FsoActFolder.ShortPath & "\Settings.txt")
                    Dim strLine As String = ""
                    While objStreamReader.Peek <> -1
                        strLine = strLine & objStreamReader.ReadLine
                    End While

                    System.IO.File.Copy(FsoActFolder.ShortPath & "\Settings.txt", Application.StartupPath & "\Settings.txt", blnSubFolders)

                    objStreamReader.Dispose()
                    strSettings2013SMulti = Mid(strLine, 1, 54)
                    _fileSystem = Nothing

                End If

            Else

                Dim FsoFileSettings As TextStream = _fileSystem.OpenTextFile(Application.StartupPath & "\Settings.txt", 1, False, Tristate.TristateUseDefault)
                Dim objStreamReader As New System.IO.StreamReader(Application.StartupPath & "\Settings.txt")
                Dim strLine As String = ""
                While objStreamReader.Peek <> -1
                    strLine = strLine & objStreamReader.ReadLine
                End While

                objStreamReader.Dispose()

                strSettings2013SMulti = Mid(strLine, 1, 54)
                _fileSystem = Nothing
            End If
        End If


        If strSettings2013SMulti = Nothing Then
            Return False
        Else

            ' The whole 54-character prefix must equal GActKey; a shorter file text can match only
            ' a key of the same shorter length.
            If Not strSettings2013SMulti = GActKey Then
                Return False
            Else

                ' With this key, inbound, outbound and module are enabled, while report, TAB and
                ' config stay disabled.
                gblnInboundStat = True
                gblnOutboundStat = True
                gblnReportStat = False
                gblnTABStat = False
                gblnConfigStat = False
                gblnModuleStat = True

                Return True
            End If
        End If
    End Function

    ''' <summary>
    ''' Reads Settings.txt from the root of the drive named by gCDriveProgFolderPath instead of the
    ''' startup folder, and writes the result into the same shared strSettings2013SMulti field as
    ''' the other CheckSettings functions.
    ''' </summary>
    Public Function CheckSettings2011_ComboMulti(GActKey As String) As Boolean
        Dim FsoActFolder As Folder

        Try
            _fileSystem = New FileSystemObject
            FsoActFolder = CType(CObj(gCDriveProgFolderPath & "\Common Files"), Folder)
        Catch ex As Exception

        End Try

        ' Only the first character of the program folder path is used. For example "C:\Program
        ' Files" gives "C:\Settings.txt".
        strSettings2011_ComboMulti = Strings.Left(gCDriveProgFolderPath & "\Common Files", 1) & ":\Settings.txt"

        If strSettings2013SMulti = Nothing Then

            If Not IO.File.Exists(strSettings2011_ComboMulti) Then

                ' A missing root file returns False at once, before the cached value or any flag
                ' is touched.
                Return False

            Else

                Dim objStreamReader As New System.IO.StreamReader(strSettings2011_ComboMulti)
                Dim strLine As String = ""
                While objStreamReader.Peek <> -1
                    strLine = strLine & objStreamReader.ReadLine
                End While

                strSettings2013SMulti = Mid(strLine, 1, 54)
            End If
        Else
            If Not IO.File.Exists(strSettings2011_ComboMulti) Then
                Return False

            Else

                Dim objStreamReader As New System.IO.StreamReader(strSettings2011_ComboMulti)
                Dim strLine As String = ""
                While objStreamReader.Peek <> -1
                    strLine = strLine & objStreamReader.ReadLine
                End While

                strSettings2013SMulti = Mid(strLine, 1, 54)
                objStreamReader.Close()
                objStreamReader = Nothing

            End If
        End If


        ' An empty file leaves an empty string here, which the Nothing comparison also treats as
        ' absent.
        If strSettings2013SMulti = Nothing Then
            Return False
        Else

            If Not strSettings2013SMulti = GActKey Then
                Return False
            Else

                ' This key enables the same flags as CheckSettings2013Multi: report, TAB and
                ' config stay off.
                gblnInboundStat = True
                gblnOutboundStat = True
                gblnReportStat = False
                gblnTABStat = False
                gblnConfigStat = False
                gblnModuleStat = True

                Return True
            End If
        End If
    End Function


    ''' <summary>
    ''' Uses the same drive-root lookup and shared cache as CheckSettings2011_ComboMulti and differs
    ''' only in the flags it sets on a match.
    ''' </summary>
    Public Function CheckSettings2012_ComboMulti(GActKey As String) As Boolean

        Dim FsoActFolder As Folder

        Try
            _fileSystem = New FileSystemObject
            FsoActFolder = CType(CObj(gCDriveProgFolderPath & "\Common Files"), Folder)
        Catch ex As Exception

        End Try

        strSettings2012_ComboMulti = Strings.Left(gCDriveProgFolderPath & "\Common Files", 1) & ":\Settings.txt"

        If strSettings2013SMulti = Nothing Then

            If Not IO.File.Exists(strSettings2012_ComboMulti) Then

                Return False

            Else

                Dim objStreamReader As New System.IO.StreamReader(strSettings2012_ComboMulti)
                Dim strLine As String = ""
                While objStreamReader.Peek <> -1
                    strLine = strLine & objStreamReader.ReadLine
                End While

                strSettings2013SMulti = Mid(strLine, 1, 54)
            End If
        Else
            If Not IO.File.Exists(strSettings2012_ComboMulti) Then
                Return False
            Else

                Dim objStreamReader As New System.IO.StreamReader(strSettings2012_ComboMulti)
                Dim strLine As String = ""
                While objStreamReader.Peek <> -1
                    strLine = strLine & objStreamReader.ReadLine
                End While

                strSettings2013SMulti = Mid(strLine, 1, 54)
                objStreamReader.Close()
                objStreamReader = Nothing

            End If
        End If


        If strSettings2013SMulti = Nothing Then
            Return False
        Else

            If Not strSettings2013SMulti = GActKey Then
                Return False
            Else

                gblnInboundStat = True
                gblnOutboundStat = True
                ' Unlike the 2011 variant, a match here also enables reports.
                gblnReportStat = True
                gblnTABStat = False
                gblnConfigStat = False
                gblnModuleStat = True

                Return True
            End If
        End If
    End Function


    ''' <summary>
    ''' Uses the same lookup again and, on a match, enables one flag more than the 2012 variant.
    ''' </summary>
    Public Function CheckSettings2013_ComboMulti(GActKey As String) As Boolean

        Dim FsoActFolder As Folder

        Try
            _fileSystem = New FileSystemObject
            FsoActFolder = CType(CObj(gCDriveProgFolderPath & "\Common Files"), Folder)
        Catch ex As Exception

        End Try

        strSettings2013_ComboMulti = Strings.Left(gCDriveProgFolderPath & "\Common Files", 1) & ":\Settings.txt"

        If strSettings2013SMulti = Nothing Then

            If Not IO.File.Exists(strSettings2013_ComboMulti) Then

                Return False

            Else

                Dim objStreamReader As New System.IO.StreamReader(strSettings2013_ComboMulti)
                Dim strLine As String = ""
                While objStreamReader.Peek <> -1
                    strLine = strLine & objStreamReader.ReadLine
                End While

                strSettings2013SMulti = Mid(strLine, 1, 54)
            End If
        Else
            If Not IO.File.Exists(strSettings2013_ComboMulti) Then
                Return False
            Else

                Dim objStreamReader As New System.IO.StreamReader(strSettings2013_ComboMulti)
                Dim strLine As String = ""
                While objStreamReader.Peek <> -1
                    strLine = strLine & objStreamReader.ReadLine
                End While

                strSettings2013SMulti = Mid(strLine, 1, 54)
                objStreamReader.Close()
                objStreamReader = Nothing

            End If
        End If


        If strSettings2013SMulti = Nothing Then
            Return False
        Else

            If Not strSettings2013SMulti = GActKey Then
                Return False
            Else

                gblnInboundStat = True
                gblnOutboundStat = True
                gblnReportStat = True
                ' TAB is enabled here as well; config stays False in every CheckSettings function.
                gblnTABStat = True
                gblnConfigStat = False
                gblnModuleStat = True

                Return True
            End If
        End If
    End Function

#End Region

#Region "Get Activation Key Combo Multi"

    ''' <summary>
    ''' Loads General.txt from the startup folder, or else from a special folder, and builds a key
    ''' from it. Returns Nothing when the leading number is outside the accepted range.
    ''' </summary>
    Public Function GetActKey2008Multi() As String

        Dim _ActKeySetup2008Multi As String = Nothing
        Dim FsoActFolder As Folder

        Try
            _fileSystem = New FileSystemObject
            FsoActFolder = _fileSystem.GetSpecialFolder(50)
        Catch ex As Exception

        End Try

        ' When neither location has the file, strGenSett2008Multi is not reassigned and the rest
        ' of the method works on its earlier value.
        If Not IO.File.Exists(Application.StartupPath & "\General.txt") Then

            If _fileSystem.FileExists(FsoActFolder.ShortPath & "\General.txt") Then
                Dim FsoActFile As TextStream = _fileSystem.OpenTextFile(FsoActFolder.ShortPath & "\General.txt", 1, False, Tristate.TristateUseDefault)
                Dim objStreamReader As New System.IO.StreamReader(FsoActFolder.ShortPath & "\General.txt")
                Dim strLine As String = ""
                While objStreamReader.Peek <> -1
                    strLine = strLine & objStreamReader.ReadLine
                End While

                ' The special folder file is copied into the startup folder so that later calls
                ' take the Else branch. The overwrite flag is False.
                System.IO.File.Copy(FsoActFolder.ShortPath & "\General.txt", Application.StartupPath & "\General.txt", False)
                objStreamReader.Close()
                objStreamReader.Dispose()
                _fileSystem = Nothing
                strGenSett2008Multi = Mid(strLine, 1, 54)

            End If

        Else

            Dim FsoGenFile As TextStream = _fileSystem.OpenTextFile(Application.StartupPath & "\General.txt", 1, False, Tristate.TristateUseDefault)
            Dim objStreamReader As New System.IO.StreamReader(Application.StartupPath & "\General.txt")
            Dim strLine As String = ""
            While objStreamReader.Peek <> -1
                strLine = strLine & objStreamReader.ReadLine
            End While

            objStreamReader.Close()
            objStreamReader.Dispose()
            _fileSystem = Nothing

            strGenSett2008Multi = Mid(strLine, 1, 54)
        End If

        ' The 54-character prefix is also kept in strEncrActKeySetup2008Multi, whether or not a
        ' key is derived from it below.
        strEncrActKeySetup2008Multi = Mid(strGenSett2008Multi, 1, 54)

        ' Val of the first two characters must lie between 41 and 90 inclusive. "57..." passes,
        ' while "3A..." gives 3 and a non-numeric start gives 0, and both fail.
        If Not Val(Strings.Left(strGenSett2008Multi, 2)) < 41 And Not Val(Strings.Left(strGenSett2008Multi, 2)) > 90 Then
            ' Mid is 1-based, so the slices taken here and below are characters 15-18, 21-24 and
            ' 27-30 of the stored text.
            Dim strCheckSum As String = GetChar(Mid(strGenSett2008Multi, 15, 4), 10, 90)
            Dim strAscCode As String = GetChar(Mid(strGenSett2008Multi, 21, 4), 10, 90)
            ' The second argument is the length of the current method's name, 18 for
            ' "GetActKey2008Multi", so renaming this method changes the value passed to GetChar.
            Dim strGetChar As String = GetChar(Mid(strGenSett2008Multi, 27, 4), New StackFrame().GetMethod().Name.Length, 90)

            _ActKeySetup2008Multi = GetKeyVal(strCheckSum, strAscCode, strGetChar)

        End If

        ' Nothing is returned whenever the range test fails.
        Return _ActKeySetup2008Multi

    End Function


    ''' <summary>
    ''' Works like GetActKey2008Multi, but uses GeneralSpeed.txt, a different special folder, a
    ''' different accepted range and a fixed second argument for the third slice.
    ''' </summary>
    Public Function GetActKey2009Multi() As String

        Dim _ActKeySetup2009Multi As String = Nothing
        Dim FsoActFolder As Folder

        Try
            _fileSystem = New FileSystemObject
            FsoActFolder = _fileSystem.GetSpecialFolder(80)
        Catch ex As Exception

        End Try

        ' The startup folder check uses the FileSystemObject here rather than IO.File.Exists.
        If Not _fileSystem.FileExists(Application.StartupPath & "\GeneralSpeed.txt") Then

            If _fileSystem.FileExists(FsoActFolder.ShortPath & "\GeneralSpeed.txt") Then
                Dim FsoActFile As TextStream = _fileSystem.OpenTextFile(FsoActFolder.ShortPath & "\GeneralSpeed.txt", 1, False, Tristate.TristateUseDefault)
                Dim objStreamReader As New System.IO.StreamReader(FsoActFolder.ShortPath & "\GeneralSpeed.txt")
                Dim strLine As String = ""
                While objStreamReader.Peek <> -1
                    strLine = strLine & objStreamReader.ReadLine
                End While

                System.IO.File.Copy(FsoActFolder.ShortPath & "\GeneralSpeed.txt", Application.StartupPath & "\GeneralSpeed.txt", False)
                _fileSystem = Nothing
                objStreamReader.Close()
                objStreamReader.Dispose()

                strGenSett2009Multi = Mid(strLine, 1, 54)

            End If

        Else

            Dim FsoFile As TextStream = _fileSystem.OpenTextFile(Application.StartupPath & "\GeneralSpeed.txt", 1, False, Tristate.TristateUseDefault)
            Dim objStreamReader As New System.IO.StreamReader(Application.StartupPath & "\GeneralSpeed.txt")
            Dim strLine As String = ""
            While objStreamReader.Peek <> -1
                strLine = strLine & objStreamReader.ReadLine
            End While
            _fileSystem = Nothing
            objStreamReader.Close()
            objStreamReader.Dispose()

            strGenSett2009Multi = Mid(strLine, 1, 54)
        End If

        strEncrActKeySetup2009Multi = Mid(strGenSett2009Multi, 1, 54)

        ' The accepted range is 12 to 89: 90 itself fails because the upper test is a strict
        ' less-than.
        If Not Val(Strings.Left(strGenSett2009Multi, 2)) < 12 And Val(Strings.Left(strGenSett2009Multi, 2)) < 90 Then
            Dim strCheckSum As String = GetChar(Mid(strGenSett2009Multi, 15, 4), 10, 90)
            Dim strAscCode As String = GetChar(Mid(strGenSett2009Multi, 21, 4), 10, 90)
            ' A literal 1 is passed where the 2008 version uses the length of the method name.
            Dim strGetChar As String = GetChar(Mid(strGenSett2009Multi, 27, 4), 1, 90)

            _ActKeySetup2009Multi = GetKeyVal(strCheckSum, strAscCode, strGetChar)

        End If

        Return _ActKeySetup2009Multi

    End Function


    ''' <summary>
    ''' Reads General2010.txt in the same way and derives a key through one of two bands of the
    ''' leading number, each with its own GetChar arguments.
    ''' </summary>
    Public Function GetActKey2010Multi() As String

        Dim _ActKeySetup2010Multi As String = Nothing
        Dim FsoActFolder As Folder

        Try
            _fileSystem = New FileSystemObject
            FsoActFolder = _fileSystem.GetSpecialFolder(100)
        Catch ex As Exception

        End Try

        If Not IO.File.Exists(Application.StartupPath & "\General2010.txt") Then

            If _fileSystem.FileExists(FsoActFolder.ShortPath & "\General2010.txt") Then
                Dim FsoActFile As TextStream = _fileSystem.OpenTextFile(FsoActFolder.ShortPath & "\General2010.txt", 1, False, Tristate.TristateUseDefault)
                Dim objStreamReader As New System.IO.StreamReader(FsoActFolder.ShortPath & "\General2010.txt")
                Dim strLine As String = ""
                While objStreamReader.Peek <> -1
                    strLine = strLine & objStreamReader.ReadLine
                End While
                _fileSystem = Nothing
                objStreamReader.Close()
                objStreamReader.Dispose()

                strGenSett2010Multi = Mid(strLine, 1, 54)

                ' Here the file is copied only after the reader has been closed and the text has
                ' been stored.
                System.IO.File.Copy(FsoActFolder.ShortPath & "\General2010.txt", Application.StartupPath & "\General2010.txt", False)
            End If
        Else

            Dim FsoFile As TextStream = _fileSystem.OpenTextFile(Application.StartupPath & "\General2010.txt", 1, False, Tristate.TristateUseDefault)
            Dim objStreamReader As New System.IO.StreamReader(Application.StartupPath & "\General2010.txt")
            Dim strLine As String = ""
            While objStreamReader.Peek <> -1
                strLine = strLine & objStreamReader.ReadLine
            End While
            _fileSystem = Nothing
            objStreamReader.Close()
            objStreamReader.Dispose()

            strGenSett2010Multi = Mid(strLine, 1, 54)
        End If

        strEncrActKeySetup2010Multi = Mid(strGenSett2010Multi, 1, 54)

        ' The first band covers 9 to 52 and uses different arguments for each of the three slices.
        If Not Val(Strings.Left(strGenSett2010Multi, 2)) < 9 And Val(Strings.Left(strGenSett2010Multi, 2)) < 53 Then
            Dim strCheckSum As String = GetChar(Mid(strGenSett2010Multi, 15, 4), 10, 30)
            Dim strAscCode As String = GetChar(Mid(strGenSett2010Multi, 21, 4), 40, 25)
            Dim strGetChar As String = GetChar(Mid(strGenSett2010Multi, 27, 4), 3, 75)

            _ActKeySetup2010Multi = GetKeyVal(strCheckSum, strAscCode, strGetChar)
        ElseIf Not Val(Strings.Left(strGenSett2010Multi, 2)) < 54 And Val(Strings.Left(strGenSett2010Multi, 2)) < 100 Then
            Dim strCheckSum As String = GetChar(Mid(strGenSett2010Multi, 15, 4), 10, 90)
            Dim strAscCode As String = GetChar(Mid(strGenSett2010Multi, 21, 4), 10, 90)
            Dim strGetChar As String = GetChar(Mid(strGenSett2010Multi, 27, 4), 1, 90)

            _ActKeySetup2010Multi = GetKeyVal(strCheckSum, strAscCode, strGetChar)
        End If


        ' The result stays Nothing when the leading number is below 9, equal to 53 or at least
        ' 100.
        Return _ActKeySetup2010Multi

    End Function

#End Region

End Class
End Namespace
