' The designer half of a registration dialog for CD keys, activation keys, a registration key and
' a user count, with buttons to confirm, cancel, run the demo and get activation. Each instance
' keeps its key parts and hard disk id as strings, while an attempt count and a disk-loaded flag
' are shared by all instances. Native entry points for a hard disk id and for kernel32 library
' loading are declared here.
Imports Scripting
Imports System.Runtime.InteropServices
Namespace WeldaTra
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_Registration
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' InitializeComponent assigns these controls, and WithEvents lets Handles clauses bind
    ''' handlers to them.
    ''' </summary>
    Friend WithEvents Label1 As Label
    Friend WithEvents txt_CdKey1 As WebTextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents txt_RegKey As WebTextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txt_ActKey3 As WebTextBox
    Friend WithEvents txt_ActKey2 As WebTextBox
    Friend WithEvents txt_ActKey1 As WebTextBox
    Friend WithEvents btn_ok As WebButton
    Friend WithEvents btn_Cancel As WebButton
    Friend WithEvents grp_main As GroupBox
    Friend WithEvents txt_CdKey3 As WebTextBox
    Friend WithEvents txt_CdKey2 As WebTextBox
    Friend WithEvents lbl_main As WebLabel3D
    Friend WithEvents Label23 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents LinkLabel1 As LinkLabel
    Friend WithEvents btn_Demo As WebButton
    Friend WithEvents Label6 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents txt_NoOfUser As WebTextBox
    Friend WithEvents btn_get_activation1 As Button
    Friend WithEvents Btn_PreYear As WebButton
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents LinkLabel2 As LinkLabel
    Friend WithEvents Label12 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents PictureBox1 As PictureBox

    Dim _fileSystem As New Scripting.FileSystemObject
    ''' <summary>
    ''' These key-part strings stay Nothing until code assigns them.
    ''' </summary>
    Dim _cdKeyValue1 As String
    Dim _cdKeyValue2 As String
    Dim _cdKeyValue3 As String
    Dim _regKeyValue As String
    Dim _actKeyValue1 As String
    Dim _actKeyValue2 As String
    Dim _actKeyValue3 As String
    Dim _matchedPart2 As String
    Dim _hardDiskIdValue As String
    Dim _balloonToolTip As New CBalloonToolTip
    ''' <summary>
    ''' This field initializer runs each time the form is constructed, before the constructor body.
    ''' </summary>
    Dim _licenseSeed As Double = Support.NumericConstants.pdw(86936)
    ''' <summary>
    ''' As Shared fields, these persist across form instances for the life of the process and start
    ''' at 0 and False.
    ''' </summary>
    Private Shared _attemptCount As Integer
    Private Shared _diskLoaded As Boolean

    ''' <summary>
    ''' HDisk.dll is resolved on the first call, so a missing DLL fails there rather than at
    ''' startup. Long is 64-bit in VB.NET.
    ''' </summary>
    Public Declare Function GetHardDiskId Lib "HDisk.dll" () As Long

    ''' <summary>
    ''' A return of 0 means the library could not be loaded.
    ''' </summary>
    <DllImport("kernel32", EntryPoint:="LoadLibrary")> _
    Private Shared Function LoadLibrary(ByVal lpFileName As String) As Integer
    End Function

    <DllImport("kernel32", EntryPoint:="FreeLibrary")> _
    Private Shared Function FreeLibrary(ByVal hLibModule As Integer) As Boolean
    End Function

    ''' <summary>
    ''' InitializeComponent must run before any control is used.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is False, the call comes from finalization, so managed components are
        ' left alone.
        If disposing Then
            If Not (_components Is Nothing) Then
                _components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
End Namespace
