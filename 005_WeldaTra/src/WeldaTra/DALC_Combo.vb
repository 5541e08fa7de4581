Imports System.IO
Imports System.Net
Imports System.Xml
Imports System.Text
Imports System.Security.Cryptography
Imports System.Runtime.Remoting.Lifetime
Imports Microsoft.Win32
Imports DBService
Imports Support

Namespace RemoteClass

    <Serializable()> Partial Public Class DALC_Combo

        ''' <summary>
        ''' Base class for the remotable data-access classes below. Deriving from MarshalByRefObject
        ''' means remote callers work through a proxy to one server-side instance, so each derived
        ''' object keeps its own trans helper for as long as the object lives. The two factory
        ''' functions let a client that holds one remote object obtain further objects of the
        ''' concrete types.
        ''' </summary>
        Public Class GetRemotClassObject
            Inherits MarshalByRefObject
            ''' <summary>
            ''' Every database call in the derived classes goes through this helper. The target
            ''' database name is passed on each call, so the same helper is used whichever database
            ''' is named.
            ''' </summary>
            Protected trans As New DBService.DBTransactions

            ''' <summary>
            ''' Shortens the remoting lease so that idle server objects are released quickly. A new
            ''' object lives 30 seconds, each incoming call pushes expiry to at least 15 seconds
            ''' away, and a sponsor gets 15 seconds to answer a renewal request. Example: an object
            ''' created at second 0 and called at second 20, with 10 seconds left, is extended to
            ''' expire at second 35.
            ''' </summary>
            <System.Security.Permissions.SecurityPermissionAttribute(System.Security.Permissions.SecurityAction.LinkDemand, Flags:=System.Security.Permissions.SecurityPermissionFlag.Infrastructure)> _
            Public Overrides Function InitializeLifetimeService() As Object
                Dim lease As ILease = CType(MyBase.InitializeLifetimeService(), ILease)
                ' Lease properties may only be changed while the lease is in its Initial state,
                ' and changing them later raises an exception. An already active lease is
                ' therefore returned unchanged.
                If lease.CurrentState = LeaseState.Initial Then
                    lease.InitialLeaseTime = TimeSpan.FromSeconds(30)
                    lease.SponsorshipTimeout = TimeSpan.FromSeconds(15)
                    lease.RenewOnCallTime = TimeSpan.FromSeconds(15)
                End If
                Return lease
            End Function

            ''' <summary>
            ''' Each call creates a separate Database_Setup with its own trans helper and
            ''' file-system object. Nothing is cached between calls.
            ''' </summary>
            Public Function DatabaseSetup_DALC_Object() As DALC_Combo.Database_Setup
                Return New DALC_Combo.Database_Setup()
            End Function

            ''' <summary>
            ''' Same pattern for the organisation data object. The returned object carries the
            ''' shortened lease set up above, so a client that leaves it idle past the lease must
            ''' request a new one.
            ''' </summary>
            Public Function Organization_DALC_Object() As DALC_Combo.Organization_DALC
                Return New DALC_Combo.Organization_DALC()
            End Function
        End Class


#Region "DatabaseSetup for Multiuser & TDS version"

        <Serializable()> _
        Partial Public Class Database_Setup
            Inherits GetRemotClassObject
            ''' <summary>
            ''' COM file-system object shared by the CheckSettings and GetActKey methods. Most of
            ''' them create a fresh instance before use and set the field to Nothing afterwards.
            ''' CheckSettings2008 uses the field as it finds it, without creating an instance of its
            ''' own.
            ''' </summary>
            Public fso As Scripting.FileSystemObject = New Scripting.FileSystemObjectClass
            ''' <summary>
            ''' Filled by each GetActKey method with the first 32 characters of AppState.ActKey.
            ''' That is the same span the matching CheckSettings method stores in
            ''' AppState.StoredActKey.
            ''' </summary>
            Public Glb_CDKey As String = ""

            ''' <summary>
            ''' Native export from HDisk.dll, used for the hardware identifier when the .pak
            ''' settings file sits in the startup folder. getHScramble, getHScramble2 and
            ''' CheckValidUser call it, each inside its own Try.
            ''' </summary>
            Public Declare Function GetHardDiskId Lib "HDisk.dll" () As Long

            ''' <summary>
            ''' Records the licensed user count in tbl_user and pads the table up to that many rows.
            ''' The count is kept on a row whose User_Name is 'Machine Limit'. Its Login_Name and
            ''' Password are the current number of non-deleted users followed by no_of_users; for
            ''' example, 4 active users and no_of_users 10 give "410". A new row is inserted when
            ''' company 1 reports zero users, otherwise the existing row is updated. Returns True
            ''' once every statement has run; any exception leaves the default False.
            ''' </summary>
            Public Function CreateNumberOfUsers(ByVal no_of_users As Integer, ByVal DatabaseName As String) As Boolean
                Dim strSQL As String = ""
                Try

                    strSQL = "Select No_Of_Users From tbl_compinfo Where compid=1"
                    Dim req As DataRequest = DBService.DBQueryHelper.GetRequest(strSQL, CommandType.Text)
                    ' The scalar is converted implicitly to Short. It only decides between the
                    ' insert and update branches below, and any non-zero value chooses the update.
                    Dim intuserNo As Short = trans.ExecuteScalar(req, DatabaseName, False)

                    Dim strdate As String
                    ' hh gives the hour on a 12-hour clock without an AM/PM marker, so 14:05 is
                    ' written as 02:05 in Last_Modified and Create_Date.
                    strdate = Now.ToString("yyyy/MM/dd hh:mm:ss")
                    If intuserNo = 0 Then
                        ' The batch counts non-deleted users on the server and builds the login
                        ' from that count followed by @nouser, so the value is fixed at the moment
                        ' the batch runs. no_of_users is an Integer, so only digits enter the SQL
                        ' text.
                        strSQL = "DECLARE @nouser int, @Date varchar(20), @LastID varchar(Max) " & _
                                    "set @Date='" & strdate & "' " & _
                                    "set @nouser = " & no_of_users & " " & _
                                    "Select @LastID=convert(varchar(Max), count(*)) from tbl_user where Deleted=0" & vbCrLf & _
                                    "INSERT INTO tbl_user (Login_Name,Password,User_Name,Email_ID,Reset_Me,Reset_Own,    " & vbCrLf & _
                                    " Reset_Form,Last_Modified,Create_Date,Create_Login,Modified_Login,Deleted,Super_User_Reset,    " & vbCrLf & _
                                    "  Remote_Reset_Me,Remote_Reset_Own,Remote_Reset_Form,Sort_Index)    " & vbCrLf & _
                                    "  Values(convert(varchar,@LastID,112)+convert(varchar,@nouser),convert(varchar,@LastID,112)+convert(varchar,@nouser),'Machine Limit','','',    " & vbCrLf & _
                                    "  '','',@Date,@Date,'Administrator','Administrator',0,0,0,0,0,100000)"
                    Else
                        ' Here the count taken first already includes the existing 'Machine Limit'
                        ' row. Example: 5 non-deleted rows including it and no_of_users 8 give a
                        ' Login_Name and Password of "58". Only rows that are not deleted and
                        ' carry that exact User_Name are touched.
                        strSQL = "DECLARE @nouser int, @Date varchar(20), @LastID varchar(Max) " & _
                                    "set @Date='" & strdate & "' " & _
                                    "set @nouser = " & no_of_users & " " & _
                                    "Select @LastID=convert(varchar(Max), count(*)) from tbl_user where Deleted=0" & vbCrLf & _
                                    "UPDATE tbl_user set Login_Name=convert(varchar,@LastID,112)+convert(varchar,@nouser)," & vbCrLf & _
                                    "Password=convert(varchar,@LastID,112)+convert(varchar,@nouser),Last_Modified=@Date  where Deleted=0 and User_Name='Machine Limit'"
                    End If
                    req = DBService.DBQueryHelper.GetRequest(strSQL, CommandType.Text)
                    trans.ExecuteNonQuery(req, DatabaseName, False)
                    ' Unlike the counts above, this one includes deleted rows. Soft-deleted users
                    ' therefore count toward the padding target.
                    strSQL = "Select count(*) from tbl_user"
                    req = DBService.DBQueryHelper.GetRequest(strSQL, CommandType.Text)
                    Dim lastuser As Short = trans.ExecuteScalar(req, DatabaseName, False)
                    strSQL = ""
                    ' Adds rows numbered from the current row count plus one up to no_of_users.
                    ' Each row gets its number as Login_Name and no_of_users as Password, and
                    ' other columns take their table defaults. Example: 3 rows and no_of_users 5
                    ' insert ('4','5') and ('5','5'). When the table already holds no_of_users
                    ' rows or more, the loop body never runs.
                    For i = lastuser + 1 To no_of_users
                        strSQL = "Insert into tbl_user (Login_Name,Password) values('" & i & "','" & no_of_users & "')"
                        req = DBService.DBQueryHelper.GetRequest(strSQL, CommandType.Text)
                        trans.ExecuteNonQuery(req, DatabaseName, False)
                    Next

                    ' Reached only after every statement above has succeeded.
                    CreateNumberOfUsers = True

                Catch ex As Exception

                End Try
            End Function
            ''' <summary>
            ''' Reports whether the ts.dll marker exists in the startup folder. InvokeServer writes
            ''' that file and IsServerUpdate or StartServerUpdate delete it. True therefore means a
            ''' client has claimed the server and the claim has not yet been consumed. Any exception
            ''' leaves the default False.
            ''' </summary>
            Public Function IsUpdateDLLPresent() As Boolean
                Try
                    If File.Exists(Application.StartupPath + "\ts.dll") Then
                        Return True
                    Else
                        Return False
                    End If
                Catch ex As Exception

                End Try
            End Function
            ''' <summary>
            ''' The path is built from the first three characters of the application path, which is
            ''' its drive root: with AppPath "D:\Apps\" it loads "D:\&lt;folder&gt;\Config.xml". The
            ''' text of the first machineName element is returned. A missing file, bad XML or an
            ''' absent element all fall back to the shared computer-name constant.
            ''' </summary>
            Public Function ReadServerName() As String
                Dim xmlDocument As XmlDocument = New XmlDocument()
                Try
                    xmlDocument.Load(Left(AppState.AppPath & "Brasatia", 3) & "Brasatia\Config.xml")
                    Return xmlDocument.GetElementsByTagName("machineName").Item(0).InnerText
                Catch exp As Exception
                    Return Express.Common.Constants.COMPUTER_NAME
                End Try
            End Function

#Region "Connectivity"

            ''' <summary>
            ''' Resolves the local host name and returns the first address in the list as text. On
            ''' any failure strIP stays Nothing and Nothing is returned. IsServerUpdate calls Trim
            ''' on this result, so a failure here makes that call throw.
            ''' </summary>
            Private Function GetIpAddress() As String
                Dim strIP As String
                Try
                    strIP = Dns.GetHostByName(Dns.GetHostName).AddressList(0).ToString().Trim()
                Catch ex As Exception
                End Try
                GetIpAddress = strIP
            End Function

            ''' <summary>
            ''' Lets the first client that asks claim the server by writing its name to the ts.dll
            ''' marker in the startup folder. If the marker already exists, True comes back only
            ''' when its first line names the same client, compared without case. If the marker is
            ''' missing, the client's name is appended to a new file and True is returned even when
            ''' that write fails. When the outer condition is false, the function ends unassigned
            ''' and returns False. Any exception writes the name and returns True.
            ''' </summary>
            Public Function InvokeServer(ByVal ClientName As String) As Boolean
                Dim strReader As StreamReader
                Try
                    ' With Or, the whole test is false only when ClientName equals this machine's
                    ' name (ignoring case) and its resolved IP text at the same time. In every
                    ' other case the marker logic runs.
                    If (Environment.MachineName.ToLower() <> ClientName.ToLower()) Or (GetIpAddress() <> ClientName) Then
                        If File.Exists(Application.StartupPath + "\ts.dll") Then
                            strReader = New StreamReader(Application.StartupPath + "\ts.dll")
                            Dim readName As String = strReader.ReadLine
                            strReader.Close()
                            ' An empty marker file makes ReadLine return Nothing. ToLower then
                            ' throws, and the Catch block below appends the client's name and
                            ' returns True.
                            If ClientName.ToLower = readName.ToLower Then
                                Return True
                            Else
                                Return False
                            End If
                        Else
                            Try
                                ' Append mode creates the file when it does not exist, and the
                                ' name goes on its own line.
                                Dim sw As New StreamWriter(Application.StartupPath + "\ts.dll", True)
                                sw.WriteLine(ClientName)
                                sw.Close()
                            Catch ex As Exception

                            End Try
                            Return True
                        End If
                    End If
                Catch ex As Exception
                    ' strReader is still Nothing when the failure came before the marker was
                    ' opened, or it may already be closed. The inner Try absorbs the resulting
                    ' error.
                    Try
                        strReader.Close()
                    Catch exa As Exception

                    End Try
                    Try

                        ' This appends rather than overwrites, so the marker can gain further
                        ' lines; only the first line is ever read back.
                        Dim sw As New StreamWriter(Application.StartupPath + "\ts.dll", True)
                        sw.WriteLine(ClientName)
                        sw.Close()
                    Catch exo As Exception

                    End Try
                    Return True
                End Try
            End Function

#End Region

            ''' <summary>
            ''' Tries the licence checks in a fixed order and returns a code for the first that
            ''' passes. 2011, 2012 and 2013 stand for key.asr, key1.asr and key2.asr under the Combo
            ''' data folder; 2011.1 down to 2008.1 stand for the registry-and-file stores. Each
            ''' check is paired with the GetActKey method reading the same store, and the GetActKey
            ''' argument is evaluated before the check runs. With no match the result is 2010.1, the
            ''' same code as a passing CheckSettings2010. Every step overwrites
            ''' AppState.StoredActKey and ActKey, and the first three also overwrite
            ''' AppState.DatabasePath.
            ''' </summary>
            Public Function CheckMultiUserRegistration() As Double
                If CheckSettings2011_ComboMulti(GetActKey2011_ComboMulti) Then
                    Return 2011
                ElseIf CheckSettings2012_ComboMulti(GetActKey2012_ComboMulti) Then
                    Return 2012
                ElseIf CheckSettings2013_ComboMulti(GetActKey2013_ComboMulti) Then
                    Return 2013
                ElseIf CheckSettings2011(GetActKey2011) Then
                    Return 2011.1
                ElseIf CheckSettings2010(GetActKey2010) Then
                    Return 2010.1
                ElseIf CheckSettings2009(GetActKey2009) Then
                    Return 2009.1
                ElseIf CheckSettings2008(GetActKey2008) Then
                    Return 2008.1
                Else
                    Return 2010.1
                End If
            End Function
            ''' <summary>
            ''' Compares the key stored at the start of key.asr with GActKey. The file's lines are
            ''' joined without their line breaks, and the first 32 characters are kept as
            ''' AppState.StoredActKey. GetActKey2011_ComboMulti derives GActKey from characters
            ''' after position 33 of the same file. A missing file, an empty key or any mismatch
            ''' returns False.
            ''' </summary>
            Public Function CheckSettings2011_ComboMulti(ByVal GActKey As String) As Boolean
                Try
                    fso = New Scripting.FileSystemObjectClass
                    Dim fol1 As Scripting.Folder = CType(CObj(AppState.AppPath & "Brasatia"), Scripting.Folder)
                Catch ex As Exception

                End Try

                ' Sets the shared AppState.DatabasePath to the key file under the application's
                ' drive root, for example a path ending "\Combo\Data\key.asr" on C:. Any code
                ' reading DatabasePath afterwards sees this key-file path.
                AppState.DatabasePath = Left(AppState.AppPath & "Brasatia", 3) & "brasatia\Combo\Data\key.asr"
                ' Both branches read the file the same way, so when the file exists the earlier
                ' stored key is always replaced.
                If AppState.StoredActKey = Nothing Then
                    If File.Exists(AppState.DatabasePath) Then
                        Dim reader As New StreamReader(AppState.DatabasePath)
                        Dim textstring As String = ""
                        ' Peek returns -1 at the end of the stream. ReadLine drops line breaks, so
                        ' a key split across lines is rejoined into one string.
                        Do While reader.Peek <> -1
                            textstring += reader.ReadLine
                        Loop
                        ' Mid returns fewer characters, or an empty string, when the joined text
                        ' is shorter than 32.
                        AppState.StoredActKey = Mid(textstring, 1, 32)
                    Else
                        Return False
                    End If
                Else
                    If File.Exists(AppState.DatabasePath) Then
                        Dim reader As New StreamReader(AppState.DatabasePath)
                        Dim textstring As String = ""
                        Do While reader.Peek <> -1
                            textstring += reader.ReadLine
                        Loop
                        AppState.StoredActKey = Mid(textstring, 1, 32)
                        reader.Close()
                        reader = Nothing

                    Else
                        Return False
                    End If
                End If
                ' In VB a String compared with = Nothing is also true for an empty string, so an
                ' empty file gives False here as well.
                If AppState.StoredActKey = Nothing Then
                    Return False
                ElseIf AppState.StoredActKey <> GActKey Then
                    Return False
                Else
                    Return True
                End If
            End Function
            ''' <summary>
            ''' Same check as CheckSettings2011_ComboMulti, made against key1.asr.
            ''' CheckMultiUserRegistration maps a pass here to 2012.
            ''' </summary>
            Public Function CheckSettings2012_ComboMulti(ByVal GActKey As String) As Boolean
                Try
                    fso = New Scripting.FileSystemObjectClass
                    Dim fol1 As Scripting.Folder = CType(CObj(AppState.AppPath & "Brasatia"), Scripting.Folder)
                Catch ex As Exception

                End Try

                ' Only the file name differs from the key.asr check. The same rules for missing,
                ' empty and mismatched keys apply.
                AppState.DatabasePath = Left(AppState.AppPath & "Brasatia", 3) & "brasatia\Combo\Data\key1.asr"
                If AppState.StoredActKey = Nothing Then
                    If File.Exists(AppState.DatabasePath) Then
                        Dim reader As New StreamReader(AppState.DatabasePath)
                        Dim textstring As String = ""
                        Do While reader.Peek <> -1
                            textstring += reader.ReadLine
                        Loop
                        AppState.StoredActKey = Mid(textstring, 1, 32)
                    Else
                        Return False
                    End If
                Else
                    If File.Exists(AppState.DatabasePath) Then
                        Dim reader As New StreamReader(AppState.DatabasePath)
                        Dim textstring As String = ""
                        Do While reader.Peek <> -1
                            textstring += reader.ReadLine
                        Loop
                        AppState.StoredActKey = Mid(textstring, 1, 32)
                        reader.Close()
                        reader = Nothing

                    Else
                        Return False
                    End If
                End If
                If AppState.StoredActKey = Nothing Then
                    Return False
                ElseIf AppState.StoredActKey <> GActKey Then
                    Return False
                Else
                    Return True
                End If
            End Function
            ''' <summary>
            ''' Same check again, made against key2.asr. CheckMultiUserRegistration maps a pass here
            ''' to 2013.
            ''' </summary>
            Public Function CheckSettings2013_ComboMulti(ByVal GActKey As String) As Boolean
                Try
                    fso = New Scripting.FileSystemObjectClass
                    Dim fol1 As Scripting.Folder = CType(CObj(AppState.AppPath & "Brasatia"), Scripting.Folder)
                Catch ex As Exception

                End Try

                AppState.DatabasePath = Left(AppState.AppPath & "Brasatia", 3) & "brasatia\Combo\Data\key2.asr"
                If AppState.StoredActKey = Nothing Then
                    If File.Exists(AppState.DatabasePath) Then
                        Dim reader As New StreamReader(AppState.DatabasePath)
                        Dim textstring As String = ""
                        Do While reader.Peek <> -1
                            textstring += reader.ReadLine
                        Loop
                        AppState.StoredActKey = Mid(textstring, 1, 32)
                    Else
                        Return False
                    End If
                Else
                    If File.Exists(AppState.DatabasePath) Then
                        Dim reader As New StreamReader(AppState.DatabasePath)
                        Dim textstring As String = ""
                        Do While reader.Peek <> -1
                            textstring += reader.ReadLine
                        Loop
                        AppState.StoredActKey = Mid(textstring, 1, 32)
                        reader.Close()
                        reader = Nothing

                    Else
                        Return False
                    End If
                End If
                If AppState.StoredActKey = Nothing Then
                    Return False
                ElseIf AppState.StoredActKey <> GActKey Then
                    Return False
                Else
                    Return True
                End If
            End Function

            ''' <summary>
            ''' Derives the comparison key from key.asr. Characters 34 to 69 of the joined lines
            ''' become AppState.ActKey, and the first 32 of those become Glb_CDKey. A value built
            ''' from three scrambled slices is returned only when ActKey's first two characters read
            ''' as a number from 38 to 47. Otherwise, and when the file is missing, the result is
            ''' Nothing. Example: ActKey beginning "41" qualifies and "48" does not; Val reads
            ''' leading digits, so "4X" counts as 4.
            ''' </summary>
            Public Function GetActKey2011_ComboMulti() As String
                AppState.DatabasePath = Left(AppState.AppPath & "Brasatia", 3) & "brasatia\Combo\Data\key.asr"
                If Not File.Exists(AppState.DatabasePath) Then
                    Return Nothing
                Else
                    Dim reader As New StreamReader(AppState.DatabasePath)
                    Dim textstring As String
                    Do While reader.Peek <> -1
                        textstring += reader.ReadLine
                    Loop
                    AppState.ActKey = Mid(textstring, 34, 36)
                    reader.Close()
                    reader = Nothing
                    Glb_CDKey = Mid(AppState.ActKey, 1, 32)
                    If Val(Left(AppState.ActKey, 2)) >= 38 And Val(Left(AppState.ActKey, 2)) < 48 Then

                        ' ActKey holds at most 36 characters here. The slice from position 33
                        ' therefore yields at most four characters, and the slices from 65 and 97
                        ' reach getScramblekey empty.
                        Dim strCmp As String = getScramblekey(Mid(AppState.ActKey, 33, 32), 37, 32)
                        Dim strDate As String = getScramblekey(Mid(AppState.ActKey, 65, 32), 76, 32)
                        Dim strUsers As String = getScramblekey(Mid(AppState.ActKey, 97, 32), modu(), 32)
                        Return makeKeyStringComboMulti(strCmp, strDate, strUsers)
                    End If
                End If

            End Function
            ''' <summary>
            ''' Same derivation as GetActKey2011_ComboMulti, reading key1.asr. It feeds
            ''' CheckSettings2012_ComboMulti.
            ''' </summary>
            Public Function GetActKey2012_ComboMulti() As String
                AppState.DatabasePath = Left(AppState.AppPath & "Brasatia", 3) & "brasatia\Combo\Data\key1.asr"
                If Not File.Exists(AppState.DatabasePath) Then
                    Return Nothing
                Else
                    Dim reader As New StreamReader(AppState.DatabasePath)
                    Dim textstring As String
                    Do While reader.Peek <> -1
                        textstring += reader.ReadLine
                    Loop
                    AppState.ActKey = Mid(textstring, 34, 36)
                    reader.Close()
                    reader = Nothing
                    Glb_CDKey = Mid(AppState.ActKey, 1, 32)
                    If Val(Left(AppState.ActKey, 2)) >= 38 And Val(Left(AppState.ActKey, 2)) < 48 Then

                        Dim strCmp As String = getScramblekey(Mid(AppState.ActKey, 33, 32), 37, 32)
                        Dim strDate As String = getScramblekey(Mid(AppState.ActKey, 65, 32), 76, 32)
                        Dim strUsers As String = getScramblekey(Mid(AppState.ActKey, 97, 32), modu(), 32)
                        Return makeKeyStringComboMulti(strCmp, strDate, strUsers)
                    End If
                End If

            End Function
            ''' <summary>
            ''' Same derivation, reading key2.asr. It feeds CheckSettings2013_ComboMulti.
            ''' </summary>
            Public Function GetActKey2013_ComboMulti() As String
                AppState.DatabasePath = Left(AppState.AppPath & "Brasatia", 3) & "brasatia\Combo\Data\key2.asr"
                If Not File.Exists(AppState.DatabasePath) Then
                    Return Nothing
                Else
                    Dim reader As New StreamReader(AppState.DatabasePath)
                    Dim textstring As String
                    Do While reader.Peek <> -1
                        textstring += reader.ReadLine
                    Loop
                    AppState.ActKey = Mid(textstring, 34, 36)
                    reader.Close()
                    reader = Nothing
                    Glb_CDKey = Mid(AppState.ActKey, 1, 32)
                    If Val(Left(AppState.ActKey, 2)) >= 38 And Val(Left(AppState.ActKey, 2)) < 48 Then

                        Dim strCmp As String = getScramblekey(Mid(AppState.ActKey, 33, 32), 37, 32)
                        Dim strDate As String = getScramblekey(Mid(AppState.ActKey, 65, 32), 76, 32)
                        Dim strUsers As String = getScramblekey(Mid(AppState.ActKey, 97, 32), modu(), 32)
                        Return makeKeyStringComboMulti(strCmp, strDate, strUsers)
                    End If
                End If

            End Function


            ''' <summary>
            ''' Stored-key check behind the 2011.1 code. It first loads AppState.StoredActKey from a
            ''' registry value under HKEY_CURRENT_USER. It then prefers ASD2010.dll in the startup
            ''' folder, falling back to ts.wtl in the Windows system folder and copying that to
            ''' ASD2010.dll so later calls find it directly. When a file is read, 32 characters from
            ''' position 114 of its joined lines replace the registry value; when neither file
            ''' exists, the registry value stands. Returns True only for a non-empty key equal to
            ''' GActKey.
            ''' </summary>
            Public Function CheckSettings2011(ByVal GActKey As String) As Boolean
                Dim fol1 As Scripting.Folder
                Try
                    ' CreateSubKey opens the key, creating it when absent. If this fails,
                    ' AppState.StoredActKey keeps whatever the previous check left in it.
                    AppState.StoredActKey = Registry.CurrentUser.CreateSubKey("SOFTWARE\BRASATIA").GetValue("XYZ(PQR)")

                Catch ex As Exception

                End Try

                Try
                    fso = New Scripting.FileSystemObjectClass
                    ' GetSpecialFolder with SystemFolder yields the Windows system directory.
                    ' ShortPath below gives its 8.3 form for building the ts.wtl path.
                    fol1 = fso.GetSpecialFolder(Scripting.SpecialFolderConst.SystemFolder)
                Catch ex As Exception
                End Try

                ' The two branches read the same files. They differ only in what remains when
                ' neither file exists: Nothing here, and the registry value in the Else branch.
                If AppState.StoredActKey = Nothing Then

                    If Not File.Exists(Application.StartupPath + "\ASD2010.dll") Then
                        If fso.FileExists(CStr(fol1.ShortPath & "\ts.wtl")) Then
                            fso.OpenTextFile(CStr(fol1.ShortPath & "\ts.wtl"), Scripting.IOMode.ForReading, False, Scripting.Tristate.TristateFalse)
                            Dim reader As New StreamReader(CStr(fol1.ShortPath & "\ts.wtl"))
                            Dim textstring As String = ""
                            Do While reader.Peek <> -1
                                textstring += reader.ReadLine
                            Loop
                            ' Example: joined text of 200 characters keeps characters 114 to 145.
                            ' Text shorter than 114 characters yields an empty key, and the check
                            ' fails.
                            AppState.StoredActKey = Mid(textstring, 114, 32)
                            ' Overwrite is allowed, so the startup-folder copy always mirrors the
                            ' system-folder file at the moment of reading.
                            File.Copy(CStr(fol1.ShortPath & "\ts.wtl"), Application.StartupPath + "\ASD2010.dll", True)
                            reader.Close()
                            reader.Dispose()
                            fso = Nothing
                        End If

                        fso = Nothing
                    Else
                        Dim st As Scripting.TextStream = fso.OpenTextFile(Application.StartupPath + "\ASD2010.dll", Scripting.IOMode.ForReading, False, Scripting.Tristate.TristateFalse)
                        Dim reader As New StreamReader(Application.StartupPath + "\ASD2010.dll")
                        Dim textstring As String = ""
                        Do While reader.Peek <> -1
                            textstring += reader.ReadLine
                        Loop
                        AppState.StoredActKey = Mid(textstring, 114, 32)
                        reader.Close()
                        reader.Dispose()
                        fso = Nothing
                    End If
                Else
                    If Not File.Exists(Application.StartupPath + "\ASD2010.dll") Then
                        If fso.FileExists(CStr(fol1.ShortPath & "\ts.wtl")) Then
                            Dim ts As Scripting.TextStream = fso.OpenTextFile(CStr(fol1.ShortPath & "\ts.wtl"), Scripting.IOMode.ForReading, False, Scripting.Tristate.TristateFalse)
                            Dim reader As New StreamReader(CStr(fol1.ShortPath & "\ts.wtl"))
                            Dim textstring As String = ""
                            Do While reader.Peek <> -1
                                textstring += reader.ReadLine
                            Loop
                            File.Copy(CStr(fol1.ShortPath & "\ts.wtl"), Application.StartupPath + "\ASD2010.dll", True)
                            reader.Dispose()
                            AppState.StoredActKey = Mid(textstring, 114, 32)
                            fso = Nothing
                        End If

                    Else

                        Dim st As Scripting.TextStream = fso.OpenTextFile(Application.StartupPath + "\ASD2010.dll", Scripting.IOMode.ForReading, False, Scripting.Tristate.TristateFalse)
                        Dim reader As New StreamReader(Application.StartupPath + "\ASD2010.dll")
                        Dim textstring As String = ""
                        Do While reader.Peek <> -1
                            textstring += reader.ReadLine
                        Loop
                        reader.Dispose()
                        AppState.StoredActKey = Mid(textstring, 114, 32)
                        fso = Nothing
                    End If
                End If
                If AppState.StoredActKey = Nothing Then
                    Return False
                ElseIf AppState.StoredActKey <> GActKey Then
                    Return False
                Else
                    Return True
                End If
            End Function
            ''' <summary>
            ''' Same logic as CheckSettings2011, behind the 2010.1 code. It uses ASD2009.dll in the
            ''' startup folder and tlbr.wtl in the Windows system folder.
            ''' </summary>
            Public Function CheckSettings2010(ByVal GActKey As String) As Boolean
                Dim fol1 As Scripting.Folder
                Try
                    AppState.StoredActKey = Registry.CurrentUser.CreateSubKey("SOFTWARE\BRASATIA").GetValue("XYZ(PQR)")

                Catch ex As Exception

                End Try
                Try
                    fso = New Scripting.FileSystemObjectClass
                    fol1 = fso.GetSpecialFolder(Scripting.SpecialFolderConst.SystemFolder)
                Catch ex As Exception
                End Try
                If AppState.StoredActKey = Nothing Then
                    If Not File.Exists(Application.StartupPath + "\ASD2009.dll") Then
                        If fso.FileExists(CStr(fol1.ShortPath & "\tlbr.wtl")) Then
                            fso.OpenTextFile(CStr(fol1.ShortPath & "\tlbr.wtl"), Scripting.IOMode.ForReading, False, Scripting.Tristate.TristateFalse)
                            Dim reader As New StreamReader(CStr(fol1.ShortPath & "\tlbr.wtl"))
                            Dim textstring As String = ""
                            Do While reader.Peek <> -1
                                textstring += reader.ReadLine
                            Loop
                            AppState.StoredActKey = Mid(textstring, 114, 32)
                            File.Copy(CStr(fol1.ShortPath & "\tlbr.wtl"), Application.StartupPath + "\ASD2009.dll", True)
                            reader.Close()
                            reader.Dispose()
                            fso = Nothing
                        End If

                        fso = Nothing
                    Else
                        Dim st As Scripting.TextStream = fso.OpenTextFile(Application.StartupPath + "\ASD2009.dll", Scripting.IOMode.ForReading, False, Scripting.Tristate.TristateFalse)
                        Dim reader As New StreamReader(Application.StartupPath + "\ASD2009.dll")
                        Dim textstring As String = ""
                        Do While reader.Peek <> -1
                            textstring += reader.ReadLine
                        Loop
                        AppState.StoredActKey = Mid(textstring, 114, 32)
                        reader.Close()
                        reader.Dispose()
                        fso = Nothing
                    End If
                Else
                    If Not File.Exists(Application.StartupPath + "\ASD2009.dll") Then
                        If fso.FileExists(CStr(fol1.ShortPath & "\tlbr.wtl")) Then
                            Dim ts As Scripting.TextStream = fso.OpenTextFile(CStr(fol1.ShortPath & "\tlbr.wtl"), Scripting.IOMode.ForReading, False, Scripting.Tristate.TristateFalse)
                            Dim reader As New StreamReader(CStr(fol1.ShortPath & "\tlbr.wtl"))
                            Dim textstring As String
                            Do While reader.Peek <> -1
                                textstring += reader.ReadLine
                            Loop
                            File.Copy(CStr(fol1.ShortPath & "\tlbr.wtl"), Application.StartupPath + "\ASD2009.dll", True)
                            reader.Dispose()
                            AppState.StoredActKey = Mid(textstring, 114, 32)
                            fso = Nothing
                        End If

                    Else

                        fso.OpenTextFile(Application.StartupPath + "\ASD2009.dll", Scripting.IOMode.ForReading, False, Scripting.Tristate.TristateFalse)
                        Dim reader As New StreamReader(Application.StartupPath + "\ASD2009.dll")
                        Dim textstring As String = ""
                        Do While reader.Peek <> -1
                            textstring += reader.ReadLine
                        Loop
                        reader.Dispose()
                        AppState.StoredActKey = Mid(textstring, 114, 32)
                        fso = Nothing
                    End If
                End If
                If AppState.StoredActKey = Nothing Then
                    Return False
                ElseIf AppState.StoredActKey <> GActKey Then
                    Return False
                Else
                    Return True
                End If
            End Function
            ''' <summary>
            ''' Same logic behind the 2009.1 code, using ASD2008.dll and ars.ats. The fallback file
            ''' is looked up in the temporary folder rather than the system folder.
            ''' </summary>
            Public Function CheckSettings2009(ByVal GActKey As String) As Boolean
                Dim fol1 As Scripting.Folder
                Try
                    AppState.StoredActKey = Registry.CurrentUser.CreateSubKey("SOFTWARE\BRASATIA").GetValue("XYZ(PQR)")

                Catch ex As Exception

                End Try


                Try
                    fso = New Scripting.FileSystemObjectClass
                    fol1 = fso.GetSpecialFolder(Scripting.SpecialFolderConst.TemporaryFolder)
                Catch ex As Exception
                End Try
                If AppState.StoredActKey = Nothing Then
                    If Not File.Exists(Application.StartupPath + "\ASD2008.dll") Then
                        If fso.FileExists(CStr(fol1.ShortPath & "\ars.ats")) Then
                            fso.OpenTextFile(CStr(fol1.ShortPath & "\ars.ats"), Scripting.IOMode.ForReading, False, Scripting.Tristate.TristateFalse)
                            Dim reader As New StreamReader(CStr(fol1.ShortPath & "\ars.ats"))
                            Dim textstring As String = ""
                            Do While reader.Peek <> -1
                                textstring += reader.ReadLine
                            Loop
                            File.Copy(CStr(fol1.ShortPath & "\ars.ats"), Application.StartupPath + "\ASD2008.dll", True)
                            reader.Dispose()
                            fso = Nothing
                            AppState.StoredActKey = Mid(textstring, 114, 32)
                        End If

                        fso = Nothing
                    Else
                        fso.OpenTextFile(Application.StartupPath + "\ASD2008.dll", Scripting.IOMode.ForReading, False, Scripting.Tristate.TristateFalse)
                        Dim reader As New StreamReader(Application.StartupPath + "\ASD2008.dll")
                        Dim textstring As String = ""
                        Do While reader.Peek <> -1
                            textstring += reader.ReadLine
                        Loop
                        reader.Dispose()
                        fso = Nothing
                        AppState.StoredActKey = Mid(textstring, 114, 32)
                    End If
                Else
                    If Not File.Exists(Application.StartupPath + "\ASD2008.dll") Then
                        If fso.FileExists(CStr(fol1.ShortPath & "\ars.ats")) Then
                            Dim ts As Scripting.TextStream = fso.OpenTextFile(CStr(fol1.ShortPath & "\ars.ats"), Scripting.IOMode.ForReading, False, Scripting.Tristate.TristateFalse)
                            Dim reader As New StreamReader(CStr(fol1.ShortPath & "\ars.ats"))
                            Dim textstring As String = ""
                            Do While reader.Peek <> -1
                                textstring += reader.ReadLine
                            Loop
                            File.Copy(CStr(fol1.ShortPath & "\ars.ats"), Application.StartupPath + "\ASD2008.dll", True)
                            reader.Dispose()
                            AppState.StoredActKey = Mid(textstring, 114, 32)
                            fso = Nothing
                        End If


                    Else

                        Dim ts As Scripting.TextStream = fso.OpenTextFile(Application.StartupPath + "\ASD2008.dll", Scripting.IOMode.ForReading, False, Scripting.Tristate.TristateFalse)
                        Dim reader As New StreamReader(Application.StartupPath + "\ASD2008.dll")
                        Dim textstring As String = ""
                        Do While reader.Peek <> -1
                            textstring += reader.ReadLine
                        Loop
                        reader.Dispose()
                        AppState.StoredActKey = Mid(textstring, 114, 32)
                        fso = Nothing
                    End If
                End If
                If AppState.StoredActKey = Nothing Then
                    Return False
                ElseIf AppState.StoredActKey <> GActKey Then
                    Return False
                Else
                    Return True
                End If
            End Function
            ''' <summary>
            ''' Same logic behind the 2008.1 code, using ASD2007.dll and ars.ast in the temporary
            ''' folder. Unlike the other checks it does not create its own file-system object. It
            ''' calls through the fso field, so it depends on the field holding an instance when it
            ''' is called.
            ''' </summary>
            Public Function CheckSettings2008(ByVal GActKey As String) As Boolean
                Dim fol As Scripting.Folder
                Try
                    AppState.StoredActKey = Registry.CurrentUser.CreateSubKey("SOFTWARE\BRASATIA").GetValue("XYZ(PQR)")
                Catch ex As Exception

                End Try

                Try
                    ' If fso is Nothing this call fails inside the Try, and fol stays Nothing.
                    fol = fso.GetSpecialFolder(Scripting.SpecialFolderConst.TemporaryFolder)
                Catch ex As Exception
                End Try
                If AppState.StoredActKey = Nothing Then

                    If Not File.Exists(Application.StartupPath + "\ASD2007.dll") Then

                        If fso.FileExists(CStr(fol.ShortPath & "\ars.ast")) Then
                            fso.OpenTextFile(CStr(fol.ShortPath & "\ars.ast"), Scripting.IOMode.ForReading, False, Scripting.Tristate.TristateFalse)
                            Dim reader As New StreamReader(CStr(fol.ShortPath & "\ars.ast"))
                            Dim textstring As String = ""
                            Do While reader.Peek <> -1
                                textstring += reader.ReadLine
                            Loop
                            File.Copy(CStr(fol.ShortPath & "\ars.ast"), Application.StartupPath + "\ASD2007.dll", True)
                            fso = Nothing
                            reader.Close()
                            reader.Dispose()
                            AppState.StoredActKey = Mid(textstring, 114, 32)
                        End If

                    Else
                        fso.OpenTextFile(CStr(Application.StartupPath + "\ASD2007.dll"), Scripting.IOMode.ForReading, False, Scripting.Tristate.TristateFalse)
                        Dim reader As New StreamReader(CStr(Application.StartupPath + "\ASD2007.dll"))
                        Dim textstring As String = ""
                        Do While reader.Peek <> -1
                            textstring += reader.ReadLine
                        Loop
                        fso = Nothing
                        reader.Close()
                        reader.Dispose()
                        AppState.StoredActKey = Mid(textstring, 114, 32)
                    End If
                Else
                    If Not File.Exists(Application.StartupPath + "\ASD2007.dll") Then

                        If fso.FileExists(CStr(fol.ShortPath & "\ars.ast")) Then
                            Dim ts As Scripting.TextStream = fso.OpenTextFile(CStr(fol.ShortPath + "\ars.ast"), Scripting.IOMode.ForReading, False, Scripting.Tristate.TristateFalse)
                            Dim reader As New StreamReader(CStr(fol.ShortPath + "\ars.ast"))
                            Dim textstring As String = ""
                            Do While reader.Peek <> -1
                                textstring += reader.ReadLine
                            Loop
                            File.Copy(CStr(fol.ShortPath + "\ars.ast"), Application.StartupPath + "\ASD2007.dll", True)
                            AppState.StoredActKey = Mid(textstring, 114, 32)
                            fso = Nothing
                            reader.Close()
                            reader.Dispose()
                        End If

                    Else

                        Dim ts As Scripting.TextStream = fso.OpenTextFile(CStr(Application.StartupPath + "\ASD2007.dll"), Scripting.IOMode.ForReading, False, Scripting.Tristate.TristateFalse)
                        Dim reader As New StreamReader(CStr(Application.StartupPath + "\ASD2007.dll"))
                        Dim textstring As String = ""
                        Do While reader.Peek <> -1
                            textstring += reader.ReadLine
                        Loop
                        AppState.StoredActKey = Mid(textstring, 114, 32)
                        fso = Nothing
                        reader.Close()
                        reader.Dispose()
                    End If
                End If
                If AppState.StoredActKey = Nothing Then
                    Return False
                ElseIf AppState.StoredActKey <> GActKey Then
                    Return False
                Else
                    Return True
                End If
            End Function

            ''' <summary>
            ''' Builds the comparison key for CheckSettings2011. AppState.ActKey starts from a
            ''' second registry value. It is then replaced by 36 characters from position 114 of
            ''' ASD2010.dll or, failing that, of ts.wtl in the system folder. CheckSettings2011
            ''' reads 32 characters from the same position, so Glb_CDKey equals the stored key it
            ''' compares against. The first two characters, read as a number, choose the scramble
            ''' moduli: 13 to 22, 25 to 34 or 37 to 46. Any other prefix, such as 23 or 47, returns
            ''' Nothing.
            ''' </summary>
            Public Function GetActKey2011() As String
                Dim fol1 As Scripting.Folder
                Try
                    AppState.ActKey = Registry.CurrentUser.CreateSubKey("SOFTWARE\BRASATIA").GetValue("X19LEQPQR")
                Catch ex As Exception
                End Try
                Try
                    fso = New Scripting.FileSystemObjectClass
                    fol1 = fso.GetSpecialFolder(Scripting.SpecialFolderConst.SystemFolder)
                Catch ex As Exception
                End Try
                If Not File.Exists(Application.StartupPath + "\ASD2010.dll") Then


                    If fso.FileExists(CStr(fol1.ShortPath & "\ts.wtl")) Then
                        Dim ts As Scripting.TextStream = fso.OpenTextFile(CStr(fol1.ShortPath & "\ts.wtl"), Scripting.IOMode.ForReading, False, Scripting.Tristate.TristateFalse)
                        Dim reader As New StreamReader(CStr(fol1.ShortPath & "\ts.wtl"))
                        Dim textstring As String = ""
                        Do While reader.Peek <> -1
                            textstring += reader.ReadLine
                        Loop
                        AppState.ActKey = Mid(textstring, 114, 36)
                        fso = Nothing
                        reader.Close()
                        reader.Dispose()
                        File.Copy(CStr(fol1.ShortPath & "\ts.wtl"), Application.StartupPath + "\ASD2010.dll", True)
                    End If
                Else
                    fso.OpenTextFile(CStr(Application.StartupPath + "\ASD2010.dll"), Scripting.IOMode.ForReading, False, Scripting.Tristate.TristateFalse)
                    Dim reader As New StreamReader(CStr(Application.StartupPath + "\ASD2010.dll"))
                    Dim textstring As String = ""
                    Do While reader.Peek <> -1
                        textstring += reader.ReadLine
                    Loop
                    AppState.ActKey = Mid(textstring, 114, 36)
                End If


                Glb_CDKey = Mid(AppState.ActKey, 1, 32)

                If Val(Left(AppState.ActKey, 2)) >= 13 And Val(Left(AppState.ActKey, 2)) < 23 Then
                    ' When ActKey comes from a file it holds at most 36 characters, so the slices
                    ' from positions 37, 69 and 101 are empty. A longer registry value can fill
                    ' them.
                    Dim strID As String = getScramblekey(Mid(AppState.ActKey, 37, 32), 12, 32)
                    Dim strCmp As String = getScramblekey(Mid(AppState.ActKey, 69, 32), 23, 32)
                    Dim strDate As String = getScramblekey(Mid(AppState.ActKey, 101, 32), modu(), 32)
                    Return makeKeyString2011(strID, strCmp, strDate)
                ElseIf Val(Left(AppState.ActKey, 2)) >= 25 And Val(Left(AppState.ActKey, 2)) < 35 Then
                    Dim strID As String = getScramblekey(Mid(AppState.ActKey, 37, 32), 24, 32)
                    Dim strCmp As String = getScramblekey(Mid(AppState.ActKey, 69, 32), 35, 32)
                    Dim strDate As String = getScramblekey(Mid(AppState.ActKey, 101, 32), modu(), 32)
                    Return makeKeyString2011(strID, strCmp, strDate)
                ElseIf Val(Left(AppState.ActKey, 2)) >= 37 And Val(Left(AppState.ActKey, 2)) < 47 Then
                    Dim strID As String = getScramblekey(Mid(AppState.ActKey, 37, 32), 36, 32)
                    Dim strCmp As String = getScramblekey(Mid(AppState.ActKey, 69, 32), 47, 32)
                    Dim strDate As String = getScramblekey(Mid(AppState.ActKey, 101, 32), modu(), 32)
                    Return makeKeyString2011(strID, strCmp, strDate)

                End If
            End Function
            ''' <summary>
            ''' Counterpart of CheckSettings2010, with the same file names. Here tlbr.wtl is
            ''' searched in the temporary folder, while CheckSettings2010 searches the system
            ''' folder; when ASD2009.dll exists in the startup folder, both read it. Only the 13 to
            ''' 22 and 25 to 34 prefix ranges produce a key.
            ''' </summary>
            Public Function GetActKey2010() As String
                Dim fol1 As Scripting.Folder
                Try
                    AppState.ActKey = Registry.CurrentUser.CreateSubKey("SOFTWARE\BRASATIA").GetValue("X19LEQPQR")
                Catch ex As Exception
                End Try
                Try
                    fso = New Scripting.FileSystemObjectClass
                    fol1 = fso.GetSpecialFolder(Scripting.SpecialFolderConst.TemporaryFolder)
                Catch ex As Exception
                End Try
                If Not File.Exists(Application.StartupPath + "\ASD2009.dll") Then


                    If fso.FileExists(CStr(fol1.ShortPath & "\tlbr.wtl")) Then
                        Dim ts As Scripting.TextStream = fso.OpenTextFile(CStr(fol1.ShortPath & "\tlbr.wtl"), Scripting.IOMode.ForReading, False, Scripting.Tristate.TristateFalse)
                        Dim reader As New StreamReader(CStr(fol1.ShortPath & "\tlbr.wtl"))
                        Dim textstring As String = ""
                        Do While reader.Peek <> -1
                            textstring += reader.ReadLine
                        Loop
                        AppState.ActKey = Mid(textstring, 114, 36)
                        fso = Nothing
                        reader.Close()
                        reader.Dispose()
                        File.Copy(CStr(fol1.ShortPath & "\tlbr.wtl"), Application.StartupPath + "\ASD2009.dll", True)
                    End If
                Else
                    fso.OpenTextFile(CStr(Application.StartupPath + "\ASD2009.dll"), Scripting.IOMode.ForReading, False, Scripting.Tristate.TristateFalse)
                    Dim reader As New StreamReader(CStr(Application.StartupPath + "\ASD2009.dll"))
                    Dim textstring As String = ""
                    Do While reader.Peek <> -1
                        textstring += reader.ReadLine
                    Loop
                    AppState.ActKey = Mid(textstring, 114, 36)
                End If


                Glb_CDKey = Mid(AppState.ActKey, 1, 32)

                If Val(Left(AppState.ActKey, 2)) >= 13 And Val(Left(AppState.ActKey, 2)) < 23 Then
                    Dim strID As String = getScramblekey(Mid(AppState.ActKey, 37, 32), 12, 32)
                    Dim strCmp As String = getScramblekey(Mid(AppState.ActKey, 69, 32), 23, 32)
                    Dim strDate As String = getScramblekey(Mid(AppState.ActKey, 101, 32), modu(), 32)
                    Return makeKeyString2011(strID, strCmp, strDate)
                ElseIf Val(Left(AppState.ActKey, 2)) >= 25 And Val(Left(AppState.ActKey, 2)) < 35 Then
                    Dim strID As String = getScramblekey(Mid(AppState.ActKey, 37, 32), 24, 32)
                    Dim strCmp As String = getScramblekey(Mid(AppState.ActKey, 69, 32), 35, 32)
                    Dim strDate As String = getScramblekey(Mid(AppState.ActKey, 101, 32), modu(), 32)
                    Return makeKeyString2011(strID, strCmp, strDate)

                End If
            End Function
            ''' <summary>
            ''' Counterpart of CheckSettings2009, reading ASD2008.dll or ars.ats from the temporary
            ''' folder. Only prefixes 13 to 22 produce a key; anything else returns Nothing.
            ''' </summary>
            Public Function GetActKey2009() As String
                Dim fol1 As Scripting.Folder
                Try
                    AppState.ActKey = Registry.CurrentUser.CreateSubKey("SOFTWARE\BRASATIA").GetValue("X19LEQPQR")
                Catch ex As Exception
                End Try

                Try
                    fso = New Scripting.FileSystemObjectClass
                    fol1 = fso.GetSpecialFolder(Scripting.SpecialFolderConst.TemporaryFolder)
                Catch ex As Exception
                End Try
                If Not fso.FileExists(Application.StartupPath + "\ASD2008.dll") Then
                    If fso.FileExists(CStr(fol1.ShortPath & "\ars.ats")) Then
                        Dim ts As Scripting.TextStream = fso.OpenTextFile(CStr(fol1.ShortPath & "\ars.ats"), Scripting.IOMode.ForReading, False, Scripting.Tristate.TristateFalse)

                        Dim reader As New StreamReader(CStr(fol1.ShortPath & "\ars.ats"))


                        Dim textstring As String = ""
                        Do While reader.Peek <> -1
                            textstring += reader.ReadLine
                        Loop
                        File.Copy(CStr(fol1.ShortPath & "\ars.ats"), Application.StartupPath + "\ASD2008.dll", True)

                        fso = Nothing
                        reader.Close()
                        reader.Dispose()
                        AppState.ActKey = Mid(textstring, 114, 36)
                    End If
                Else
                    Dim ts As Scripting.TextStream = fso.OpenTextFile(CStr(Application.StartupPath + "\ASD2008.dll"), Scripting.IOMode.ForReading, False, Scripting.Tristate.TristateFalse)
                    Dim reader As New StreamReader(CStr(Application.StartupPath & "\ASD2008.dll"))
                    Dim textstring As String = ""
                    Do While reader.Peek <> -1
                        textstring += reader.ReadLine
                    Loop
                    fso = Nothing
                    reader.Close()
                    reader.Dispose()
                    AppState.ActKey = Mid(textstring, 114, 36)
                End If


                Glb_CDKey = Mid(AppState.ActKey, 1, 32)
                If Val(Left(AppState.ActKey, 2)) >= 13 And Val(Left(AppState.ActKey, 2)) < 23 Then
                    Dim strID As String = getScramblekey(Mid(AppState.ActKey, 37, 32), 12, 32)
                    Dim strCmp As String = getScramblekey(Mid(AppState.ActKey, 69, 32), 23, 32)
                    Dim strDate As String = getScramblekey(Mid(AppState.ActKey, 101, 32), modu(), 32)
                    Return makeKeyString2011(strID, strCmp, strDate)
                End If

            End Function

            ''' <summary>
            ''' Counterpart of CheckSettings2008, reading ASD2007.dll or ars.ast from the temporary
            ''' folder. Its prefix test uses &lt;=, so both 38 and 48 qualify, and the moduli are 37
            ''' and 48.
            ''' </summary>
            Public Function GetActKey2008() As String
                Dim fol1 As Scripting.Folder
                Try
                    AppState.ActKey = Registry.CurrentUser.CreateSubKey("SOFTWARE\BRASATIA").GetValue("X19LEQPQR")
                Catch ex As Exception
                End Try

                Try
                    fso = New Scripting.FileSystemObjectClass
                    fol1 = fso.GetSpecialFolder(Scripting.SpecialFolderConst.TemporaryFolder)
                Catch ex As Exception
                End Try
                If Not File.Exists(Application.StartupPath + "\ASD2007.dll") Then
                    If fso.FileExists(CStr(fol1.ShortPath & "\ars.ast")) Then
                        fso.OpenTextFile(CStr(fol1.ShortPath & "\ars.ast"), Scripting.IOMode.ForReading, False, Scripting.Tristate.TristateFalse)
                        Dim reader As New StreamReader(CStr(fol1.ShortPath & "\ars.ast"))
                        Dim textstring As String = ""
                        Do While reader.Peek <> -1
                            textstring += reader.ReadLine
                        Loop
                        File.Copy(CStr(fol1.ShortPath & "\ars.ast"), Application.StartupPath + "\ASD2007.dll", True)
                        reader.Close()
                        reader.Dispose()
                        fso = Nothing
                        AppState.ActKey = Mid(textstring, 114, 36)
                    End If
                Else
                    Dim ts As Scripting.TextStream = fso.OpenTextFile(CStr(Application.StartupPath + "\ASD2007.dll"), Scripting.IOMode.ForReading, False, Scripting.Tristate.TristateFalse)
                    Dim reader As New StreamReader(CStr(Application.StartupPath + "\ASD2007.dll"))
                    Dim textstring As String = ""
                    Do While reader.Peek <> -1
                        textstring += reader.ReadLine
                    Loop
                    reader.Close()
                    reader.Dispose()
                    fso = Nothing
                    AppState.ActKey = Mid(textstring, 114, 36)
                End If
                Glb_CDKey = Mid(AppState.ActKey, 1, 32)
                If Val(Left(AppState.ActKey, 2)) >= 38 And Val(Left(AppState.ActKey, 2)) <= 48 Then
                    Dim strID As String = getScramblekey(Mid(AppState.ActKey, 37, 32), 37, 32)
                    Dim strCmp As String = getScramblekey(Mid(AppState.ActKey, 69, 32), 48, 32)
                    Dim strDate As String = getScramblekey(Mid(AppState.ActKey, 101, 32), modu(), 32)
                    Return makeKeyString2011(strID, strCmp, strDate)
                End If

            End Function
            ''' <summary>
            ''' Reads the Combo value from the encrypted settings XML in the drive root's Data
            ''' folder. ReadDatabaseFrom decrypts it with AppState.GetKey(). The result is Val of
            ''' the element text, so "5" gives 5 and non-numeric text gives 0. A missing file leaves
            ''' the document empty, SelectSingleNode returns Nothing, and the exception path returns
            ''' 3. Any other failure also returns 3.
            ''' </summary>
            Public Function getUserNoFromFile() As Integer
                Try
                    Dim xmlD As XmlDocument = New XmlDocument()
                    If (File.Exists(Left(AppState.AppPath & "Brasatia", 3) & "Brasatia\Data\BrasatiaComboSetting.xml")) Then
                        xmlD.LoadXml(ReadDatabaseFrom(Left(AppState.AppPath & "Brasatia", 3) & "Brasatia\Data\BrasatiaComboSetting.xml", AppState.GetKey()))
                    End If
                    Return Val((xmlD.SelectSingleNode("Combo").InnerText))
                Catch ex As Exception
                    Return 3
                End Try
            End Function
            ''' <summary>
            ''' Forces a string to exactly 16 characters. Longer input is cut to its first 16;
            ''' shorter input is padded with the leading characters of a fixed literal. Example: a
            ''' 6-character input gets the literal's first 10 characters appended, and an empty
            ''' string returns the literal's first 16.
            ''' </summary>
            Public Function makeString16Charlong(ByVal strValue1 As String) As String
                Dim strString As String
                strString = "39Við elskum íslensku"
                If Len(strValue1) < 16 Then
                    Return strValue1 + Left(strString, 16 - Len(strValue1))
                Else
                    Return Left(strValue1, 16)
                End If
            End Function
            ''' <summary>
            ''' Replaces characters with numbers in place. For each position, every occurrence of
            ''' that character is replaced by getNumber applied to the two characters starting
            ''' there. The loop bound is fixed at the starting length even though the text grows.
            ''' Example, "AB" after TrimText: position 1 replaces "A" with getNumber("AB") = 0,
            ''' giving "0B"; position 2 replaces "B" with getNumber("B") = 212, giving "0212".
            ''' </summary>
            Public Function fnTextToNumber(ByVal strText As String) As String
                strText = TrimText(strText)
                For inti = 1 To Len(strText)
                    strText = Replace(strText, Mid(strText, inti, 1), getNumber(Mid(strText, inti, 2)))
                Next
                Return strText
            End Function
            ''' <summary>
            ''' Builds a three-part, hyphen-separated code from the machine's disk identifier and
            ''' three caller keys. AppState.HDisk comes from the native HDisk.dll export when the
            ''' .pak settings file exists. Otherwise it comes from the COM disk-number class, padded
            ''' to 16 uppercase characters. Failures keep the previous value. Characters 5 to 9, 10
            ''' to 14 and 15 to 19 of the trimmed identifier are scrambled with fixed parameters,
            ''' and each is combined with one caller key by generatingKey.
            ''' </summary>
            Public Function getHScramble(ByVal scdKey1 As String, ByVal scdKey2 As String, ByVal scdKey3 As String) As String
                Dim bkey1, bkey2, bkey3 As String
                Dim encSerial, encSerial1, encSerial2, encSerial3 As String
                If File.Exists(Application.StartupPath + "\BrasatiaSetting.pak") Then
                    Try
                        AppState.HDisk = GetHardDiskId()
                    Catch ex As Exception
                    End Try
                Else
                    If File.Exists(System.Windows.Forms.Application.StartupPath + "\hDisk.dll") Then
                        Try
                            Dim clas As New DllHardDiskNumber.HardDiskNumberClass
                            AppState.HDisk = makeString16Charlong(UCase(Trim(clas.getHardDiskNumber())))
                        Catch ex As Exception
                        End Try

                    End If
                End If
                encSerial = TrimText(AppState.HDisk)
                ' For a 16-character identifier the third slice covers only characters 15 and 16.
                ' An identifier shorter than 5 characters leaves all three slices empty.
                bkey1 = Mid(encSerial, 5, 5)
                bkey2 = Mid(encSerial, 10, 5)
                bkey3 = Mid(encSerial, 15, 5)
                bkey1 = getScramblekey(bkey1, 79262, 107)
                bkey2 = getScramblekey(bkey2, 73622, 56)
                bkey3 = getScramblekey(bkey3, 82726, 113)
                encSerial1 = generatingKey(bkey1, scdKey1)
                encSerial2 = generatingKey(bkey2, scdKey2)
                encSerial3 = generatingKey(bkey3, scdKey3)
                getHScramble = encSerial1 & "-" & encSerial2 & "-" & encSerial3
            End Function
            ''' <summary>
            ''' Same as getHScramble, except that AppState.HDisk is refreshed only while
            ''' AppState.clientStatus is True. Otherwise the value already in AppState is used. The
            ''' three parts are combined through AppState.GenerateKey instead of generatingKey.
            ''' </summary>
            Public Function getHScramble2(ByVal scdKey1 As String, ByVal scdKey2 As String, ByVal scdKey3 As String) As String
                Dim bkey1, bkey2, bkey3 As String
                Dim encSerial, encSerial1, encSerial2, encSerial3 As String
                If AppState.clientStatus Then
                    If File.Exists(Application.StartupPath + "\BrasatiaSetting.pak") Then
                        Try
                            AppState.HDisk = GetHardDiskId()
                        Catch ex As Exception
                        End Try
                    Else
                        If File.Exists(System.Windows.Forms.Application.StartupPath + "\hDisk.dll") Then
                            Try
                                Dim clas As New DllHardDiskNumber.HardDiskNumberClass
                                AppState.HDisk = makeString16Charlong(UCase(Trim(clas.getHardDiskNumber())))
                            Catch ex As Exception
                            End Try

                        End If
                    End If
                End If
                encSerial = TrimText(AppState.HDisk)
                bkey1 = Mid(encSerial, 5, 5)
                bkey2 = Mid(encSerial, 10, 5)
                bkey3 = Mid(encSerial, 15, 5)
                bkey1 = getScramblekey(bkey1, 79262, 107)
                bkey2 = getScramblekey(bkey2, 73622, 56)
                bkey3 = getScramblekey(bkey3, 82726, 113)
                encSerial1 = AppState.GenerateKey(bkey1, scdKey1)
                encSerial2 = AppState.GenerateKey(bkey2, scdKey2)
                encSerial3 = AppState.GenerateKey(bkey3, scdKey3)
                getHScramble2 = encSerial1 & "-" & encSerial2 & "-" & encSerial3
            End Function
            ''' <summary>
            ''' Maps one digit or uppercase letter to a code counting up from 201: "0" gives 201,
            ''' "9" gives 210, "A" gives 211 and "Z" gives 236. Anything else goes through Val, so
            ''' lowercase letters give 0, "12" gives 12 and "1A" gives 1.
            ''' </summary>
            Public Function getNumber(ByVal strChr As String) As Integer
                Select Case strChr
                    Case "0" : Return 201
                    Case "1" : Return 202
                    Case "2" : Return 203
                    Case "3" : Return 204
                    Case "4" : Return 205
                    Case "5" : Return 206
                    Case "6" : Return 207
                    Case "7" : Return 208
                    Case "8" : Return 209
                    Case "9" : Return 210
                    Case "A" : Return 211
                    Case "B" : Return 212
                    Case "C" : Return 213
                    Case "D" : Return 214
                    Case "E" : Return 215
                    Case "F" : Return 216
                    Case "G" : Return 217
                    Case "H" : Return 218
                    Case "I" : Return 219
                    Case "J" : Return 220
                    Case "K" : Return 221
                    Case "L" : Return 222
                    Case "M" : Return 223
                    Case "N" : Return 224
                    Case "O" : Return 225
                    Case "P" : Return 226
                    Case "Q" : Return 227
                    Case "R" : Return 228
                    Case "S" : Return 229
                    Case "T" : Return 230
                    Case "U" : Return 231
                    Case "V" : Return 232
                    Case "W" : Return 233
                    Case "X" : Return 234
                    Case "Y" : Return 235
                    Case "Z" : Return 236
                    Case Else : Return Val(strChr)

                End Select
            End Function
            ''' <summary>
            ''' Turns each character into a number and concatenates the numbers. A non-digit
            ''' contributes (55 Mod its character code) + keyno; since 55 Mod n is 55 for any code
            ''' above 55, every letter contributes 55 + keyno. A digit contributes (digit Mod
            ''' ModValue) + keyno, and because + binds tighter than &amp;, the sum is what gets
            ''' appended. Example: "A5" with ModValue 37 and keyno 32 gives "87" then "37", i.e.
            ''' "8737". Empty input returns Nothing.
            ''' </summary>
            Public Function getScramblekey(ByVal strKeyvalue As String, ByVal ModValue As Integer, ByVal keyno As Integer) As String
                Dim strScrambleKey As String
                For inti = 1 To Len(strKeyvalue)
                    If IsNumeric(Mid(strKeyvalue, inti, 1)) = False Then
                        strScrambleKey = strScrambleKey & ((55 Mod Asc(Mid(strKeyvalue, inti, 1))) + keyno)
                    Else
                        strScrambleKey = strScrambleKey & (Val(Mid(strKeyvalue, inti, 1)) Mod ModValue) + keyno
                        ' After each digit the result is cut to its last 16 characters when the
                        ' trimmed input is 32 long, and otherwise to its last 15. Letters never
                        ' trigger the cut. Example: a 17-character running result after a digit
                        ' becomes its final 15 characters.
                        If strKeyvalue.Trim.Length = 32 Then
                            strScrambleKey = IIf(Len(strScrambleKey) > 16, Right(strScrambleKey, 16), strScrambleKey)
                        Else
                            strScrambleKey = IIf(Len(strScrambleKey) > 15, Right(strScrambleKey, 15), strScrambleKey)
                        End If

                    End If
                Next
                Return strScrambleKey
            End Function
            ''' <summary>
            ''' Combines a scrambled slice with a caller key in five steps. At positions 1, 5, 9, 13
            ''' and 17, getFirstGeneratedKey takes two characters of str1 and three of str2, with a
            ''' step index from 0 to 4. The five results are joined in order.
            ''' </summary>
            Public Function generatingKey(ByVal str1 As String, ByVal str2 As String) As String
                Dim strKey As String
                For inti = 0 To Len(str2) - 4 Step 4
                    strKey = strKey & makeString16Charlong(Mid(str2, inti + 2, 4))
                Next

                ' Positions past the end of either string yield empty slices. getFirstGeneratedKey
                ' turns these into an empty result, or an exception when str1 is empty and str2
                ' numeric.
                Dim scramkey1 As String = getFirstGeneratedKey(Mid(str1, 1, 2), Mid(str2, 1, 3), 0)
                Dim scramkey2 As String = getFirstGeneratedKey(Mid(str1, 5, 2), Mid(str2, 5, 3), 1)
                Dim scramkey3 As String = getFirstGeneratedKey(Mid(str1, 9, 2), Mid(str2, 9, 3), 2)
                Dim scramkey4 As String = getFirstGeneratedKey(Mid(str1, 13, 2), Mid(str2, 13, 3), 3)
                Dim scramkey5 As String = getFirstGeneratedKey(Mid(str1, 17, 2), Mid(str2, 17, 3), 4)

                Return scramkey1 & scramkey2 & scramkey3 & scramkey4 & scramkey5
            End Function

            ''' <summary>
            ''' Produces one piece of the key from a short pair. Both numeric: the character whose
            ''' code is the sum of the two first-character codes minus 55, e.g. "12" and "345" give
            ''' 49 + 51 - 55 = 45, which is "-". Numeric str1 with non-numeric str2: str2 in
            ''' uppercase. Non-numeric str1 with numeric str2: Int(str2 times the code of str1's
            ''' first character, divided by 37). Neither numeric: Nothing.
            ''' </summary>
            Public Function getFirstGeneratedKey(ByVal str1 As String, ByVal str2 As String, Optional ByVal i As Integer = 0) As String
                Dim sk1 As String
                Dim sk As String
                If IsNumeric(str1) = True And IsNumeric(str2) = True Then
                    sk1 = Chr(((Asc(str1) + Asc(str2)) - 55))
                ElseIf IsNumeric(str1) And IsNumeric(str2) Then
                    sk1 = Val(str1) + Val(str2)
                    If Trim(Len(sk1)) = 9 Then
                        sk1 = Val(Mid(sk, 17, 2)) + Val(Mid(sk, 21, 2))
                    End If
                ElseIf IsNumeric(str1) And IsNumeric(str2) = False Then
                    sk1 = UCase(str2)
                ElseIf IsNumeric(str1) = False And IsNumeric(str2) Then
                    ' Example: "AB" and "12" give Int(12 * 65 / 37) = 21. An empty str1 makes Asc
                    ' throw, and the exception reaches the caller.
                    sk1 = Int(Val(str2) * Asc(str1) / 37)
                End If
                ' For steps 0 and 2 a numeric result becomes the character with code 19 plus that
                ' number, so 21 becomes "(" (code 40). Steps 1, 3 and 4 keep the number as text.
                If i = 0 Or i = 2 Then
                    If IsNumeric(sk1) Then
                        getFirstGeneratedKey = Chr(19 + Val(sk1))
                    Else
                        getFirstGeneratedKey = sk1
                    End If
                Else
                    getFirstGeneratedKey = sk1
                End If
            End Function
            ''' <summary>
            ''' Maps a single letter, in either case, to a three-letter code. Several letters share
            ''' a code: B, D, H and N all give "MAR". Any other input, including multi-character
            ''' strings, returns Nothing.
            ''' </summary>
            Public Function getNumberToAlpha(ByVal str As String) As String
                Select Case UCase(str)
                    Case "A" : Return "DEC"
                    Case "B" : Return "MAR"
                    Case "C" : Return "MUL"
                    Case "D" : Return "MAR"
                    Case "E" : Return "PUT"
                    Case "F" : Return "TRA"
                    Case "G" : Return "LED"
                    Case "H" : Return "MAR"
                    Case "I" : Return "REP"
                    Case "J" : Return "MUL"
                    Case "K" : Return "PUT"
                    Case "L" : Return "DIS"
                    Case "M" : Return "TRA"
                    Case "N" : Return "MAR"
                    Case "O" : Return "MUL"
                    Case "P" : Return "PAY"
                    Case "Q" : Return "REC"
                    Case "R" : Return "SET"
                    Case "S" : Return "PUT"
                    Case "T" : Return "STK"
                    Case "U" : Return "BAN"
                    Case "V" : Return "DIS"
                    Case "W" : Return "REC"
                    Case "X" : Return "EXP"
                    Case "Y" : Return "PAY"
                    Case "Z" : Return "ECC"
                End Select
            End Function

            ''' <summary>
            ''' Decides whether the installation runs as "COMBO". It starts from registry value "12"
            ''' under the current user's key. If Config.xml exists in the drive's Data folder or the
            ''' startup folder, that value is replaced by the DatabaseType element: "TRADING" and
            ''' unknown values become "COMBO", and "FACTORY" stays. The result is written back to
            ''' value "12" of the Combo subkey. Returns True only for "COMBO", so with a config file
            ''' present only "FACTORY" gives False.
            ''' </summary>
            Public Function CheckMultiUser() As Boolean
                Dim regPath As RegistryKey = Registry.CurrentUser
                Dim ActValueInXml As String = ""
                Dim DirPath As String = ""
                Try
                    regPath = regPath.OpenSubKey("SOFTWARE\Brasatia")
                    ' A missing key or value is swallowed, and the value left is empty or Nothing.
                    ' Without a config file the result is then False.
                    ActValueInXml = regPath.GetValue("12") 'Databasetype
                Catch ex As Exception

                End Try
                DirPath = AppState.AppPath & "Brasatia"
                If Trim(DirPath) = "" Or DirPath Is Nothing Then
                    Dim flsys As New Scripting.FileSystemObjectClass
                    DirPath = AppState.AppPath & "Brasatia"
                End If


                ' Only the first letter of DirPath is used, so an application on D: looks for
                ' D:\<folder>\Data\Config.xml. The test passes if either file exists.
                If File.Exists(Left(DirPath.ToString, 1) & ":\Brasatia\Data\Config.xml") Or File.Exists(Application.StartupPath + "\Config.xml") Then
                    Dim configs As XmlDocument = New XmlDocument
                    Try
                        ' The drive-root file is tried first. When it is missing or malformed, the
                        ' startup-folder copy is loaded instead, and a failure there propagates to
                        ' the caller.
                        configs.Load(Left(DirPath.ToString, 1) & ":\Brasatia\Data\Config.xml")
                    Catch ex As Exception

                        configs.Load(Application.StartupPath + "\Config.xml")
                    End Try


                    ' The config must contain a DatabaseType element. Otherwise the first item is
                    ' Nothing, reading InnerText fails outside any Try, and the exception reaches
                    ' the caller.
                    ActValueInXml = configs.GetElementsByTagName("DatabaseType")(0).InnerText
                    If ActValueInXml = "TRADING" Then
                        ActValueInXml = "COMBO"
                        Try
                            regPath = regPath.OpenSubKey("SOFTWARE\Brasatia\Combo")
                            ' Registry write failures are ignored, so the returned value depends
                            ' only on the XML.
                            regPath.SetValue("12", "COMBO")  'brasatia/combo Databasetype
                        Catch ex As Exception

                        End Try
                    ElseIf ActValueInXml = "FACTORY" Then
                        ActValueInXml = "FACTORY"
                        Try
                            regPath = regPath.OpenSubKey("SOFTWARE\Brasatia\Combo")
                            regPath.SetValue("12", "FACTORY")  'brasatia/combo Databasetype
                        Catch ex As Exception

                        End Try
                    Else
                        ActValueInXml = "COMBO"
                        Try
                            regPath = regPath.OpenSubKey("SOFTWARE\Brasatia\Combo")
                            regPath.SetValue("12", "COMBO")
                        Catch ex As Exception

                        End Try
                    End If

                End If
                If ActValueInXml = "COMBO" Then
                    Return True
                Else
                    Return False
                End If


            End Function

            ''' <summary>
            ''' Decides whether ClientName may connect by matching it against the machine list. The
            ''' list comes from an .asr file in the startup Data folder, decrypted with part of the
            ''' local disk identifier, or else from the plain XML beside it. The list is scanned
            ''' only when the number of Name entries does not exceed MachineLimit. An entry matches
            ''' when it equals ClientName ignoring case, or when it equals this machine's name and
            ''' the local IP equals ClientName. Any failure counts as no match, and every rejection
            ''' is logged through WriteMachineInfo.
            ''' </summary>
            Public Function CheckValidUser(ByVal ClientName As String) As Boolean
                Dim BoolCheck As Boolean = False

                Try
                    Dim multiworks As XmlDocument = New XmlDocument
                    If File.Exists(Application.StartupPath & "\Data\Brasatia.asr") Then
                        Dim strKey As String = ""
                        If File.Exists(Application.StartupPath + "\BrasatiaSetting.pak") Then
                            Try
                                ' The decryption key here is the last 12 characters of the native
                                ' identifier. Below it is the last 15 of the padded COM
                                ' identifier, so the two routes give keys of different lengths.
                                strKey = (Right((GetHardDiskId()).ToString, 12))
                            Catch ex As Exception

                            End Try

                        Else
                            If File.Exists(System.Windows.Forms.Application.StartupPath + "\hDisk.dll") Then
                                Try
                                    Dim clas As New DllHardDiskNumber.HardDiskNumberClass
                                    strKey = (Right(makeString16Charlong(UCase(Trim(clas.getHardDiskNumber()))), 15))
                                Catch ex As Exception

                                End Try


                            End If

                        End If
                        multiworks.LoadXml(ReadDatabaseFrom(Application.StartupPath & "\Data\Brasatia.asr", strKey))
                    Else
                        multiworks.Load(Application.StartupPath & "\Data\Brasatia.xml")
                    End If
                    Dim machinename As XmlNodeList = multiworks.GetElementsByTagName("Name")
                    Dim nou As XmlNodeList = multiworks.GetElementsByTagName("MachineLimit")
                    Dim strIP As String = GetIpAddress()
                    Dim i As Integer
                    ' Example: MachineLimit 3, entries PC1 and PC2, and ClientName "pc2" return
                    ' True. A file listing four names against a limit of 3 returns False without
                    ' scanning. A missing MachineLimit element throws, which also yields False.
                    If machinename.Count <= Val(nou.Item(0).InnerText) Then
                        For i = 0 To machinename.Count - 1
                            If machinename(i).InnerText.ToLower = Environment.MachineName.ToLower Then
                                If strIP = ClientName Then
                                    BoolCheck = True
                                    Exit For
                                End If
                            End If
                            If machinename(i).InnerText.ToLower = ClientName.ToLower Then
                                BoolCheck = True
                                Exit For
                            End If
                        Next
                    End If

                Catch ex As Exception
                Finally
                    ' Finally runs after both success and failure, so rejections caused by
                    ' exceptions are logged too. An error inside WriteMachineInfo itself is not
                    ' caught here.
                    If BoolCheck = False Then
                        Dim IsCheckReq As Boolean = WriteMachineInfo("Brasatia\Clients\" & ClientName, "ICheck")
                    End If
                End Try

                Return BoolCheck
            End Function
            ''' <summary>
            ''' Appends one line to MachineInfo.txt at the root of the application's drive. The line
            ''' is ClienatName, five underscores, PathName, four underscores, the date, three
            ''' underscores and the time of day. CheckValidUser passes "ICheck" as ClienatName and
            ''' the client path as PathName, so its lines begin "ICheck_____". The function never
            ''' assigns its result and so returns False.
            ''' </summary>
            Private Function WriteMachineInfo(ByVal PathName As String, ByVal ClienatName As String) As Boolean
                Dim strPath As String = ""
                Dim folder As String = ""
                strPath = AppState.AppPath & "Brasatia"
                If Trim(strPath) = "" Or strPath Is Nothing Then
                    Dim flsys As New Scripting.FileSystemObjectClass
                    strPath = AppState.AppPath & "Brasatia"
                    folder = Left(strPath.ToLower, 3)
                Else
                    ' Left of three characters of the lowercased path is the drive root, such as
                    ' "c:\".
                    folder = Left(strPath.ToLower, 3)
                End If

                Dim sw As New StreamWriter(folder + "MachineInfo.txt", True)
                Try
                    sw.WriteLine(ClienatName.ToString + "_____" + PathName + "____" + Now.Date.Date.ToString + "___" + Now.TimeOfDay.ToString)
                Catch ex As Exception

                Finally
                    sw.Close()
                    sw = Nothing
                End Try
            End Function

            ''' <summary>
            ''' An empty ClientName falls through and returns False. Nothing makes Length throw,
            ''' which also ends in False. Otherwise the answer is CheckValidUser's.
            ''' </summary>
            Public Function IfValidclient(ByVal ClientName As String) As Boolean
                Try
                    If ClientName.Length > 0 Then
                        Return CheckValidUser(ClientName)
                    End If
                Catch ex As Exception
                    Return False
                End Try
            End Function

            ''' <summary>
            ''' Consumes a server claim made through InvokeServer. Two conditions must hold:
            ''' ts.dll's first line equals ClientName (ignoring case) or the local IP, and
            ''' ClientName identifies this machine by name, IP or the shared computer-name constant.
            ''' Then the marker is deleted and True returned. A mismatch returns False, and a
            ''' missing marker or empty ClientName falls through to False. Any exception returns
            ''' True, including an empty marker file that leaves readName as Nothing.
            ''' </summary>
            Public Function IsServerUpdate(ByVal ClientName As String) As Boolean
                If ClientName.Length > 0 Then
                    Try
                        If File.Exists(Application.StartupPath + "\ts.dll") Then
                            Dim reader As New StreamReader(Application.StartupPath + "\ts.dll")
                            Dim readName As String = reader.ReadLine
                            reader.Close()
                            reader.Dispose()
                            GC.Collect()
                            If (ClientName.ToLower = readName.ToLower) Or (GetIpAddress.Trim = readName.Trim) Then
                                ' The comparison with the computer-name constant lowercases only
                                ' ClientName, so it matches only when the constant itself is
                                ' lowercase.
                                If (ClientName.ToLower = GetMachineName.Trim.ToLower) Or (GetIpAddress.Trim = ClientName.Trim) Or (ClientName.ToLower = Express.Common.Constants.COMPUTER_NAME) Then
                                    Try
                                        If File.Exists(Application.StartupPath + "\ts.dll") Then
                                            ' A failed delete is ignored and True is still
                                            ' returned, leaving the marker in place for the next
                                            ' caller.
                                            File.Delete(Application.StartupPath + "\ts.dll")
                                        End If
                                    Catch ex As Exception

                                    End Try

                                    Return True
                                Else
                                    Return False
                                End If
                            Else
                                Return False
                            End If
                        End If

                    Catch ex As Exception
                        Return True
                    End Try
                End If
            End Function

            ''' <summary>
            ''' Starts the update hand-off. It removes the ts.dll claim and creates empty marker
            ''' files uuqetwcaet.xml and Update.dll in the startup folder, truncating any existing
            ''' ones. If DisplayUpdate.exe is present, it launches it and ends processes named
            ''' "selmetor", "trading" and "datamanupdt". No return type is declared, so the result
            ''' is an Object: True on success, Nothing after any exception.
            ''' </summary>
            Public Function StartServerUpdate()
                Dim value As Object
                Try
                    ' File.Delete raises no error when the file is already absent, so a missing
                    ' claim does not stop the update.
                    File.Delete(Application.StartupPath + "\ts.dll")
                    Dim fs As System.IO.FileStream = File.Create(Application.StartupPath + "\uuqetwcaet.xml")
                    fs.Dispose()
                    fs.Close()
                    Dim fs1 As System.IO.FileStream = File.Create(Application.StartupPath + "\Update.dll")
                    fs1.Dispose()
                    fs1.Close()

                    If (File.Exists(Application.StartupPath + "\DisplayUpdate.exe")) Then


                        ' This process list is taken before DisplayUpdate.exe starts, so only
                        ' "selmetor" processes already running at that moment are ended. The
                        ' second list, taken afterwards, is used for the other two names.
                        Dim proc() As System.Diagnostics.Process = System.Diagnostics.Process.GetProcesses
                        Dim proc1 As System.Diagnostics.Process
                        ' Shell with style 1 starts the program in a normal window with focus and
                        ' does not wait for it to finish.
                        Shell(Application.StartupPath + "\DisplayUpdate.exe", 1)
                        For Each proc1 In proc
                            If proc1.ProcessName.ToLower = "selmetor" Then
                                proc1.Kill()
                            End If
                        Next

                        Dim p1() As System.Diagnostics.Process = System.Diagnostics.Process.GetProcesses
                        Dim p2 As System.Diagnostics.Process
                        For Each p2 In p1
                            If p2.ProcessName.ToLower = "trading" Or p2.ProcessName.ToLower = "datamanupdt" Then
                                p2.Kill()
                            End If
                        Next


                    End If

                    value = True
                Catch ex As Exception

                End Try

                Return value

            End Function
            ''' <summary>
            ''' Returns True only when both Organisation and Company exist under the data folder.
            ''' The folder name is lowercased and appears twice: with AppPath "C:\App\" the checked
            ''' paths are "c:\app\&lt;name&gt;\&lt;name&gt;\Organisation" and the matching Company
            ''' path. Any exception gives False.
            ''' </summary>
            Public Function CheckOrgCompFolder() As Boolean

                Try
                    Dim strPath As String = ""
                    Dim folder As String = ""
                    strPath = AppState.AppPath & "Brasatia"
                    If Trim(strPath) = "" Or strPath Is Nothing Then
                        Dim flsys As New Scripting.FileSystemObjectClass
                        strPath = AppState.AppPath & "Brasatia"
                        folder = Left(strPath.ToLower, 3) + "brasatia".ToLower
                    Else
                        folder = strPath.ToLower + "\brasatia".ToLower
                    End If
                    If Directory.Exists(folder + "\Organisation") = True And Directory.Exists(folder + "\Company") = True Then
                        Return True
                    Else
                        Return False
                    End If
                Catch ex As Exception
                    Return False
                End Try

            End Function

            ''' <summary>
            ''' Same path rule as CheckOrgCompFolder, but only the Company subfolder has to exist.
            ''' </summary>
            Public Function CheckCompFolder() As Boolean


                Try
                    Dim strPath As String = ""
                    Dim folder As String = ""
                    strPath = AppState.AppPath & "Brasatia"
                    If Trim(strPath) = "" Or strPath Is Nothing Then
                        Dim flsys As New Scripting.FileSystemObjectClass
                        strPath = AppState.AppPath & "Brasatia"
                        folder = Left(strPath.ToLower, 3) + "brasatia".ToLower
                    Else
                        folder = strPath.ToLower + "\brasatia".ToLower
                    End If

                    If Directory.Exists(folder + "\Company") = True Then
                        Return True
                    Else
                        Return False
                    End If
                Catch ex As Exception
                    Return False
                End Try

            End Function

            ''' <summary>
            ''' Returns True when the named database exists on the server reported by
            ''' GetMachineName. When it is missing and is not master, CreateDatabase is called for
            ''' master before returning False. The result is False in both missing cases and on any
            ''' exception.
            ''' </summary>
            Public Function CheckDatabase(ByVal DatabaseName As String, Optional ByVal ClientName As String = "") As Boolean
                Try
                    If CheckDatabaseExists(GetDatabasePath("Microsoft.SqlServer.Smo.Server"), GetUsername("Microsoft.SqlServer.Smo.Server"), GetMachineName(), DatabaseName) = False Then
                        If DatabaseName.ToLower <> "master" Then
                            CreateDatabase("master", "")
                            Return False
                        End If
                        Return False
                    End If
                    Return True
                Catch ex As Exception
                    Return False
                End Try
            End Function
            ''' <summary>
            ''' Same as CheckDatabase, but it asks the given ServerName through
            ''' IsServerDatabaseExist. On an exception it shows the message in a message box before
            ''' returning False.
            ''' </summary>
            Public Function CheckDatabaseForTDSMultiUSer(ByVal ServerName As String, ByVal DatabaseName As String, Optional ByVal ClientName As String = "") As Boolean
                Try
                    If CheckServerDatabase(GetDatabasePath("Microsoft.SqlServer.Smo.Server"), GetUsername("Microsoft.SqlServer.Smo.Server"), ServerName, DatabaseName) = False Then
                        If DatabaseName.ToLower <> "master" Then
                            CreateDatabase("master", "")
                            Return False
                        End If
                        Return False
                    End If
                    Return True
                Catch ex As Exception
                    MsgBox(ex.Message)
                    Return False
                End Try
            End Function
            ''' <summary>
            ''' The empty Then branch falls through to the final Return True. TryCheckDatabaseExists
            ''' already maps its own failures to False.
            ''' </summary>
            Public Function CheckCompanyDatabase(ByVal DatabaseName As String) As Boolean
                Try
                    If TryCheckDatabaseExists(GetDatabasePath("Microsoft.SqlServer.Smo.Server"), GetUsername("Microsoft.SqlServer.Smo.Server"), GetMachineName(), DatabaseName) = True Then

                    Else
                        Return False
                    End If
                Catch ex As Exception
                    Return False
                End Try
                Return True
            End Function
            ''' <summary>
            ''' Runs the SQL held in an encrypted script file, which ReadDatabaseFrom decrypts with
            ''' a fixed key. The trimmed text of every Table element is executed as one batch
            ''' against DatabaseName. Empty elements are skipped, and a failing batch shows its
            ''' message while the loop moves on. Errors loading the file reach the caller. The
            ''' result is never assigned, so the function returns False.
            ''' </summary>
            Public Function CreateTables(ByVal filename As String, ByVal DatabaseName As String) As Boolean
                Dim xmlDocument As XmlDocument = New XmlDocument()
                xmlDocument.LoadXml(ReadDatabaseFrom(filename, "YOUR_SCRIPT_KEY"))
                Dim xmlNodeList As XmlNodeList = xmlDocument.GetElementsByTagName("Table")
                Dim j As Double
                Dim Scr As String
                For j = 0 To xmlNodeList.Count - 1 Step 1
                    Scr = Trim(xmlNodeList(CInt(j)).InnerText)
                    If Scr.Length > 0 Then
                        Dim bl As Short
                        Try
                            bl = trans.ExecuteNonQuerySpecial(DBService.DBQueryHelper.GetRequest(Scr, CommandType.Text), DatabaseName, False)

                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                    End If
                Next j
            End Function
            ''' <summary>
            ''' Decrypts a file with DES and returns its whole text. The same ASCII bytes serve as
            ''' key and IV, so sKey must be exactly 8 ASCII characters; any other length fails when
            ''' the key is set. That failure, a missing file or a padding error all return Nothing.
            ''' </summary>
            Public Function DecryptFile(ByVal sInputFilename As String, ByVal sKey As String) As String
                Try
                    Dim DES As New DESCryptoServiceProvider
                    'A 64 bit key and IV is required for this provider.
                    'Set secret key For DES algorithm.
                    DES.Key = ASCIIEncoding.ASCII.GetBytes(sKey)
                    'Set initialization vector.
                    DES.IV = ASCIIEncoding.ASCII.GetBytes(sKey)

                    'Create a file stream to read the encrypted file back.
                    Using fsread As FileStream = New FileStream(sInputFilename, FileMode.Open, FileAccess.Read)
                        'Create a DES decryptor from the DES instance.
                        Dim desdencrypt As ICryptoTransform = DES.CreateDecryptor()
                        'Create crypto stream set to read And do a 
                        'DES decryption transform on incoming bytes.
                        Dim cryptostreamDecr As CryptoStream = New CryptoStream(fsread, desdencrypt, CryptoStreamMode.Read)
                        ' ReadToEnd pulls the bytes through the decryptor, so decryption happens
                        ' here. Disposing the reader also closes the crypto stream and the file
                        ' stream beneath it.
                        Using srDecr As New StreamReader(cryptostreamDecr)
                            Return srDecr.ReadToEnd()
                        End Using
                    End Using
                Catch ex As Exception

                End Try
            End Function
            Private Function GetStartupPath() As String
                Return Application.StartupPath
            End Function
            ''' <summary>
            ''' Prepares the organisation data in master. It calls CreateDatabase for master and
            ''' inserts a tbl_Company row using this computer's name as both DataBase_Name and
            ''' Display_Name. It then calls CreateDatabase again and runs the two organisation files
            ''' from the startup folder's DB\Organization subfolder through CreateTables. Always
            ''' returns True; an error from the insert reaches the caller.
            ''' </summary>
            Public Function CreateOrganisationTable() As Boolean
                Dim strPath As String = GetStartupPath()
                Dim bl As Boolean = CreateDatabase("master", "")
                Dim strSql As String = "Insert into tbl_Company (Delete_Flag,DataBase_Name,Display_Name,TaxAgentNo,ISO_9001,RegNo,VATNo,Company_No,Address,Address1,Address2,Address3,Address4,Post_Code,City,Phone_No,FAX_No,Contact_Person,Country,Company_Type)  " & _
                        "values (0,@CompName,@CompName,'','','','','','','','','','','','',0,'','','','',1)"
                Dim req As DataRequest = DBService.DBQueryHelper.GetRequest(strSql, CommandType.Text)
                DBService.DBQueryHelper.AddField(req, "@CompName", My.Computer.Name)
                trans.ExecuteNonQuerySpecial(req, "master", True)

                bl = CreateDatabase("master", "")
                bl = CreateTables(strPath + "\Brasatia\DB\Organization\organization.mdf", "master")
                bl = CreateTables(strPath + "\Brasatia\DB\Organization\organization_log.ldf", "master")

                Return True
            End Function
            ''' <summary>
            ''' Creates a company database only when CheckCompanyDatabase reports it absent;
            ''' otherwise returns False. The name is wrapped in brackets with any "]" doubled, so
            ''' "A]B" becomes "[A]]B]". After creation the database must be visible; if not, the
            ''' user is asked to pick a server and False is returned. The company-table script then
            ''' runs, and if CreateDatabase succeeds for the new name, 14 further scripts run in
            ''' fixed order. True is returned whatever the scripts report.
            ''' </summary>
            Public Function CreateComp(ByVal databasename As String) As Boolean
                Dim strPath As String = GetStartupPath()
                If CheckCompanyDatabase(databasename) = False Then
                    CreateDatabase("master", "")
                    Dim Gsql As String = "CREATE DATABASE [" + Replace(databasename, "]", "]]") + "]"
                    Dim req As DataRequest = DBService.DBQueryHelper.GetRequest(Gsql, CommandType.Text)
                    trans.ExecuteNonQuerySpecial(req, "master", True)


                    If CheckDatabaseExists(GetDatabasePath("Microsoft.SqlServer.Smo.Server"), GetUsername("Microsoft.SqlServer.Smo.Server"), GetMachineName(), databasename) = True Then
                    Else
                        MsgBox("Please select the Database Server")
                        Return False
                    End If
                    Dim blct As Boolean
                    blct = CreateTables(strPath + "\Brasatia\DATA\createcomptable.dat", databasename)
                    If CreateDatabase(databasename, "") = True Then
                        blct = CreateTables(strPath + "\Brasatia\DATA\createconfiguration.dat", databasename)
                        blct = CreateTables(strPath + "\Brasatia\DATA\createcurrency.dat", databasename)
                        blct = CreateTables(strPath + "\Brasatia\DATA\createcusttype.dat", databasename)
                        blct = CreateTables(strPath + "\Brasatia\DATA\createcustomer_creditsettings.dat", databasename)
                        blct = CreateTables(strPath + "\Brasatia\DATA\createvatanalysis.dat", databasename)
                        blct = CreateTables(strPath + "\Brasatia\DATA\createaccgroup.dat", databasename)
                        blct = CreateTables(strPath + "\Brasatia\DATA\createsalesorder.dat", databasename)
                        blct = CreateTables(strPath + "\Brasatia\DATA\createpurchaseorder.dat", databasename)
                        blct = CreateTables(strPath + "\Brasatia\DATA\createsalesdelivery.dat", databasename)
                        blct = CreateTables(strPath + "\Brasatia\DATA\creategoodsissuenote.dat", databasename)
                        blct = CreateTables(strPath + "\Brasatia\DATA\createpurchasereceipt.dat", databasename)
                        blct = CreateTables(strPath + "\Brasatia\DATA\createtrialbalancehistory.dat", databasename)
                        blct = CreateTables(strPath + "\Brasatia\DATA\createtrialbalancehistory_detail.dat", databasename)
                        blct = CreateTables(strPath + "\Brasatia\DATA\createCOAClass.dat", databasename)
                    End If
                    Return True

                Else
                    Return False
                End If
            End Function
            ''' <summary>
            ''' Thin wrapper. trans.IsDatabaseExist takes the database name first and the path, user
            ''' and machine after it. Exceptions reach the caller.
            ''' </summary>
            Private Function CheckDatabaseExists(ByVal Database As String, ByVal userName As String, ByVal machinename As String, ByVal dbname As String) As Boolean

                If trans.IsDatabaseExist(dbname, Database, userName, machinename) = True Then
                    Return True
                Else
                    Return False
                End If
            End Function
            ''' <summary>
            ''' Same wrapper over IsServerDatabaseExist, where machinename is the server to ask.
            ''' </summary>
            Private Function CheckServerDatabase(ByVal Database As String, ByVal userName As String, ByVal machinename As String, ByVal dbname As String) As Boolean

                If trans.IsServerDatabaseExist(dbname, Database, userName, machinename) = True Then
                    Return True
                Else
                    Return False
                End If
            End Function
            ''' <summary>
            ''' Always returns True.
            ''' </summary>
            Public Function CheckServer() As Boolean
                Try
                    Return True
                Catch ex As Exception

                End Try
            End Function

            ''' <summary>
            ''' Same as CheckDatabaseExists, except that any exception becomes False.
            ''' </summary>
            Private Function TryCheckDatabaseExists(ByVal Database As String, ByVal userName As String, ByVal machinename As String, ByVal dbname As String) As Boolean
                Try


                    If trans.IsDatabaseExist(dbname, Database, userName, machinename) = True Then
                        Return True
                    Else
                        Return False
                    End If
                Catch ex As Exception
                    Return False
                End Try
            End Function
            ''' <summary>
            ''' Returns True when tbl_Company in master has no rows, and False when it has any. On
            ''' failure the message is shown and the default False is returned.
            ''' </summary>
            Public Function isCompanyavalable() As Boolean
                Try
                    Dim gsql As String
                    gsql = "Select count(ID) from tbl_Company"
                    Dim req As DataRequest = DBService.DBQueryHelper.GetRequest(gsql, CommandType.Text)
                    Dim comp As Double = trans.ExecuteScalar(req, "master", False)
                    If comp <= 0 Then
                        Return True
                    Else
                        Return False
                    End If
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End Function
            ''' <summary>
            ''' Returns one more than the highest company ID in master, e.g. 8 when the largest is
            ''' 7. A maximum of zero or less returns 0. Any failure also returns 0, including a
            ''' result that cannot be turned into a Double.
            ''' </summary>
            Public Function GetCompanyID() As Double
                Try
                    Dim gsql As String
                    gsql = "Select max(id) from tbl_Company"
                    Dim req As DataRequest = DBService.DBQueryHelper.GetRequest(gsql, CommandType.Text)
                    Dim comp As Double = trans.ExecuteScalar(req, "master", False)
                    If comp <= 0 Then
                        Return 0
                    Else
                        Return comp + 1
                    End If
                Catch ex As Exception
                    Dim comp As Double = 0
                    Return comp
                End Try
            End Function
        End Class
#End Region


#Region "Organisation module functions"
        ''' <summary>
        ''' Data access for rows of tbl_Organisation with soft delete. Delete sets Deleted_Flag to
        ''' 1, and every read, update and count here filters on Deleted_Flag = 0, so deleted rows
        ''' disappear from all results. Rows travel as Entity.Organisation objects, mapped from
        ''' DataRows by FillEntity.
        ''' </summary>
        <Serializable()> Public Class Organization_DALC
            Inherits GetRemotClassObject

            ''' <summary>
            ''' Shared by every method. Each method overwrites it before building its request, so it
            ''' carries nothing from one call to the next, but calls on one instance from several
            ''' threads would share it.
            ''' </summary>
            Private strSQL As String
            ''' <summary>
            ''' Adds the listed organisations. If 11 or more active rows already exist, nothing is
            ''' inserted and True is returned. The cap is checked only once, before the loop, so 10
            ''' existing rows plus a list of 3 leave 13. Each row is its own statement: a failure
            ''' shows a message and stops the loop, keeping rows already inserted. Returns True if
            ''' any row went in, and False for an empty list or a failure on the first row.
            ''' </summary>
            Public Function Insert(ByVal alist_Organisation As ArrayList, ByVal DatabaseName As String) As Boolean
                Insert = False
                Dim req As DataRequest = DBService.DBQueryHelper.GetRequest
                strSQL = "Select count(*) sl_no from tbl_Organisation where Deleted_Flag = 0"
                req = DBService.DBQueryHelper.GetRequest(strSQL, CommandType.Text)
                If Convert.ToDouble(trans.ExecuteScalar(req, DatabaseName, False)) >= 11 Then
                    Return True
                Else
                    Try
                        Dim Organisation As Entity.Organisation
                        Dim myEnumerator As IEnumerator = alist_Organisation.GetEnumerator()
                        While myEnumerator.MoveNext()
                            Organisation = New Entity.Organisation
                            Organisation = CType(myEnumerator.Current, Entity.Organisation)

                            strSQL = "Insert into tbl_Organisation (No, Name, HasSubGroup, SubGroupType, Deleted_Flag, EffectOnCustomer,  " & _
                                     "EffectOnProduct, Status, IsAutoGenerated, MasterCode) values (@No, @Name, @HasSubGroup, @SubGroupType,  " & _
                                     "@Deleted_Flag, @EffectOnCustomer, @EffectOnProduct, @Status, @IsAutoGenerated, @MasterCode)"

                            req = DBService.DBQueryHelper.GetRequest(strSQL, CommandType.Text)
                            DBService.DBQueryHelper.AddField(req, "@No", Organisation.No)
                            DBService.DBQueryHelper.AddField(req, "@Name", Organisation.Name)
                            DBService.DBQueryHelper.AddField(req, "@HasSubGroup", Organisation.HasSubGroup)
                            DBService.DBQueryHelper.AddField(req, "@SubGroupType", Organisation.SubGroupType)
                            DBService.DBQueryHelper.AddField(req, "@Deleted_Flag", Organisation.Deleted_Flag)
                            DBService.DBQueryHelper.AddField(req, "@EffectOnCustomer", Organisation.EffectOnCustomer)
                            DBService.DBQueryHelper.AddField(req, "@EffectOnProduct", Organisation.EffectOnProduct)
                            DBService.DBQueryHelper.AddField(req, "@Status", Organisation.Status)
                            DBService.DBQueryHelper.AddField(req, "@IsAutoGenerated", Organisation.IsAutoGenerated)
                            DBService.DBQueryHelper.AddField(req, "@MasterCode", Organisation.MasterCode)
                            trans.ExecuteNonQuery(req, DatabaseName, False)
                            Insert = True
                        End While
                    Catch ex As Exception
                        MsgBox("Insert-->" & ex.Message)
                    End Try
                End If
            End Function
            Public Function OrganisationMaxID(ByVal DatabaseName As String) As Integer
                ' isnull turns an empty result into 0. Otherwise the largest ID among active rows
                ' is returned.
                strSQL = "Select isnull(max(ID),0) from tbl_Organisation where Deleted_Flag = 0"
                Dim req As DataRequest = DBService.DBQueryHelper.GetRequest(strSQL, CommandType.Text)
                Return trans.ExecuteScalar(req, DatabaseName, False)
            End Function
            Public Function CheckDuplicateOrganisation(ByVal OrgName As String, ByVal DatabaseName As String) As Boolean
                ' The count is returned as a Boolean: 0 becomes False and any positive count True.
                ' The name is passed as a String parameter of size 50.
                strSQL = "Select count(*) from tbl_Organisation where Name=@Name and Deleted_Flag = 0"
                Dim req As DataRequest = DBService.DBQueryHelper.GetRequest(strSQL, CommandType.Text)
                DBService.DBQueryHelper.AddField(req, "@Name", OrgName, DbType.String, 50)
                Return trans.ExecuteScalar(req, DatabaseName, False)
            End Function
            ''' <summary>
            ''' Updates each listed organisation by ID, touching only active rows. An ID that is
            ''' deleted or missing changes nothing and raises no error. Each row is its own
            ''' statement, so a failure shows a message and leaves earlier rows updated.
            ''' </summary>
            Public Sub Update(ByVal alist_Organisation As ArrayList, ByVal DatabaseName As String)
                Dim req As DataRequest = DBService.DBQueryHelper.GetRequest
                Try
                    Dim Organisation As Entity.Organisation
                    Dim myEnumerator As IEnumerator = alist_Organisation.GetEnumerator()
                    While myEnumerator.MoveNext

                        Organisation = New Entity.Organisation
                        Organisation = CType(myEnumerator.Current, Entity.Organisation)


                        strSQL = "Update tbl_Organisation set No=@No, Name=@Name, HasSubGroup=@HasSubGroup, SubGroupType=@SubGroupType, " & _
                                " EffectOnCustomer=@EffectOnCustomer, EffectOnProduct=@EffectOnProduct, Status=@Status, IsAutoGenerated=@IsAutoGenerated, MasterCode=@MasterCode where Deleted_Flag = 0 and ID =@ID"

                        req = DBService.DBQueryHelper.GetRequest(strSQL, CommandType.Text)
                        DBService.DBQueryHelper.AddField(req, "@No", Organisation.No)
                        DBService.DBQueryHelper.AddField(req, "@Name", Organisation.Name)
                        DBService.DBQueryHelper.AddField(req, "@HasSubGroup", Organisation.HasSubGroup)
                        DBService.DBQueryHelper.AddField(req, "@SubGroupType", Organisation.SubGroupType)
                        DBService.DBQueryHelper.AddField(req, "@Deleted_Flag", Organisation.Deleted_Flag)
                        DBService.DBQueryHelper.AddField(req, "@EffectOnCustomer", Organisation.EffectOnCustomer)
                        DBService.DBQueryHelper.AddField(req, "@EffectOnProduct", Organisation.EffectOnProduct)
                        DBService.DBQueryHelper.AddField(req, "@Status", Organisation.Status)
                        DBService.DBQueryHelper.AddField(req, "@IsAutoGenerated", Organisation.IsAutoGenerated)
                        DBService.DBQueryHelper.AddField(req, "@MasterCode", Organisation.MasterCode)
                        DBService.DBQueryHelper.AddField(req, "@ID", Organisation.ID)
                        trans.ExecuteNonQuery(req, DatabaseName, False)
                    End While
                    Return
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End Sub
            ''' <summary>
            ''' One-time adjustment guarded by StockSetting.dll in the startup folder. For j from 1
            ''' to count, it checks for a database named "tbl_organisation" followed by j. In each
            ''' one found, active rows whose four PCR_ columns are all zero or null get those
            ''' columns set to 0, and Reserved_4 set to 16000 where it is null. Example: count 3
            ''' visits tbl_organisation1 to tbl_organisation3. The marker is then created so later
            ''' calls skip the work. Returns True unless an exception escapes.
            ''' </summary>
            Public Function CheckWorngFormType(ByVal count As Integer) As Boolean
                Try
                    If File.Exists((Application.StartupPath + "\StockSetting.dll")) = False Then
                        Dim j As Integer
                        Dim req As DataRequest
                        For j = 1 To count
                            ' The existence test runs on a fresh Database_Setup, with an empty
                            ' second argument.
                            If New DALC_Combo.Database_Setup().IsDatabaseExist("tbl_organisation" & CStr(j), "") = True Then
                                strSQL = "update tbl_organisation set PCR_Freight=0,PCR_PackingExpense=0,PCR_Commission=0,PCR_Insurance=0, " & _
                                "Reserved_4 = isnull(Reserved_4,16000) where Deleted_Flag = 0 and ISNULL(PCR_Freight,0) = 0 and ISNULL(PCR_PackingExpense,0) = 0 and ISNULL(PCR_Commission,0) = 0 and ISNULL(PCR_Insurance,0) = 0"
                                req = DBService.DBQueryHelper.GetRequest(strSQL, CommandType.Text)
                                trans.ExecuteNonQuerySpecial(req, "tbl_organisation" & CStr(j), False)
                            End If
                        Next

                        Try
                            ' File.CreateText leaves an empty marker. A failure to create it is
                            ' ignored, in which case the adjustment runs again on the next call.
                            File.CreateText((Application.StartupPath + "\StockSetting.dll"))
                        Catch ex As Exception

                        End Try
                    End If

                    Return True
                Catch ex As Exception
                    Return False
                End Try
            End Function

            ''' <summary>
            ''' Returns an ArrayList with one element: the ArrayList of Entity.Organisation for
            ''' every active row in ID order. Callers unwrap index 0. If reading the table fails,
            ''' the inner list stays empty. If the query fails, a message is shown and Nothing is
            ''' returned.
            ''' </summary>
            Public Function Getdata(ByVal DatabaseName As String) As ArrayList
                Dim alist_Organisation As New ArrayList
                Dim alist As New ArrayList
                Try
                    strSQL = "Select * from tbl_Organisation where Deleted_Flag = 0 order by ID"
                    Dim req As DataRequest = DBService.DBQueryHelper.GetRequest(strSQL, CommandType.Text)
                    Dim dst As DataSet = New DataSet
                    dst = trans.GetDataSet(req, DatabaseName, False)
                    Try
                        alist_Organisation = GetArrayList(dst.Tables(0))
                    Catch ex As Exception

                    End Try
                    alist.Add(alist_Organisation)
                    Return alist
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End Function
            ''' <summary>
            ''' Same shape as Getdata, with two extra columns on every row: Output_VAT and
            ''' Purchase_VAT. They come from a current tblVatAnalysis row in the 'OS Vat' and 'Tx
            ''' Vat' categories. coalesce works inside each subquery, so when no such row exists the
            ''' column is NULL rather than 0.
            ''' </summary>
            Public Function GetdataMVAT(ByVal DatabaseName As String) As ArrayList
                Dim alist_Organisation As New ArrayList
                Dim alist As New ArrayList
                Try
                    strSQL = "Select *,(select Top 1 coalesce(VatPercentage,0) from tblVatAnalysis where CurrentFlag=1 and CategoryName='OS Vat') as Output_VAT, " & _
                             "(select Top 1 coalesce(VatPercentage,0) from tblVatAnalysis where CurrentFlag=1 and CategoryName='Tx Vat') as Purchase_VAT  " & _
                             "from tbl_Organisation where Deleted_Flag = 0 order by ID"
                    Dim req As DataRequest = DBService.DBQueryHelper.GetRequest(strSQL, CommandType.Text)
                    Dim dst As DataSet = New DataSet
                    dst = trans.GetDataSet(req, DatabaseName, False)
                    Try
                        alist_Organisation = GetArrayList(dst.Tables(0))
                    Catch ex As Exception

                    End Try
                    Dim x = alist.Add(alist_Organisation)
                    Return alist
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End Function
            ''' <summary>
            ''' Returns the active organisations whose Name equals this application domain's
            ''' ApplicationName, or an empty string when that is Nothing. Fixed defaults fill the
            ''' two ITEDS_ columns when they are null. After a failure, shown in a message box,
            ''' Nothing is returned.
            ''' </summary>
            Public Function GetdataTDS(ByVal DatabaseName As String) As DataSet
                Try
                    strSQL = "Select ID,Name as DisplayName,TaxAgentNo,coalesce(ITEDS_LatestVersion,'3.1.1.0.1')  ITEDS_LatestVersion  , coalesce(ITEDS_MonthlySno,0)  ITEDS_MonthlySno," & _
                                   "Address1,Address2,Address3,Address4,Post_Code,City,Country  from tbl_Organisation where name=@AppName and Deleted_Flag=0 order by ID"
                    Dim req As DataRequest = DBService.DBQueryHelper.GetRequest(strSQL, CommandType.Text)
                    DBService.DBQueryHelper.AddField(req, "@AppName", If(AppDomain.CurrentDomain.SetupInformation.ApplicationName, ""))
                    Dim dst As New DataSet
                    dst = trans.GetDataSet(req, DatabaseName, False)

                    Return dst
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End Function
            ''' <summary>
            ''' Counts active Sales_Master rows for one display name and financial year, excluding
            ''' Issue_No 'SO-'. The display name travels as a parameter, while FinancialYear is
            ''' written into the SQL text. After a failure, shown in a message box, the preset 0 is
            ''' returned.
            ''' </summary>
            Public Function GetdataTDSForCompany(ByVal DisplayName As String, ByVal FinancialYear As Double, ByVal DatabaseName As String) As Double
                GetdataTDSForCompany = 0
                Try
                    strSQL = "select COUNT(*) from Sales_Master where Delete_Flag = 0 and DisplayName = @DisplayName  and FinancialYear = " & FinancialYear & " and Issue_No != 'SO-'"
                    Dim req As DataRequest = DBService.DBQueryHelper.GetRequest(strSQL, CommandType.Text)
                    DBService.DBQueryHelper.AddField(req, "@DisplayName", If(DisplayName, ""))
                    Return CDbl(AppUtils.GetIsNull(trans.ExecuteScalar(req, DatabaseName, False)))
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End Function
            ''' <summary>
            ''' ExecuteScalar returns the first row's ID, and the descending order makes that the
            ''' highest non-deleted Downloads ID for the given database name. Failures are shown in
            ''' a message box and leave the preset 0.
            ''' </summary>
            Public Function GetIDForTDSCompany(ByVal DisplayName As String, ByVal DatabaseName As String) As Double
                GetIDForTDSCompany = 0
                Try
                    strSQL = "select ID from Downloads where deleted = 0 and DatabaseName=@DisplayName  Order by ID desc"
                    Dim req As DataRequest = DBService.DBQueryHelper.GetRequest(strSQL, CommandType.Text)
                    DBService.DBQueryHelper.AddField(req, "@DisplayName", If(DisplayName, ""))
                    Return Val(AppUtils.GetIsNull(trans.ExecuteScalar(req, DatabaseName, False)))
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End Function
            ''' <summary>
            ''' Same one-element shape as Getdata, holding only the active row with the given ID.
            ''' The inner list is empty when that ID is deleted or missing.
            ''' </summary>
            Public Function GetdataAtForm(ByVal ID As Double, ByVal DatabaseName As String) As ArrayList
                Dim alist_Organisation As New ArrayList

                Dim alist As New ArrayList
                Try
                    strSQL = "select * from tbl_Organisation where deleted_Flag = 0 and ID =@ID order by ID"
                    Dim req As DataRequest = DBService.DBQueryHelper.GetRequest(strSQL, CommandType.Text)
                    DBService.DBQueryHelper.AddField(req, "@ID", ID, DbType.Double, 8)
                    Dim dst As New DataSet
                    dst = trans.GetDataSet(req, DatabaseName, False)
                    Try
                        alist_Organisation = GetArrayList(dst.Tables(0))
                    Catch ex As Exception

                    End Try
                    alist.Add(alist_Organisation)
                    Return alist
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try

            End Function
            ''' <summary>
            ''' Converts each row to an Entity.Organisation through FillEntity, and an empty table
            ''' gives an empty list. If any row fails, the list keeps the rows converted so far and
            ''' gains one blank entity at the end. Callers receive that entity as if it were data.
            ''' </summary>
            Private Function GetArrayList(ByVal dt As DataTable) As ArrayList
                Dim alist_Organisation As New ArrayList
                Dim Organisation As Entity.Organisation
                Dim dr As DataRow
                Try
                    For Each dr In dt.Rows
                        Organisation = New Entity.Organisation
                        FillEntity(Organisation, dr)
                        alist_Organisation.Add(Organisation)
                    Next
                    Return alist_Organisation
                Catch ex As Exception
                    Organisation = New Entity.Organisation
                    alist_Organisation.Add(Organisation)
                    Return alist_Organisation
                End Try
            End Function
            ''' <summary>
            ''' Soft delete: sets Deleted_Flag to 1 for the given active ID. An ID that is missing
            ''' or already deleted changes nothing and raises no error. Database errors reach the
            ''' caller.
            ''' </summary>
            Public Sub Delete(ByVal compID As Double, ByVal DatabaseName As String)
                Dim req As DataRequest = DBService.DBQueryHelper.GetRequest
                strSQL = "Update tbl_Organisation set Deleted_Flag=1 where Deleted_Flag = 0 and Id = @Id"
                req = DBService.DBQueryHelper.GetRequest(strSQL, CommandType.Text)
                DBService.DBQueryHelper.AddField(req, "@Id", compID)
                trans.ExecuteNonQuery(req, DatabaseName, False)
            End Sub

        End Class
#End Region

    End Class


End Namespace
