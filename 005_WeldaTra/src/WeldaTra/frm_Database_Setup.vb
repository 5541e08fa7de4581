' Collects a server name, prepares a connection-string file for the database, attaches the
' database through RunDatabaseAttach, and then uses registry checks to decide whether to show a
' result message or record a backup path. The form's controls and shared module-level values
' (NetworkConnection, ServerMacAddress, ServerConnectString, ServerBackupConnectString,
' ClsObjBillGenDBAD) carry state between the steps. On load the server list is filled, and the
' test button then runs validation, file setup, attach and registry handling in that order.
' createConfig and WriteConfigFile write a separate INI file into a caller-given folder.
#Region "Imports Directive"
Imports Microsoft.Win32
Imports System.Runtime.Remoting
Imports System.Runtime.Remoting.Channels
Imports System.Runtime.Remoting.Channels.Tcp
Imports RegistrationCommn
Imports System.IO
Imports System.ServiceProcess
Imports System.Reflection
Imports System.Security.Policy
Imports System.ComponentModel
Imports System.Security.Cryptography
Imports System.Data.SqlClient
Imports Support
#End Region


Namespace WeldaTra
Public Class frm_Database_Setup
    ''' <summary>
    ''' One tooltip instance is reused for every validation balloon on this form.
    ''' </summary>
    Private balloonToolTip As New CBalloonToolTip

    Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Private Sub Btn_TestConnection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_TestConnection.Click

        ' An empty or whitespace-only name stops here, before any file, registry or database work
        ' is done.
        If txt_ServerName.Text.Trim.Length = 0 Then
            AppUtils.ShowBalloonTip(txt_ServerName, _
                                    balloonToolTip, _
                                    "Server Name is Required!", _
                                    "You must select or type a server name.", _
                                    CBalloonToolTip.ttIconType.TT_ICON_ERROR, _
                                    CBalloonToolTip.ttStyleEnum.TT_STYLE_BALLOON, _
                                        True)
            Exit Sub
        End If

        ' With no network connection the file and registry steps are skipped and control goes
        ' straight to the attach step.
        If NetworkConnection = True Then
            ' The typed name must match ServerMacAddress or the local host name, compared in lower
            ' case.
            If ServerMacAddress.ToLower = txt_ServerName.Text.ToLower Or txt_ServerName.Text.ToLower = System.Net.Dns.GetHostName.ToLower Then

                Dim registred As Boolean = False
                ' registred starts False and is tested after CheckRegistry.
                CheckRegistry(constSubKeyPrimBackup, registred)
                If registred = False Then
                    ' The form stays hidden while the modal connection dialog may be open, and is
                    ' shown again once ServerConnectString has been read.
                    Me.Hide()
                    If File.Exists(Application.StartupPath & ConnectionFile) = False Then

                        Dim dr As DialogResult = frmConnString_Server.ShowDialog
                        ' Read Server DataBase Connectionstring 
                        ServerConnectString = SetConnectionString()
                    Else
                        ' Read Server DataBase Connectionstring 
                        ServerConnectString = SetConnectionString()
                    End If
                    MyBase.Show()
                Else
                    Try
                        ' The Catch branch makes the same delete call, so the file is still
                        ' removed if the existence checks or SetConnectionString throw.
                        If File.Exists(Application.StartupPath & ConnectionFile) = True Or Directory.Exists(SetConnectionString & ConnectionFilePath) = True Then
                            ' Delete Connection String File
                            DeleteConnectionString()
                        End If
                    Catch ex As Exception
                        ' Delete Server DataBase Connectionstring File
                        DeleteConnectionString()
                    End Try

                End If
            Else
                ' Check connection String file of server
                If File.Exists(Application.StartupPath & ConnectionFile) = True Then
                    ' Read Server DataBase Connectionstring 
                    ServerConnectString = SetConnectionString()
                Else

                    ' On a machine that is not the server and has no connection file, a default
                    ' INI with a [GENERAL] section is written first, and
                    ' ChangeConnectionString(False) is then called.
                    Dim MyText As String
                    MyText = "[GENERAL]"
                    ' The drive letter comes from the desktop path. A desktop under "D:\..." gives
                    ' "Connection=c:\D\BrasatiaBill\Brasatia.mdf".
                    MyText = MyText & vbNewLine & "Connection=c:\" & Strings.Left(Environment.GetFolderPath(Environment.SpecialFolder.Desktop), 1) & "\BrasatiaBill\Brasatia.mdf"
                    MyText = MyText & vbNewLine
                    Dim writer As System.IO.StreamWriter
                    ' This constructor creates the file or overwrites an existing one.
                    writer = New System.IO.StreamWriter(Application.StartupPath & ConnectionFile)
                    writer.Write(MyText)
                    writer.Close()
                    writer.Dispose()

                    Dim BW As Boolean
                    BW = ChangeConnectionString(False)
                End If

            End If
        End If

        ' The form is shown only while the attach and registry steps run. It is closed again
        ' afterwards whatever the result, unless End exits the program first.
        ClsObjBillGenDBAD = ClsObjBillGenDBADFunc()
        ClsObjBillGenDBAD.Show()

        Dim RegStatus As ServiceControllerStatus
        Dim FlgCtrlCount As Boolean
        ' The folder argument is the first two characters of the connection path plus
        ' DatabaseFolderPath. A path starting "D:\..." gives "D:" followed by DatabaseFolderPath.
        If RunDatabaseAttach(Me, "Database Wizard", "Brasatia Data Entry Software", txt_ServerName.Text, Strings.Left(SetConnectionString & ConnectionFilePath, 2) & DatabaseFolderPath) = True Then


            If ServerMacAddress = ServerBackupConnectString Or ServerBackupConnectString.ToLower = System.Net.Dns.GetHostName.ToLower Then
                ' RegStatus is read as a status code. StopPending leads to UpdateBackupPath,
                ' Stopped leads to AddRegBackupPath, and any other value shows the unregistered
                ' message.
                RegStatus = CheckRegistry(constSubKeyPrimBackup, FlgCtrlCount)

                ' Module is registered 
                If FlgCtrlCount = False Then
                    RegStatus = CheckRegistry(constSubKeyDataBase, FlgCtrlCount)
                    If NetworkConnection = True Then
                        If ServerMacAddress = ServerBackupConnectString Or ServerBackupConnectString.ToLower = System.Net.Dns.GetHostName.ToLower Then
                            SetServerConnection(True)
                        End If
                    End If
                    ' The backup key is checked again after SetServerConnection, so FlgCtrlCount
                    ' reflects the state after that call.
                    RegStatus = CheckRegistry(constSubKeyPrimBackup, FlgCtrlCount)
                    ' Main Server
                    If FlgCtrlCount = False And NetworkConnection = True Then
                        ' End stops the whole application at once, so Close and Hide below do not
                        ' run on this path.
                        Dim MyResult As MsgBoxResult = MsgBox(ConnectedSuccess, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "WeldaTra")
                        End
                    ElseIf RegStatus = ServiceControllerStatus.StopPending Then
                        ' Client system
                        UpdateBackupPath("Brasatia Data Entry Software")
                    ElseIf RegStatus = ServiceControllerStatus.Stopped Then
                        ' Backup Server
                        AddRegBackupPath(constSubKeyDataBase)
                    Else
                        Dim MyResult As MsgBoxResult = MsgBox(PaymentUnregister, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "WeldaTra")

                    End If
                Else
                    ' Client system 
                    If RegStatus = ServiceControllerStatus.StopPending Then
                        ' Client System
                        UpdateBackupPath("Brasatia Data Entry Software")
                    ElseIf RegStatus = ServiceControllerStatus.Stopped Then
                        ' Client system
                        AddRegBackupPath(constSubKeyPrimBackup)
                    Else
                        Dim MyResult As MsgBoxResult = MsgBox(PaymentUnregister, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "WeldaTra")
                    End If
                End If
            End If
        End If
        ClsObjBillGenDBAD.Close()

        Me.Hide()

    End Sub

    ' Create Connection String
    Public Function createConfig(ByVal userID As String, ByVal password As String, ByVal serverName As String, ByVal path As String) As Boolean

        ' Exceptions from CreateDirectory are not caught here and reach the caller. Only write
        ' failures become False.
        If Not System.IO.Directory.Exists(path) Then
            'create directory if directory doesn't exist
            System.IO.Directory.CreateDirectory(path)
        End If
        createConfig = WriteConfigFile(userID, password, serverName, path)

    End Function
    Private Function WriteConfigFile(ByVal userID As String, ByVal password As String, ByVal serverName As String, ByVal path As String) As Boolean
        Dim _builder As System.Text.StringBuilder = New System.Text.StringBuilder
        Dim _writer As System.IO.StreamWriter

        Try

            _builder.Append("[GENERAL]")
            _builder.Append(vbNewLine)
            ' serverName is used as a path segment, so "D" gives
            ' "Connection=c:\D\BrasatiaBill\Brasatia.mdf".
            _builder.Append("Connection=c:\" & serverName & "\BrasatiaBill\Brasatia.mdf")
            _builder.Append(vbNewLine)
            ' The file name is always ConString.ini inside path. Any exception while writing makes
            ' the function return False.
            _writer = New System.IO.StreamWriter(path & "\ConString.ini")
            _writer.Write(_builder.ToString)
            _writer.Close()
            WriteConfigFile = True
        Catch ex As Exception
            WriteConfigFile = False
        End Try

    End Function

    Private Sub frm_Database_Setup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' Populate computer name by using GetServerNameList Function

        GetServerNameList(txt_ServerName)
        ' Multi-user mode is the default selection each time the form loads.
        RDB_MultiUser.Checked = True
    End Sub

    Private Sub Btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Close.Click
        Close()
    End Sub


End Class
End Namespace
