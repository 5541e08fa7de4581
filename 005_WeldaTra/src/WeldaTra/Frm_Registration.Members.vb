Imports System.IO
Imports Support

Namespace WeldaTra
''' <summary>
''' Members the Frm_Registration pieces call that no file holds. The key encoders and decoders
''' are not in the code, so they give "" (no key ever matches); the success-path save steps are
''' not in the code either and write nothing.
''' </summary>
Partial Public Class Frm_Registration
    Inherits System.Windows.Forms.Form

    ''' <summary>The invalid-key message of SubmitRegistration and its caption.</summary>
    Private Const msg As String = clsLicChk.InvalidKeyMessage
    Private Const msgcap As String = clsLicChk.MessageCaption

    ''' <summary>The machine id the keys were entered for (SubmitRegistration).</summary>
    Private varUniqueId As String = ""
    ''' <summary>The wait form LinkLabel1 shows during the online request.</summary>
    Private obj As Frm_Wait
    ''' <summary>The connection data of the last key source tried (getHScramble_Service_2018).</summary>
    Private FTP_Key As String = ""
    ''' <summary>Used by MigrateLegacyFiles after a key matched; what they do is not in the code.</summary>
    Private gnb, cv As Object

    ''' <summary>The mode the splash opens the form in ("RegistrationNew"/"RegistrationPass").</summary>
    Public Sub SetTagValue(ByVal mode As String)
        Me.Tag = mode
    End Sub

    ''' <summary>The access count kept in the file at path (0 when there is none).</summary>
    Private Function GetaccesscountGet(ByVal path As String) As Double
        Try
            If File.Exists(path) Then Return Val(File.ReadAllText(path))
        Catch ex As Exception
        End Try
        Return 0
    End Function

    ''' <summary>Stores the access count in the file at path.</summary>
    Private Sub GetaccessKey(ByVal path As String, ByVal count As Integer)
        Try
            File.WriteAllText(path, CStr(count))
        Catch ex As Exception
        End Try
    End Sub

    Private Function EncodeKey(ByVal s As String, ByVal a As Integer, ByVal b As Integer) As String
        Return ""
    End Function
    Private Function EncodeKeyLegacy(ByVal s As String, ByVal a As Integer, ByVal b As Integer) As String
        Return ""
    End Function
    Private Function cl(ByVal s As String, ByVal a As Integer, ByVal b As Integer) As String
        Return ""
    End Function
    Private Function cl(ByVal s As String) As String
        Return ""
    End Function
    Private Function decrypt(ByVal s As String) As String
        Return ""
    End Function
    Private Function e(ByVal a As String, ByVal b As String) As String
        Return ""
    End Function
    Private Function getFTP_CODE(ByVal frm As Form, ByVal s As String) As String
        Return ""
    End Function
    Private Shared Sub CheckHDDLoad()
    End Sub
    Private Sub ProcessEntries()
    End Sub
    Private Sub SaveKey(ByVal s As String)
    End Sub
    Private Sub hsScramble_CPack(ByVal s As String)
    End Sub
    Private Sub hsScramble_AddMM()
    End Sub
    Private Sub hsScrambleCp_VoiceKey()
    End Sub
    Private Sub hsScramblewithShortCode()
    End Sub
    Private Sub hsScrambleCp_ShortCode()
    End Sub
    Private Sub hsScramble_ShortCodeCp()
    End Sub
    Private Sub hsScrambleVariantB()
    End Sub
    Private Sub hsScrambleVariantC()
    End Sub
    Private Sub hsScrambleVariantD()
    End Sub
    Private Sub hsScrambleVariantE()
    End Sub
End Class
End Namespace
