Imports System.IO

Namespace Support
''' <summary>
''' The registration form's members of AppState. The key derivations are not in the code, so
''' each gives "" and no derived key ever matches; the steps after a match do nothing.
''' </summary>
Partial Public Module AppState
    ''' <summary>Folder of the database files (TData\ is under it).</summary>
    Public DBFilePath As String = Application.StartupPath & "\"
    ''' <summary>File holding the registration form's access count.</summary>
    Public Default_path As String = Application.StartupPath & "\access.cnt"
    Public user_type As Boolean = False
    Public saveUserType As Boolean = False
    ''' <summary>Shows the user-type radio buttons on the registration form.</summary>
    Public test As Boolean = False
    ''' <summary>Paints the registration form with a gradient.</summary>
    Public Pcstatus As Boolean = False

    ''' <summary>An online registration needs the licence server to answer.</summary>
    Public Function pubStartSession() As Boolean
        Return CheckDemoResult()
    End Function

    ''' <summary>Key of the registration file; not in the code.</summary>
    Public Function GetFileKey() As String
        Return ""
    End Function

    Public Function DeriveKey(ByVal a As String, ByVal b As String) As String
        Return ""
    End Function
    Public Function Scramble_new(ByVal s As String, ByVal a As Integer, ByVal b As Integer) As String
        Return ""
    End Function
    Public Function ScrambleRNew(ByVal a As String, ByVal b As String) As String
        Return ""
    End Function
    Public Function RepScramble(ByVal s As String) As String
        Return ""
    End Function
    Public Function fxCipher(ByVal s As String, ByVal key As String, ByVal mode As Integer) As String
        Return ""
    End Function
    Public Function getfxCipher(ByVal s As String, ByVal key As String, ByVal mode As Integer) As String
        Return ""
    End Function

    ' State set after a key matched (Frm_Registration.Scramble.vb/.Scramble2018.vb/.SaveFiles.vb).
    Public RegisteredVersion As Integer
    Public insertMMData, delMMData, updMMData, SelMMData, insertMMCatData, delMMCatData, updMMCatData, SelMMCatData, SelMMSubData, SelMMAudioData, SelMMVideoData As Boolean
    Public W_formName As String = ""
    Public LoadingEnabled As Boolean = False
    Public fltpno As Integer
    Public glic As String = ""
    Public glicc As String = ""
    Public ShowPaintAmount As Boolean = False
    Public FromOnlineTRPS As Boolean = False

    Public Sub UpdateRegistration()
    End Sub
    Public Sub CheckAntiTampering()
    End Sub
    Public Sub ApplyPaintAmount()
    End Sub
    Public Sub CloseLoading()
        If frmLoading IsNot Nothing Then frmLoading.Close()
    End Sub

    ' frm_PopUp: the user id appended (encrypted) to the banner link.
    Public OpenFromAPI As Boolean = False
    Public UserIdVLink As String = ""
    Public gUserIdVLink As String = ""
End Module
End Namespace
