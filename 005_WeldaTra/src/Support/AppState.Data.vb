Namespace Support
Partial Public Module AppState
    ''' <summary>Activation key stored on this machine (registry or key file), compared with the computed key.</summary>
    Public StoredActKey As String
    ''' <summary>True on a network client: getHScramble2 then reads the disk id again.</summary>
    Public clientStatus As Boolean

    ''' <summary>Activation key text read from a key file or the registry (sliced at 1, 33, 65, 97).</summary>
    Public ActKey As String
    ''' <summary>Hard-disk id the key parts are derived from.</summary>
    Public HDisk As String

    ''' <summary>Key part from the scrambled disk id and the entered code: Database_Setup.generatingKey.</summary>
    Public Function GenerateKey(ByVal str1 As String, ByVal str2 As String) As String
        Return New DALC_Combo.Database_Setup().generatingKey(str1, str2)
    End Function

    ''' <summary>DES key of BrasatiaComboSetting.xml; the key is not in the project.</summary>
    Public Function GetKey() As String
        Return Nothing
    End Function
End Module
End Namespace
