Option Strict On

Imports System.ComponentModel
Imports System.Configuration.Install
Imports System.Management
Imports System.ServiceProcess

<RunInstaller(True)> Public Class ProjectInstaller
    Inherits System.Configuration.Install.Installer

    Private components As System.ComponentModel.IContainer

    Public Sub New()
        MyBase.New()

        'This call is required by the Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    'Installer overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    'Required by the Component Designer
    Friend WithEvents ServiceProcessInstaller1 As System.ServiceProcess.ServiceProcessInstaller
    ''' <summary>
    ''' Its ServiceName must match Service1.ServiceName, and Committed uses it as the WMI lookup
    ''' key.
    ''' </summary>
    Friend WithEvents ServiceInstaller1 As System.ServiceProcess.ServiceInstaller
    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.ServiceProcessInstaller1 = New System.ServiceProcess.ServiceProcessInstaller
        Me.ServiceInstaller1 = New System.ServiceProcess.ServiceInstaller
        '
        'ServiceProcessInstaller1
        '
        Me.ServiceProcessInstaller1.Account = System.ServiceProcess.ServiceAccount.LocalSystem
        Me.ServiceProcessInstaller1.Password = Nothing
        Me.ServiceProcessInstaller1.Username = Nothing
        '
        'ServiceInstaller1
        '
        Me.ServiceInstaller1.ServiceName = "BrasatiaServer"
        Me.ServiceInstaller1.StartType = System.ServiceProcess.ServiceStartMode.Automatic
        '
        'ProjectInstaller
        '
        Me.Installers.AddRange(New System.Configuration.Install.Installer() {Me.ServiceProcessInstaller1, Me.ServiceInstaller1})

    End Sub

    Private Sub ServiceInstaller1_AfterInstall(ByVal sender As System.Object, ByVal e As System.Configuration.Install.InstallEventArgs) Handles ServiceInstaller1.AfterInstall

    End Sub

    ''' <summary>
    ''' Runs only after the install commits, when the service is registered and WMI can find it by
    ''' name. Errors here are not caught and surface in the installer.
    ''' </summary>
    Private Sub ServiceInstaller1_Committed(ByVal sender As System.Object, ByVal e As System.Configuration.Install.InstallEventArgs) Handles ServiceInstaller1.Committed
        Dim connection As New ConnectionOptions()
        connection.Impersonation = ImpersonationLevel.Impersonate
        Dim scope As New ManagementScope("root\CIMV2", connection)
        scope.Connect()

        ' Want interact with desktop on 
        Dim obj As New ManagementObject("Win32_Service.Name='" & Me.ServiceInstaller1.ServiceName & "'")
        Dim objParams As ManagementBaseObject = obj.GetMethodParameters("Change")
        ' Interactive services must run as LocalSystem, which ServiceProcessInstaller1 sets.
        objParams("DesktopInteract") = True
        Dim objABC As ManagementBaseObject = obj.InvokeMethod("Change", objParams, Nothing)
        Dim returnCode As UInteger = Convert.ToUInt32(objABC("ReturnValue"))
        If returnCode <> 0UI Then
            Throw New InstallException("Win32_Service.Change failed with return code " & returnCode.ToString() & ".")
        End If
    End Sub
End Class
