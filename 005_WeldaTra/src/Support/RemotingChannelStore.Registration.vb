Namespace Support
Partial Module RemotingChannelStore
    ''' <summary>
    ''' Encodes ("E") or decodes ("D") the user id sent with the banner link (frm_PopUp). The
    ''' program's own scheme is not in the code; the server must read it back, so this is the plain
    ''' reversible Base64 of the UTF-8 text.
    ''' </summary>
    Public Function StrCryptProtectData(ByVal value As String, ByVal mode As String) As String
        If value Is Nothing Then Return ""
        Try
            If mode = "D" Then Return Text.Encoding.UTF8.GetString(Convert.FromBase64String(value))
            Return Convert.ToBase64String(Text.Encoding.UTF8.GetBytes(value))
        Catch ex As Exception
            Return ""
        End Try
    End Function
End Module
End Namespace
