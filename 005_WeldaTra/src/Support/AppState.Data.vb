Namespace Support
Partial Public Module AppState
    ''' <summary>Activation key stored on this machine (registry or key file), compared with the computed key.</summary>
    Public StoredActKey As String
    ''' <summary>True on a network client: getHScramble2 then reads the disk id again.</summary>
    Public clientStatus As Boolean

    ''' <summary>DES key of BrasatiaComboSetting.xml; the key is not in the project.</summary>
    Public Function GetKey() As String
        Return Nothing
    End Function
End Module
End Namespace
