Imports System.Xml
Imports Support

Namespace WeldaTra
''' <summary>
''' The helpers the registration form calls that no file holds. The licence checks refuse: the
''' key algorithms are not in the code and the licence server (a stand-in) registers nobody.
''' </summary>
Public Class clsLicChk
    Public Const InvalidKeyMessage As String = "Invalid CD Key. Please check the key and try again."
    Public Const MessageCaption As String = "Registration"

    ''' <summary>
    ''' The CD-key check of SubmitRegistration: no encoded key is known to be valid, so it shows
    ''' the refusal, writes nothing and returns False.
    ''' </summary>
    Public Shared Function AddCodesLIc(ByVal key1 As String, ByVal key2 As String, ByVal key3 As String) As Boolean
        AppState.WriteLog("CD key refused")
        MsgBox(InvalidKeyMessage, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, MessageCaption)
        Return False
    End Function
End Class

''' <summary>The check of the 2591-2659 keys (EncodeKeyLegacy); the same refusal.</summary>
Public Class frmScan
    Public Shared Function AddCodesLIc(ByVal key1 As String, ByVal key2 As String, ByVal key3 As String) As Boolean
        Return clsLicChk.AddCodesLIc(key1, key2, key3)
    End Function
End Class

Public Class cdhe
    ''' <summary>Sets the letter case the box converts its text to.</summary>
    Public Shared Sub ToUpCaseTextbox(ByVal box As WebTextBox, ByVal textCase As WebString.StringCase)
        box.StringFormat = textCase
    End Sub
End Class

''' <summary>
''' Key file names of the online registration (Frm_Registration.ReadFiles.vb). The names are not in the
''' code, so they stay empty and no key file is found.
''' </summary>
Public Class CommFun
    Public Const CON_PATH As String = ""
    Public Const Nirav As String = ""
    Public Const DES_REG_FILE As String = ""
    Public Const AC_KEY_FILE As String = ""
    Public Const BC_REG_KEY_FILE As String = ""
    Public Const BC_ACTIVATION_KEY_FILE As String = ""
    Public Const T_REG_KEY_FILE As String = ""
    Public Const T_ACTIVATION_KEY_FILE As String = ""
    Public Const RS_REG_KEY_FILE As String = ""
    Public Const RS_ACTIVATION_KEY_FILE As String = ""
    Public Const CR_REG_KEY_FILE As String = ""
    Public Const CR_ACTIVATION_KEY_FILE As String = ""
    Public Const SUBS_REG_KEY_FILE As String = ""
    Public Const SUBS_ACTIVATION_KEY_FILE As String = ""
    Public Const strnew As String = ""
End Class

''' <summary>The licence web service (SmsWebService.Service1 on the URL in the settings).</summary>
Public Class clsWS
    Public Shared Function New_WS1() As SmsWebService.Service1
        Dim ws As New SmsWebService.Service1
        ws.AuthHeaderValue = New SmsWebService.AuthHeader
        Return ws
    End Function

    ''' <summary>The registration record the server holds for the key, as XML text.</summary>
    Public Shared Function GetRegistrationXml(ByVal ws As SmsWebService.Service1, ByVal key As String, ByVal token As String) As String
        Return ws.getClient(key, token)
    End Function
End Class

Public Class clsRegMain
    ''' <summary>
    ''' Takes the server's answer to an online registration. No answer unlocks anything here (no
    ''' key is made on this side), so the wait forms close and the refusal is shown.
    ''' </summary>
    Public Shared Sub RegOnline(ByVal frm As Form, ByVal answer As XmlDocument)
        For Each f As Form In Application.OpenForms.OfType(Of Frm_Wait)().ToList()
            f.Close()
        Next
        MsgBox("This machine is not registered on the registration server.", MsgBoxStyle.Information, clsLicChk.MessageCaption)
    End Sub
End Class

''' <summary>The "please wait" form shown during an online registration: Frm_Wait.</summary>
Public Class clsMsg
    Public Shared Function GetSharedClass() As Form
        Return New Frm_Wait()
    End Function
End Class

Public Class LogCls
    Public Shared Sub writetoLog(ByVal text As String)
        AppState.WriteLog(text)
    End Sub
End Class

Public Class System_Infe
    ''' <summary>This machine's id (the systemd/dbus machine id, else the machine name).</summary>
    Public Shared Function getDeviceID() As String
        For Each p As String In New String() {"/etc/machine-id", "/var/lib/dbus/machine-id"}
            Try
                If IO.File.Exists(p) Then
                    Dim id As String = IO.File.ReadAllText(p).Trim()
                    If id <> "" Then Return id
                End If
            Catch ex As Exception
            End Try
        Next
        Return Environment.MachineName
    End Function
End Class

' The key decoders of the other registration forms (.2, .3, .7, .8); their algorithms are not in
' the code, so each gives "" and no derived key ever matches.
Public Class cis
    Public Shared Function decyrpt1(ByVal frm As Form, ByVal s As String) As String
        Return ""
    End Function
End Class

Public Class DBServeSrvr
    Public Shared Function getDBConnection() As String
        Return ""
    End Function
End Class

Public Class BizObject
    Public Shared Function getDBUpdateRemainingVal(ByVal s As String, ByVal a As Integer, ByVal b As Integer) As String
        Return ""
    End Function
    Public Shared Function decrypt(ByVal a As String, ByVal b As String) As String
        Return ""
    End Function
End Class

Public Class BizObject2
    Public Shared Function getFTPReconstruct(ByVal frm As Form, ByVal s As String) As String
        Return ""
    End Function
End Class

Public Class SingletonHolder2045
    Public Shared Function DecryptText(ByVal frm As Form, ByVal s As String) As String
        Return ""
    End Function
End Class

Public Class SingletonHolder285
    Public Shared Function Base64Decode(ByVal frm As Form, ByVal s As String) As String
        Try
            Return Text.Encoding.UTF8.GetString(Convert.FromBase64String(s))
        Catch ex As Exception
            Return ""
        End Try
    End Function
End Class

Public Class ErrorMsg
    Public Shared Function genErrMsg(ByVal code As Integer) As String
        Return "The activation key is not valid (error " & code & ")."
    End Function
End Class

Public Class msgTitleLbl
    Public Const invdActKeyLbl As String = "Invalid Activation Key"
End Class

''' <summary>Licence file kinds of Frm_Registration.Scramble2018.vb; their values are not in the code.</summary>
Public Class ClsRForm
    Public Const DB_PLAnti15 As String = ""
    Public Const DB_PLAnti15_50 As String = ""
    Public Const REP_ANT_FORM As String = ""
End Class

' Forms opened only after a key matched (Frm_Registration.Scramble.vb/.Scramble2018.vb); they are not in the project.
Public Class Frm_Loading
    Inherits Form
End Class

Public Class Frm_Login
    Inherits Form
    Public Shared Function CreateFrm() As Form
        Return New Frm_Login()
    End Function
End Class

''' <summary>The form shown after a key matched (Frm_Registration.Scramble2018.vb): the main window.</summary>
Partial Friend NotInheritable Class SingletonHolder1844
    Public Shared Function Proc() As Form
        Return CreateWhatsNewForm()
    End Function
End Class

Public Class SingletonHolder39
    Public Shared Function DBPaintAmount() As Form
        Return New Form()
    End Function
End Class
End Namespace
