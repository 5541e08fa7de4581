Imports System.IO
Imports System.Xml
Imports Microsoft.Win32
Imports System.DirectoryServices
Imports System.Security.Cryptography
Imports Support

Namespace WeldaTra
Partial Public Class frmSplash
    Inherits Form

#Region "UTILITY FUNCTIONS"

#Region "Activation Functions"

    ''' <summary>
    ''' getActKey2011
    ''' </summary>
    Public Function GetActKey2011Multi() As String

        Dim GetActKeyLocal As String
        Dim outerPhone As String
        Dim devVal As String
        Dim Folder As Scripting.Folder
        Try
            _fileSystem = New Scripting.FileSystemObject
            ' ShortPath is the 8.3 form of the system folder path. All system folder key paths are
            ' built from it.
            Folder = _fileSystem.GetSpecialFolder(Scripting.SpecialFolderConst.SystemFolder)
        Catch ex As Exception

        End Try
        Dim sr As StreamReader
        Dim s As String = ""
        ' The key file in the install folder wins. The system folder copy is read only when no
        ' install folder copy exists.
        If Not File.Exists(Application.StartupPath & "\KpApUic.spt") Then
            If _fileSystem.FileExists(Folder.ShortPath & "\KpApUic.spt") Then
                Dim keyStream As Scripting.TextStream = _fileSystem.OpenTextFile(Folder.ShortPath & "\KpApUic.spt", Scripting.IOMode.ForReading, False, Scripting.Tristate.TristateUseDefault)
                sr = New StreamReader(Folder.ShortPath & "\KpApUic.spt")
                ' Lines are joined with no separator, so every Mid position in msg counts straight
                ' across line breaks.
                Do While sr.Peek <> -1
                    s = s & sr.ReadLine
                Loop
                _fileSystem = Nothing
                sr.Close()
                sr.Dispose()
                ' msg keeps 60 characters starting at the third. Start and length differ per year
                ' and per source branch.
                AppState.msg = Mid(s, 3, 60)
                ' The system folder key is copied into the install folder, so later runs take the
                ' Else branch instead.
                File.Copy(Folder.ShortPath & "\KpApUic.spt", Application.StartupPath & "\KpApUic.spt", True)
            End If
        Else
            ' The install folder key is opened here, but its content is read through the
            ' StreamReader below.
            _fileSystem.OpenTextFile(Application.StartupPath & "\KpApUic.spt", Scripting.IOMode.ForReading, False, Scripting.Tristate.TristateUseDefault)
            sr = New StreamReader(Application.StartupPath & "\KpApUic.spt")
            Do While sr.Peek <> -1
                s = s & sr.ReadLine
            Loop
            _fileSystem = Nothing
            sr.Close()
            sr.Dispose()
            ' In the install folder branch, msg keeps the first 60 characters of the file.
            AppState.msg = Mid(s, 1, 60)

        End If
        ' The ten characters from position 7 of msg go to nmbr.
        AppState.nmbr = Mid(AppState.msg, 7, 10)
        ' The first two characters, read with Val, pick the edition: exactly 20, exactly 10, or 30
        ' to 33. A non-numeric prefix reads as 0, so any other prefix matches no branch.
        If Val(Strings.Left(AppState.msg, 2)) >= 20 And Val(Strings.Left(AppState.msg, 2)) < 21 Then
            Dim innerPhone As String = AppState.myGnerationkeyFunc(Mid(AppState.msg, 19, 15), 215140, 1776)
            outerPhone = AppState.myGnerationkeyFunc(Mid(AppState.msg, 37, 12), 102964, 1776)
            ' This field is combined with the value from SingletonHolder2033.getSerialValue, so
            ' the code depends on that value as well as on the key file.
            devVal = AppState.myGnerationkeyFunc(Mid(AppState.msg, 121, 12), SingletonHolder2033.getSerialValue(Me), 1776)
            GetActKeyLocal = (AppState.activaKeyFunc(innerPhone, outerPhone, devVal))
        ElseIf Val(Strings.Left(AppState.msg, 2)) >= 10 And Val(Strings.Left(AppState.msg, 2)) < 11 Then
            ' The edition 10 branch passes 10 and 0 where the other branches pass per-edition
            ' numbers and 1776. The derived code changes if any of these arguments change.
            Dim innerPhone As String = AppState.myGnerationkeyFunc(Mid(AppState.msg, 19, 15), 10, 0)
            outerPhone = AppState.myGnerationkeyFunc(Mid(AppState.msg, 37, 12), 10, 0)
            devVal = AppState.myGnerationkeyFunc(Mid(AppState.msg, 121, 12), SingletonHolder2033.getSerialValue(Me), 0)
            GetActKeyLocal = (AppState.activaKeyFunc(innerPhone, outerPhone, devVal))

        ElseIf Val(Strings.Left(AppState.msg, 2)) >= 30 And Val(Strings.Left(AppState.msg, 2)) < 34 Then
            Dim innerPhone As String = AppState.myGnerationkeyFunc(Mid(AppState.msg, 21, 15), 215140, 1776)
            outerPhone = AppState.myGnerationkeyFunc(Mid(AppState.msg, 39, 12), 102964, 1776)
            devVal = AppState.myGnerationkeyFunc(Mid(AppState.msg, 123, 12), SingletonHolder2033.getSerialValue(Me), 1776)
            GetActKeyLocal = (AppState.activaKeyFunc(innerPhone, outerPhone, devVal))

        End If
        Return GetActKeyLocal
    End Function

    ''' <summary>
    ''' getActKey2012
    ''' </summary>
    Public Function GetActKey2012Multi() As String


        Dim GetActKeyLocal As String
        Dim innerPhone As String
        Dim outerPhone As String
        Dim devVal As String

        Dim Folder As Scripting.Folder
        Try
            _fileSystem = New Scripting.FileSystemObject
            Folder = _fileSystem.GetSpecialFolder(Scripting.SpecialFolderConst.SystemFolder)
        Catch ex As Exception

        End Try
        Dim sr As StreamReader
        Dim s As String = ""
        If Not File.Exists(Application.StartupPath & "\Mf2HY.spt") Then
            If _fileSystem.FileExists(Folder.ShortPath & "\JflxuS.spt") Then
                Dim keyStream As Scripting.TextStream = _fileSystem.OpenTextFile(Folder.ShortPath & "\JflxuS.spt", Scripting.IOMode.ForReading, False, Scripting.Tristate.TristateUseDefault)
                sr = New StreamReader(Folder.ShortPath & "\JflxuS.spt")
                Do While sr.Peek <> -1
                    s = s & sr.ReadLine
                Loop
                _fileSystem = Nothing
                sr.Close()
                sr.Dispose()
                ' The system folder file for this year has a different name from the install
                ' folder copy. It is copied under the install folder name.
                AppState.msg = Mid(s, 8, 93)
                File.Copy(Folder.ShortPath & "\JflxuS.spt", Application.StartupPath & "\Mf2HY.spt", True)
            End If
        Else
            Dim keyStream As Scripting.TextStream = _fileSystem.OpenTextFile(Application.StartupPath & "\Mf2HY.spt", Scripting.IOMode.ForReading, False, Scripting.Tristate.TristateUseDefault)
            sr = New StreamReader(Application.StartupPath & "\Mf2HY.spt")
            Do While sr.Peek <> -1
                s = s & sr.ReadLine
            Loop
            _fileSystem = Nothing
            sr.Close()
            sr.Dispose()
            ' The install folder copy is read from position 7. The system folder branch reads from
            ' position 8.
            AppState.msg = Mid(s, 7, 93)

        End If
        ' In this layout nmbr starts at position 18 of msg.
        AppState.nmbr = Mid(AppState.msg, 18, 10)
        If Val(Strings.Left(AppState.msg, 2)) >= 20 And Val(Strings.Left(AppState.msg, 2)) < 21 Then
            innerPhone = AppState.myGnerationkeyFunc(Mid(AppState.msg, 39, 15), 852065, 1776)
            outerPhone = AppState.myGnerationkeyFunc(Mid(AppState.msg, 57, 12), 913689, 1776)
            devVal = AppState.myGnerationkeyFunc(Mid(AppState.msg, 92, 12), SingletonHolder2033.getSerialValue(Me), 1776)
            ' Only edition 20 builds the code with getActKeyC3 here. The other editions use
            ' activaKeyFunc.
            GetActKeyLocal = SingletonHolder2313.getActKeyC3(Me, innerPhone, outerPhone, devVal)
        ElseIf Val(Strings.Left(AppState.msg, 2)) >= 10 And Val(Strings.Left(AppState.msg, 2)) < 11 Then
            innerPhone = AppState.myGnerationkeyFunc(Mid(AppState.msg, 27, 15), 10, 0)
            outerPhone = AppState.myGnerationkeyFunc(Mid(AppState.msg, 45, 12), 10, 0)
            devVal = AppState.myGnerationkeyFunc(Mid(AppState.msg, 80, 12), SingletonHolder2033.getSerialValue(Me), 0)
            GetActKeyLocal = (AppState.activaKeyFunc(innerPhone, outerPhone, devVal))
        ElseIf Val(Strings.Left(AppState.msg, 2)) >= 30 And Val(Strings.Left(AppState.msg, 2)) < 34 Then
            innerPhone = AppState.myGnerationkeyFunc(Mid(AppState.msg, 36, 15), 274038, 1776)
            outerPhone = AppState.myGnerationkeyFunc(Mid(AppState.msg, 54, 12), 730175, 1776)
            devVal = AppState.myGnerationkeyFunc(Mid(AppState.msg, 89, 12), SingletonHolder2033.getSerialValue(Me), 1776)
            GetActKeyLocal = (AppState.activaKeyFunc(innerPhone, outerPhone, devVal))
        ElseIf Val(Strings.Left(AppState.msg, 2)) >= 40 And Val(Strings.Left(AppState.msg, 2)) < 44 Then
            innerPhone = AppState.myGnerationkeyFunc(Mid(AppState.msg, 33, 15), 1748392, 1776)
            outerPhone = AppState.myGnerationkeyFunc(Mid(AppState.msg, 51, 12), 73923, 1776)
            devVal = AppState.myGnerationkeyFunc(Mid(AppState.msg, 86, 12), SingletonHolder2033.getSerialValue(Me), 1776)
            GetActKeyLocal = (AppState.activaKeyFunc(innerPhone, outerPhone, devVal))
        End If
        Return GetActKeyLocal

    End Function

    ''' <summary>
    ''' getActKey2013
    ''' </summary>
    Public Function GetActKey2013Multi() As String

        Dim GetActKeyLocal As String
        Dim iPho As String
        Dim oPho As String
        Dim de As String

        Dim Folder As Scripting.Folder
        Try
            _fileSystem = New Scripting.FileSystemObject
            Folder = _fileSystem.GetSpecialFolder(Scripting.SpecialFolderConst.SystemFolder)
        Catch ex As Exception

        End Try
        Dim sr As StreamReader
        Dim s As String = ""
        If Not File.Exists(Application.StartupPath & "\K6Bdhe.spt") Then
            If _fileSystem.FileExists(Folder.ShortPath & "\mVb4EF.spt") Then
                _fileSystem.OpenTextFile(Folder.ShortPath & "\mVb4EF.spt", Scripting.IOMode.ForReading, False, Scripting.Tristate.TristateUseDefault)
                sr = New StreamReader(Folder.ShortPath & "\mVb4EF.spt")
                Do While sr.Peek <> -1
                    s = s & sr.ReadLine
                Loop
                _fileSystem = Nothing
                sr.Close()
                sr.Dispose()
                AppState.msg = Mid(s, 1, 62)
                File.Copy(Folder.ShortPath & "\mVb4EF.spt", Application.StartupPath & "\K6Bdhe.spt", True)
            End If
        Else
            _fileSystem.OpenTextFile(Application.StartupPath & "\K6Bdhe.spt", Scripting.IOMode.ForReading, False, Scripting.Tristate.TristateUseDefault)
            sr = New StreamReader(Application.StartupPath & "\K6Bdhe.spt")
            Do While sr.Peek <> -1
                s = s & sr.ReadLine
            Loop
            _fileSystem = Nothing
            sr.Close()
            sr.Dispose()
            AppState.msg = Mid(s, 1, 62)

        End If
        ' In this layout nmbr starts at position 9 of msg.
        AppState.nmbr = Mid(AppState.msg, 9, 10)
        If Val(Strings.Left(AppState.msg, 2)) >= 20 And Val(Strings.Left(AppState.msg, 2)) < 21 Then
            iPho = AppState.myGnerationkeyFunc(Mid(AppState.msg, 23, 15), 28922, 1776)
            oPho = AppState.myGnerationkeyFunc(Mid(AppState.msg, 41, 12), 7, 1776)
            de = AppState.myGnerationkeyFunc(Mid(AppState.msg, 73, 12), SingletonHolder2033.getSerialValue(Me), 1776)
            ' In this year, editions 20 and 10 use getActKeyC3. Editions 30 to 33 and 40 to 53 use
            ' activaKeyFunc.
            GetActKeyLocal = SingletonHolder2313.getActKeyC3(Me, iPho, oPho, de)
        ElseIf Val(Strings.Left(AppState.msg, 2)) >= 10 And Val(Strings.Left(AppState.msg, 2)) < 11 Then
            iPho = AppState.myGnerationkeyFunc(Mid(AppState.msg, 23, 15), 47953, 1776)
            oPho = AppState.myGnerationkeyFunc(Mid(AppState.msg, 41, 12), 5573, 1776)
            de = AppState.myGnerationkeyFunc(Mid(AppState.msg, 73, 12), SingletonHolder2033.getSerialValue(Me), 1776)
            GetActKeyLocal = SingletonHolder2313.getActKeyC3(Me, iPho, oPho, de)
        ElseIf Val(Strings.Left(AppState.msg, 2)) >= 30 And Val(Strings.Left(AppState.msg, 2)) < 34 Then
            iPho = AppState.myGnerationkeyFunc(Mid(AppState.msg, 24, 15), 988311, 1776)
            oPho = AppState.myGnerationkeyFunc(Mid(AppState.msg, 42, 12), 30197, 1776)
            de = AppState.myGnerationkeyFunc(Mid(AppState.msg, 74, 12), SingletonHolder2033.getSerialValue(Me), 1776)
            GetActKeyLocal = AppState.activaKeyFunc(iPho, oPho, de)
        ElseIf Val(Strings.Left(AppState.msg, 2)) >= 40 And Val(Strings.Left(AppState.msg, 2)) < 44 Then
            iPho = AppState.myGnerationkeyFunc(Mid(AppState.msg, 20, 15), 827456, 1776)
            oPho = AppState.myGnerationkeyFunc(Mid(AppState.msg, 38, 12), 73829, 1776)
            de = AppState.myGnerationkeyFunc(Mid(AppState.msg, 70, 12), SingletonHolder2033.getSerialValue(Me), 1776)
            GetActKeyLocal = AppState.activaKeyFunc(iPho, oPho, de)
        ElseIf Val(Strings.Left(AppState.msg, 2)) >= 50 And Val(Strings.Left(AppState.msg, 2)) < 54 Then
            iPho = AppState.myGnerationkeyFunc(Mid(AppState.msg, 22, 15), 391846, 1776)
            oPho = AppState.myGnerationkeyFunc(Mid(AppState.msg, 40, 12), 62817, 1776)
            de = AppState.myGnerationkeyFunc(Mid(AppState.msg, 72, 12), SingletonHolder2033.getSerialValue(Me), 1776)
            GetActKeyLocal = AppState.activaKeyFunc(iPho, oPho, de)
        End If
        Return GetActKeyLocal

    End Function

    ''' <summary>
    ''' GetActKey2011_CMBF1
    ''' </summary>
    Public Function GetActKey2011_ComboMulti() As String

        ' The key path is the first 17 characters of dom followed by BenQubony2, then CursedKeyBo.
        ' The 2012 and 2013 combos cut at 18 and 20 characters.
        AppState.kbo = Strings.Left(AppState.dom & BenQubony2, 17) & CursedKeyBo
        Dim GetActKeyLocal As String
        Dim innerPhone As String
        Dim outerPhone As String
        Dim devVal As String
        Dim sr As StreamReader
        Dim s As String
        If Not File.Exists(AppState.kbo) Then
            ' A missing combo key file gives Nothing, not an empty string.
            Return Nothing
        Else
            sr = New StreamReader(AppState.kbo)
            Do While sr.Peek <> -1
                ' s starts as Nothing, which VB concatenation treats as an empty string.
                s = s & sr.ReadLine
            Loop
            AppState.msg = Mid(s, 5, 59)
            sr.Close()
            sr = Nothing
            AppState.nmbr = Mid(AppState.msg, 7, 10)
            ' Only edition 20 is handled. Any other prefix leaves GetActKeyLocal as Nothing, which
            ' is also what a missing file returns.
            If Val(Strings.Left(AppState.msg, 2)) >= 20 And Val(Strings.Left(AppState.msg, 2)) < 21 Then
                innerPhone = AppState.myGnerationkeyFunc(Mid(AppState.msg, 19, 15), 215140, 1776)
                outerPhone = AppState.myGnerationkeyFunc(Mid(AppState.msg, 37, 12), 102964, 1776)
                devVal = AppState.myGnerationkeyFunc(Mid(AppState.msg, 121, 12), SingletonHolder2033.getSerialValue(Me), 1776)
                GetActKeyLocal = SingletonHolder3653.rebuildCMBF1(Me, innerPhone, outerPhone, devVal)
            End If
        End If
        Return GetActKeyLocal

    End Function

    Public Function GetActKey2012_ComboMulti() As String

        ' This path uses the first 18 characters of dom followed by BenQubony2, then RexyNunForu.
        AppState.kbo = Strings.Left(AppState.dom & BenQubony2, 18) & RexyNunForu
        Dim GetActKeyLocal As String
        Dim innerPhone As String
        Dim outerPhone As String
        Dim devVal As String
        Dim sr As StreamReader
        Dim s As String
        If Not File.Exists(AppState.kbo) Then
            Return Nothing
        Else
            sr = New StreamReader(AppState.kbo)
            Do While sr.Peek <> -1
                s = s & sr.ReadLine
            Loop
            ' This combo keeps 93 characters of the file from position 7.
            AppState.msg = Mid(s, 7, 93)
            sr.Close()
            sr = Nothing
            AppState.nmbr = Mid(AppState.msg, 18, 10)
            If Val(Strings.Left(AppState.msg, 2)) >= 20 And Val(Strings.Left(AppState.msg, 2)) < 21 Then
                innerPhone = AppState.myGnerationkeyFunc(Mid(AppState.msg, 39, 15), 852065, 1776)
                outerPhone = AppState.myGnerationkeyFunc(Mid(AppState.msg, 57, 12), 913689, 1776)
                devVal = AppState.myGnerationkeyFunc(Mid(AppState.msg, 92, 12), SingletonHolder2033.getSerialValue(Me), 1776)
                GetActKeyLocal = SingletonHolder3653.rebuildCMBF1(Me, innerPhone, outerPhone, devVal)
            End If
        End If
        Return GetActKeyLocal

    End Function

    Public Function GetActKey2013_ComboMulti() As String

        ' This path uses the first 20 characters of dom followed by BenQubony2, then
        ' RaquineDeDostBoun.
        AppState.kbo = Strings.Left(AppState.dom & BenQubony2, 20) & RaquineDeDostBoun
        Dim GetActKeyLocal As String
        Dim innerPhone As String
        Dim outerPhone As String
        Dim devVal As String
        Dim sr As StreamReader
        Dim s As String
        If Not File.Exists(AppState.kbo) Then
            Return Nothing
        Else
            sr = New StreamReader(AppState.kbo)
            Do While sr.Peek <> -1
                s = s & sr.ReadLine
            Loop
            ' This combo keeps 108 characters of the file from position 7.
            AppState.msg = Mid(s, 7, 108)
            sr.Close()
            sr = Nothing
            AppState.nmbr = Mid(AppState.msg, 7, 10)
            If Val(Strings.Left(AppState.msg, 2)) >= 20 And Val(Strings.Left(AppState.msg, 2)) < 21 Then
                innerPhone = AppState.myGnerationkeyFunc(Mid(AppState.msg, 23, 15), 28922, 1776)
                outerPhone = AppState.myGnerationkeyFunc(Mid(AppState.msg, 41, 12), 7, 1776)
                devVal = AppState.myGnerationkeyFunc(Mid(AppState.msg, 73, 12), SingletonHolder2033.getSerialValue(Me), 1776)
                GetActKeyLocal = SingletonHolder3653.rebuildCMBF1(Me, innerPhone, outerPhone, devVal)
            End If
        End If
        Return GetActKeyLocal

    End Function

    ''' <summary>
    ''' ReadKeyFile
    ''' </summary>
    Private Function ReadKeyFile(ByVal phName As String) As String
        ' Every failure is logged and returns Nothing, the same result as a missing key file.
        Try
            Dim zever As String
            Dim fileReader As String
            Dim sr As StreamReader
            fileReader = ""
            Try
                ' This is wrapped on its own so that a failure here or in the log call does not
                ' stop the key file from being read.
                AppState.BrasaTiaEulaComboPack = AppState.BrasaTiaVersionComboPack
                AppState.writeNewLogAct("+### Split Ver : " & AppState.BrasaTiaEulaComboPack & "::" & Date.Now.ToString)
            Catch ex As Exception

            End Try
            AppState.writeNewLogAct("::" & Date.Now.ToString & "+### FILE : " & AppState.dom)

            ' The key file is looked for under the first 17 characters of dom followed by
            ' BenQubony2, then a backslash and phName.
            If File.Exists(Strings.Left(AppState.dom & BenQubony2, 17) & "\" & phName) Then
                AppState.writeNewLogAct("::" & Date.Now.ToString & "+### Read Key File : " & AppState.dom)
                ' Only key names containing Wizard.YuaneNotePad are copied to the ExtendedKantoor
                ' path.
                If phName.Contains(Wizard.YuaneNotePad) Then
                    ' An existing copy is never replaced, even though the copy call allows
                    ' overwriting.
                    If Not File.Exists(Strings.Left(AppState.dom & BenQubony2, 20) & ExtendedKantoor) Then
                        AppState.writeNewLogAct("::" & Date.Now.ToString & "+### Copy Key File : " & AppState.dom)
                        File.Copy(Strings.Left(AppState.dom & BenQubony2, 17) & "\" & phName, Strings.Left(AppState.dom & BenQubony2, 20) & ExtendedKantoor, True)
                    End If
                End If
                sr = New StreamReader(Strings.Left(AppState.dom & BenQubony2, 17) & "\" & phName)
                AppState.writeNewLogAct("::" & Date.Now.ToString & "+### Key File : " & phName)
                Do While sr.Peek <> -1
                    ' One log entry is written per line read.
                    AppState.writeNewLogAct("::" & Date.Now.ToString)
                    fileReader &= sr.ReadLine()
                Loop
                ' Only the first 44 characters of the joined lines are returned. A shorter file
                ' returns whatever is there.
                zever = Mid(fileReader, 1, 44)
                AppState.writeNewLogAct("+### ZEVER::" & "::" & Date.Now.ToString)
                Return zever
            Else
                Return Nothing
            End If

        Catch ex As Exception
            AppState.writeNewLogAct("### Error While Reading Key File (prepareErrLog) :" & ex.Message)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the licensed user count from the encrypted XML file. Every exception gives 1.
    ''' </summary>
    Public Function getUserNoFromFile() As Integer
        Try
            Dim FileDoc As New XmlDocument()
            ' Setting the resolver to Nothing stops the document from fetching external DTDs or
            ' entities.
            FileDoc.XmlResolver = Nothing
            ' When the file is missing, the document stays empty. SelectSingleNode then returns
            ' Nothing, InnerText throws, and the result is 1.
            If File.Exists(Strings.Left(AppState.dom & BenQubony2, 17) & BinkleBink) Then
                FileDoc.LoadXml(AppUtils._STDecrypt(Strings.Left(AppState.dom & BenQubony2, 17) & BinkleBink, AppState.BMBC()))
            End If
            ' Val reads only leading digits, so "25 users" gives 25, while text with no leading
            ' digits gives 0, not 1. A value too large for Integer makes CInt throw, which gives
            ' 1.
            Return CInt(Val(FileDoc.SelectSingleNode(cybIt).InnerText))
        Catch ex As Exception
            Return 1
        End Try
    End Function

#End Region

#End Region


End Class

End Namespace
