' Checks a typed activation key against a key stored in one of five XML files, each of which may
' sit in the application's startup folder or the Windows system folder. Every check runs the same
' way. It finds the file, joins its lines, and caches the first 40 characters in
' AppState.frmDBName. It then compares that value with GActKey and, on a match, sets one or more
' AppState.GADL* flags, with later checks setting more flags. The field _fileSystem is shared by
' all five checks, and each one sets it to Nothing after reading a file.
Imports System.Data.SqlClient
Imports System.IO
Imports Microsoft.Win32
Imports System.Security.AccessControl
Imports System.Security.Permissions
Imports DBServiceTax.cls_User
Imports Support
#Disable Warning BC42016
#Disable Warning BC42016
#Disable Warning BC42016
#Disable Warning BC42016
#Disable Warning BC42016
#Disable Warning BC42016
#Disable Warning BC42016
#Disable Warning BC42016
#Disable Warning BC42016

Namespace WeldaTra
Partial Public Class frmSplash
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the key from WSFConfig.xml and returns True only when it matches GActKey exactly, in
    ''' which case it also sets AppState.GADL. Unlike the other four checks, it does not create its
    ''' own FileSystemObject and uses whatever instance _fileSystem already holds, so that field
    ''' must hold an instance when this runs.
    ''' </summary>
    Function CheckSettings2008Multi(ByVal GActKey As String) As Boolean
        ' This is resolved to the Windows system folder, and its ShortPath (the 8.3 form of the
        ' path) is the fallback location for the config file.
        Dim FolderSpec As Scripting.Folder
        Dim FSRead As System.IO.StreamReader
        ' The string starts as Nothing. If the file has no lines, the loop below leaves it
        ' Nothing, Mid returns an empty string, and the comparison at the end then fails.
        Dim frmDBString As String

        ' Any error while finding the system folder is swallowed here, and FolderSpec keeps
        ' whatever it held before.
        Try
            FolderSpec = _fileSystem.GetSpecialFolder(Scripting.SpecialFolderConst.SystemFolder)
        Catch ex As Exception
        End Try

        ' This branch runs when no key has been cached yet in this session. If the file is found
        ' in neither folder, frmDBName stays empty and the method returns False.
        If AppState.frmDBName = vbNullString Then
            ' The copy in the startup folder is preferred, and the system folder is only checked
            ' when it is absent.
            If Not File.Exists(Application.StartupPath & "\WSFConfig.xml") Then
                If _fileSystem.FileExists(FolderSpec.ShortPath & "\WSFConfig.xml") Then

                    _fileSystem.OpenTextFile(FolderSpec.ShortPath & "\WSFConfig.xml", Scripting.IOMode.ForReading, False)
                    FSRead = New System.IO.StreamReader(FolderSpec.ShortPath & "\WSFConfig.xml")
                    ' ReadLine strips the line terminators, so the lines are joined with no
                    ' separator. For example, lines "ABC" and "DEF" produce "ABCDEF".
                    Do Until FSRead.Peek = -1
                        frmDBString = frmDBString & FSRead.ReadLine
                    Loop
                    ' The system-folder file is copied into the startup folder, overwriting any
                    ' file there, so later calls take the startup-folder branch.
                    File.Copy(FolderSpec.ShortPath & "\WSFConfig.xml", Application.StartupPath & "\WSFConfig.xml", True)
                    ' The shared FileSystemObject is released here, so the next check that needs
                    ' one has to create it again.
                    _fileSystem = Nothing
                    FSRead.Close()
                    FSRead.Dispose()

                    ' Only the first 40 characters of the joined text are kept. A 55-character
                    ' result is cut to characters 1 to 40, and a 12-character result is kept
                    ' whole.
                    AppState.frmDBName = Mid(frmDBString, 1, 40)

                End If
            Else
                ' The startup-folder file is read in the same way, with no copy needed.
                _fileSystem.OpenTextFile(Application.StartupPath & "\WSFConfig.xml", Scripting.IOMode.ForReading, False)
                FSRead = New System.IO.StreamReader(Application.StartupPath & "\WSFConfig.xml")
                Do Until FSRead.Peek = -1
                    frmDBString = frmDBString & FSRead.ReadLine
                Loop

                _fileSystem = Nothing
                FSRead.Close()
                FSRead.Dispose()


                AppState.frmDBName = Mid(frmDBString, 1, 40)

            End If
        Else
            ' When a key is already cached, the file is read again and the cached value is
            ' overwritten. If neither folder has the file, the earlier cached value is kept and
            ' compared below as it is.
            If Not File.Exists(Application.StartupPath & "\WSFConfig.xml") Then
                If _fileSystem.FileExists(FolderSpec.ShortPath & "\WSFConfig.xml") Then

                    Dim fsTo As Scripting.TextStream
                    fsTo = _fileSystem.OpenTextFile(FolderSpec.ShortPath & "\WSFConfig.xml", Scripting.IOMode.ForReading, False)
                    FSRead = New System.IO.StreamReader(FolderSpec.ShortPath & "\WSFConfig.xml")
                    Do Until FSRead.Peek = -1
                        frmDBString = frmDBString & FSRead.ReadLine
                    Loop
                    ' Here the copy runs before the cached value is replaced, which is the reverse
                    ' of the order in the first branch. The value that ends up cached is the same
                    ' either way.
                    File.Copy(FolderSpec.ShortPath & "\WSFConfig.xml", Application.StartupPath & "\WSFConfig.xml", True)
                    AppState.frmDBName = Mid(frmDBString, 1, 40)
                    _fileSystem = Nothing
                    FSRead.Close()
                    FSRead.Dispose()
                End If
            Else
                _fileSystem.OpenTextFile(Application.StartupPath & "\WSFConfig.xml", Scripting.IOMode.ForReading, False)
                FSRead = New System.IO.StreamReader(Application.StartupPath & "\WSFConfig.xml")
                Do Until FSRead.Peek = -1
                    frmDBString = frmDBString & FSRead.ReadLine
                Loop
                AppState.frmDBName = Mid(frmDBString, 1, 40)
                _fileSystem = Nothing
                FSRead.Close()
                FSRead.Dispose()
            End If
        End If

        ' An empty cached value always fails the check, even if GActKey is also empty.
        If AppState.frmDBName = vbNullString Then
            CheckSettings2008Multi = False
        ElseIf Not AppState.frmDBName = GActKey Then
            CheckSettings2008Multi = False
        Else
            ' The flag is only ever set to True here and is never cleared, so a failed check
            ' leaves any flag set earlier unchanged.
            AppState.GADL = True
            CheckSettings2008Multi = True
        End If

    End Function

    ''' <summary>
    ''' This is the same check as the 2008 one but for WTAConfig1.xml, and a match sets
    ''' AppState.GADLWTA.
    ''' </summary>
    Function CheckSettings2009Multi(ByVal GActKey As String) As Boolean
        Dim FolderSpec As Scripting.Folder
        Dim FSRead As System.IO.StreamReader
        Dim frmDBString As String


        Try
            ' A new FileSystemObject is created at the start, because an earlier check may have
            ' set _fileSystem to Nothing.
            _fileSystem = New Scripting.FileSystemObject
            FolderSpec = _fileSystem.GetSpecialFolder(Scripting.SpecialFolderConst.SystemFolder)
        Catch ex As Exception
        End Try

        If AppState.frmDBName = vbNullString Then
            ' The lookup order is the same: the startup folder first, then the system folder's
            ' short path.
            If Not File.Exists(Application.StartupPath & "\WTAConfig1.xml") Then
                If _fileSystem.FileExists(FolderSpec.ShortPath & "\WTAConfig1.xml") Then

                    Dim fsTo As Scripting.TextStream
                    fsTo = _fileSystem.OpenTextFile(FolderSpec.ShortPath & "\WTAConfig1.xml", Scripting.IOMode.ForReading, False)
                    FSRead = New System.IO.StreamReader(FolderSpec.ShortPath & "\WTAConfig1.xml")
                    Do Until FSRead.Peek = -1
                        frmDBString = frmDBString & FSRead.ReadLine
                    Loop
                    ' The file is copied back to the startup folder before the cached value is set
                    ' from the text that was read.
                    File.Copy(FolderSpec.ShortPath & "\WTAConfig1.xml", Application.StartupPath & "\WTAConfig1.xml", True)
                    FSRead.Dispose()
                    _fileSystem = Nothing
                    AppState.frmDBName = Mid(frmDBString, 1, 40)

                End If
                ' The shared object is cleared whether or not the fallback file existed.
                _fileSystem = Nothing
            Else
                _fileSystem.OpenTextFile(Application.StartupPath & "\WTAConfig1.xml", Scripting.IOMode.ForReading, False)
                FSRead = New System.IO.StreamReader(Application.StartupPath & "\WTAConfig1.xml")
                Do Until FSRead.Peek = -1
                    frmDBString = frmDBString & FSRead.ReadLine
                Loop
                FSRead.Dispose()
                _fileSystem = Nothing
                AppState.frmDBName = Mid(frmDBString, 1, 40)


            End If
        Else
            ' A key is already cached here. The file is read again and overwrites the key, but if
            ' neither folder has the file, the old key remains.
            If Not File.Exists(Application.StartupPath & "\WTAConfig1.xml") Then
                If _fileSystem.FileExists(FolderSpec.ShortPath & "\WTAConfig1.xml") Then

                    _fileSystem.OpenTextFile(FolderSpec.ShortPath & "\WTAConfig1.xml", Scripting.IOMode.ForReading, False)
                    FSRead = New System.IO.StreamReader(FolderSpec.ShortPath & "\WTAConfig1.xml")
                    Do Until FSRead.Peek = -1
                        frmDBString = frmDBString & FSRead.ReadLine
                    Loop
                    File.Copy(FolderSpec.ShortPath & "\WTAConfig1.xml", Application.StartupPath & "\WTAConfig1.xml", True)
                    FSRead.Dispose()
                    AppState.frmDBName = Mid(frmDBString, 1, 40)
                    _fileSystem = Nothing

                End If

            Else
                Dim fsTo As Scripting.TextStream
                fsTo = _fileSystem.OpenTextFile(Application.StartupPath & "\WTAConfig1.xml", Scripting.IOMode.ForReading, False)
                FSRead = New System.IO.StreamReader(Application.StartupPath & "\WTAConfig1.xml")
                Do Until FSRead.Peek = -1
                    frmDBString = frmDBString & FSRead.ReadLine
                Loop
                FSRead.Dispose()
                AppState.frmDBName = Mid(frmDBString, 1, 40)
                _fileSystem = Nothing
            End If
        End If

        ' An empty key gives False. Otherwise the result depends on an exact match with the
        ' 40-character value.
        If AppState.frmDBName = vbNullString Then
            CheckSettings2009Multi = False
        ElseIf Not AppState.frmDBName = GActKey Then
            CheckSettings2009Multi = False
        Else
            ' On a match only this one flag is set.
            AppState.GADLWTA = True
            CheckSettings2009Multi = True
        End If

    End Function

    ''' <summary>
    ''' This is the check for europrofit.xml. A match sets both AppState.GADLBLL and
    ''' AppState.GADLWTA.
    ''' </summary>
    Function CheckSettings2010Multi(ByVal GActKey As String) As Boolean
        Dim FolderSpec As Scripting.Folder
        Dim FSRead As System.IO.StreamReader
        Dim frmDBString As String


        Try
            _fileSystem = New Scripting.FileSystemObject
            FolderSpec = _fileSystem.GetSpecialFolder(Scripting.SpecialFolderConst.SystemFolder)
        Catch ex As Exception

        End Try

        If AppState.frmDBName = vbNullString Then
            ' The startup folder is checked first, and the system folder is used if the file is
            ' not there.
            If Not File.Exists(Application.StartupPath & "\europrofit.xml") Then
                If _fileSystem.FileExists(FolderSpec.ShortPath & "\europrofit.xml") Then

                    Dim fsTo As Scripting.TextStream
                    fsTo = _fileSystem.OpenTextFile(FolderSpec.ShortPath & "\europrofit.xml", Scripting.IOMode.ForReading, False)
                    FSRead = New System.IO.StreamReader(FolderSpec.ShortPath & "\europrofit.xml")
                    Do Until FSRead.Peek = -1
                        frmDBString = frmDBString & FSRead.ReadLine
                    Loop
                    ' In this branch the key is cached before the file is copied back. If the copy
                    ' throws, frmDBName is already updated.
                    AppState.frmDBName = Mid(frmDBString, 1, 40)
                    File.Copy(FolderSpec.ShortPath & "\europrofit.xml", Application.StartupPath & "\europrofit.xml", True)
                    FSRead.Close()
                    FSRead.Dispose()
                    _fileSystem = Nothing
                End If
                ' The shared object is released even when neither folder had the file.
                _fileSystem = Nothing
            Else
                Dim fsTo As Scripting.TextStream
                fsTo = _fileSystem.OpenTextFile(Application.StartupPath & "\europrofit.xml", Scripting.IOMode.ForReading, False)
                FSRead = New System.IO.StreamReader(Application.StartupPath & "\europrofit.xml")
                Do Until FSRead.Peek = -1
                    frmDBString = frmDBString & FSRead.ReadLine
                Loop
                AppState.frmDBName = Mid(frmDBString, 1, 40)
                FSRead.Close()
                FSRead.Dispose()
                _fileSystem = Nothing
            End If
        Else
            ' When a key is already cached, a file found here replaces it, and if no file is found
            ' the old key is kept.
            If Not File.Exists(Application.StartupPath & "\europrofit.xml") Then
                If _fileSystem.FileExists(FolderSpec.ShortPath & "\europrofit.xml") Then

                    _fileSystem.OpenTextFile(FolderSpec.ShortPath & "\europrofit.xml", Scripting.IOMode.ForReading, False)
                    FSRead = New System.IO.StreamReader(FolderSpec.ShortPath & "\europrofit.xml")
                    Do Until FSRead.Peek = -1
                        frmDBString = frmDBString & FSRead.ReadLine
                    Loop
                    File.Copy(FolderSpec.ShortPath & "\europrofit.xml", Application.StartupPath & "\europrofit.xml", True)
                    FSRead.Dispose()
                    AppState.frmDBName = Mid(frmDBString, 1, 40)
                    _fileSystem = Nothing
                End If
            Else
                Dim fsTo As Scripting.TextStream
                fsTo = _fileSystem.OpenTextFile(Application.StartupPath & "\europrofit.xml", Scripting.IOMode.ForReading, False)
                FSRead = New System.IO.StreamReader(Application.StartupPath & "\europrofit.xml")
                Do Until FSRead.Peek = -1
                    frmDBString = frmDBString & FSRead.ReadLine
                Loop
                FSRead.Dispose()
                AppState.frmDBName = Mid(frmDBString, 1, 40)
                _fileSystem = Nothing
            End If
        End If

        ' The result is decided the same way as in the other checks: an empty value or a mismatch
        ' returns False.
        If AppState.frmDBName = vbNullString Then
            CheckSettings2010Multi = False
        ElseIf Not AppState.frmDBName = GActKey Then
            CheckSettings2010Multi = False
        Else
            ' A match here sets two flags, GADLBLL and GADLWTA. GADL is not touched.
            AppState.GADLBLL = True
            AppState.GADLWTA = True
            CheckSettings2010Multi = True
        End If

    End Function
    ''' <summary>
    ''' Reads the 2011 key from brasatia.xml, with the same lookup order, 40-character key and
    ''' copy-back as the other checks.
    ''' </summary>
    Function CheckSettings2011Multi(ByVal GActKey As String) As Boolean
        ' The same local layout is used as in the other checks: the folder, the reader, and the
        ' text that is built up.
        Dim FolderSpec As Scripting.Folder
        Dim FSRead As System.IO.StreamReader
        Dim frmDBString As String


        Try
            ' The FileSystemObject is created again, for the same reason as in the other checks.
            _fileSystem = New Scripting.FileSystemObject
            FolderSpec = _fileSystem.GetSpecialFolder(Scripting.SpecialFolderConst.SystemFolder)
        Catch ex As Exception
        End Try

        ' With no key cached, an empty result is left when neither folder has brasatia.xml, and
        ' the check then returns False.
        If AppState.frmDBName = vbNullString Then
            If Not File.Exists(Application.StartupPath & "\brasatia.xml") Then
                If _fileSystem.FileExists(FolderSpec.ShortPath & "\brasatia.xml") Then

                    Dim fsTo As Scripting.TextStream
                    fsTo = _fileSystem.OpenTextFile(FolderSpec.ShortPath & "\brasatia.xml", Scripting.IOMode.ForReading, False)
                    FSRead = New System.IO.StreamReader(FolderSpec.ShortPath & "\brasatia.xml")
                    Do Until FSRead.Peek = -1
                        frmDBString = frmDBString & FSRead.ReadLine
                    Loop
                    ' The cached key is the first 40 characters of all the lines joined together,
                    ' and it is set before the copy-back.
                    AppState.frmDBName = Mid(frmDBString, 1, 40)
                    File.Copy(FolderSpec.ShortPath & "\brasatia.xml", Application.StartupPath & "\brasatia.xml", True)
                    FSRead.Close()
                    FSRead.Dispose()
                    _fileSystem = Nothing
                End If
                _fileSystem = Nothing
            Else
                Dim fsTo As Scripting.TextStream
                fsTo = _fileSystem.OpenTextFile(Application.StartupPath & "\brasatia.xml", Scripting.IOMode.ForReading, False)
                FSRead = New System.IO.StreamReader(Application.StartupPath & "\brasatia.xml")
                Do Until FSRead.Peek = -1
                    frmDBString = frmDBString & FSRead.ReadLine
                Loop
                AppState.frmDBName = Mid(frmDBString, 1, 40)
                FSRead.Close()
                FSRead.Dispose()
                _fileSystem = Nothing
            End If
        Else
            ' With a key already cached, reading the file again overwrites it, and an old key
            ' survives only if both locations lack the file.
            If Not File.Exists(Application.StartupPath & "\brasatia.xml") Then
                If _fileSystem.FileExists(FolderSpec.ShortPath & "\brasatia.xml") Then

                    Dim fsTo As Scripting.TextStream
                    fsTo = _fileSystem.OpenTextFile(FolderSpec.ShortPath & "\brasatia.xml", Scripting.IOMode.ForReading, False)
                    FSRead = New System.IO.StreamReader(FolderSpec.ShortPath & "\brasatia.xml")
                    Do Until FSRead.Peek = -1
                        frmDBString = frmDBString & FSRead.ReadLine
                    Loop
                    File.Copy(FolderSpec.ShortPath & "\brasatia.xml", Application.StartupPath & "\brasatia.xml", True)
                    FSRead.Dispose()
                    AppState.frmDBName = Mid(frmDBString, 1, 40)
                    _fileSystem = Nothing
                End If
            Else
                _fileSystem.OpenTextFile(Application.StartupPath & "\brasatia.xml", Scripting.IOMode.ForReading, False)
                FSRead = New System.IO.StreamReader(Application.StartupPath & "\brasatia.xml")
                Do Until FSRead.Peek = -1
                    frmDBString = frmDBString & FSRead.ReadLine
                Loop
                FSRead.Dispose()
                AppState.frmDBName = Mid(frmDBString, 1, 40)
                _fileSystem = Nothing
            End If
        End If

        ' An empty value or any difference from GActKey gives False and leaves all flags
        ' unchanged.
        If AppState.frmDBName = vbNullString Then
            CheckSettings2011Multi = False
        ElseIf Not AppState.frmDBName = GActKey Then
            CheckSettings2011Multi = False
        Else
            ' A match sets three flags: GADLWOEX, GADLBLL and GADLWTA.
            AppState.GADLWOEX = True
            AppState.GADLBLL = True
            AppState.GADLWTA = True
            CheckSettings2011Multi = True
        End If

    End Function
    ''' <summary>
    ''' This is the check for utopix.xml. It follows the same lookup and truncation, and on a match
    ''' it sets the widest set of flags of the five checks.
    ''' </summary>
    Function CheckSettings2012Multi(ByVal GActKey As String) As Boolean
        Dim FolderSpec As Scripting.Folder
        Dim FSRead As System.IO.StreamReader
        Dim frmDBString As String


        Try
            ' A fresh instance is made here, because the other checks set the field to Nothing
            ' after use.
            _fileSystem = New Scripting.FileSystemObject
            FolderSpec = _fileSystem.GetSpecialFolder(Scripting.SpecialFolderConst.SystemFolder)
        Catch ex As Exception
        End Try

        If AppState.frmDBName = vbNullString Then
            ' The startup-folder copy is preferred. The system-folder copy is read only when the
            ' startup one is missing, and it is then copied into the startup folder.
            If Not File.Exists(Application.StartupPath & "\utopix.xml") Then
                If _fileSystem.FileExists(FolderSpec.ShortPath & "\utopix.xml") Then

                    _fileSystem.OpenTextFile(FolderSpec.ShortPath & "\utopix.xml", Scripting.IOMode.ForReading, False)
                    FSRead = New System.IO.StreamReader(FolderSpec.ShortPath & "\utopix.xml")
                    Do Until FSRead.Peek = -1
                        frmDBString = frmDBString & FSRead.ReadLine
                    Loop
                    ' As in the 2010 and 2011 checks, the key is cached before File.Copy in this
                    ' branch.
                    AppState.frmDBName = Mid(frmDBString, 1, 40)
                    File.Copy(FolderSpec.ShortPath & "\utopix.xml", Application.StartupPath & "\utopix.xml", True)
                    FSRead.Close()
                    FSRead.Dispose()
                    _fileSystem = Nothing
                End If
                _fileSystem = Nothing
            Else
                Dim fsTo As Scripting.TextStream
                fsTo = _fileSystem.OpenTextFile(Application.StartupPath & "\utopix.xml", Scripting.IOMode.ForReading, False)
                FSRead = New System.IO.StreamReader(Application.StartupPath & "\utopix.xml")
                Do Until FSRead.Peek = -1
                    frmDBString = frmDBString & FSRead.ReadLine
                Loop
                AppState.frmDBName = Mid(frmDBString, 1, 40)
                FSRead.Close()
                FSRead.Dispose()
                _fileSystem = Nothing
            End If
        Else
            ' When a key is already cached, the file is read again and the key overwritten. If
            ' neither folder has the file, the cached value is compared unchanged.
            If Not File.Exists(Application.StartupPath & "\utopix.xml") Then
                If _fileSystem.FileExists(FolderSpec.ShortPath & "\utopix.xml") Then

                    Dim fsTo As Scripting.TextStream
                    fsTo = _fileSystem.OpenTextFile(FolderSpec.ShortPath & "\utopix.xml", Scripting.IOMode.ForReading, False)
                    FSRead = New System.IO.StreamReader(FolderSpec.ShortPath & "\utopix.xml")
                    Do Until FSRead.Peek = -1
                        frmDBString = frmDBString & FSRead.ReadLine
                    Loop
                    ' The overwrite flag True lets the copy replace an existing file of the same
                    ' name in the startup folder.
                    File.Copy(FolderSpec.ShortPath & "\utopix.xml", Application.StartupPath & "\utopix.xml", True)
                    FSRead.Dispose()
                    AppState.frmDBName = Mid(frmDBString, 1, 40)
                    _fileSystem = Nothing

                End If

            Else
                _fileSystem.OpenTextFile(Application.StartupPath & "\utopix.xml", Scripting.IOMode.ForReading, False)
                FSRead = New System.IO.StreamReader(Application.StartupPath & "\utopix.xml")
                Do Until FSRead.Peek = -1
                    frmDBString = frmDBString & FSRead.ReadLine
                Loop
                FSRead.Dispose()
                AppState.frmDBName = Mid(frmDBString, 1, 40)
                _fileSystem = Nothing
            End If
        End If

        ' The final decision is the same as in the other checks: an empty key or any mismatch
        ' returns False.
        If AppState.frmDBName = vbNullString Then
            CheckSettings2012Multi = False
        ElseIf Not AppState.frmDBName = GActKey Then
            CheckSettings2012Multi = False
        Else
            ' A match sets four flags: GADLWSF2008, GADLWOEX, GADLBLL and GADLWTA. GADL itself is
            ' not set by this check.
            AppState.GADLWSF2008 = True
            AppState.GADLWOEX = True
            AppState.GADLBLL = True
            AppState.GADLWTA = True
            CheckSettings2012Multi = True
        End If

    End Function
End Class
End Namespace
