' Gathers module-level helpers: a wrapper over the native key-state call, a default theme, a
' string slot read and written as Object, and a decryption pass-through.
Imports WeldaTra

Namespace Support
Partial Module AppUtils
    Private _sharedValue As String

    <System.Runtime.InteropServices.DllImport("user32", EntryPoint:="GetKeyState", CharSet:=System.Runtime.InteropServices.CharSet.Ansi, SetLastError:=True, ExactSpelling:=True)> _
    Private Function GetKeyStateNative(ByVal nVirtKey As Integer) As Integer
    End Function

    Public Function GetKeyState(ByVal nVirtKey As Long) As Integer
        Return GetKeyStateNative(CInt(nVirtKey))
    End Function

    Public DefaultTheme As Theme = Function_Theme()

    Public Function GetSharedValue() As Object
        Return _sharedValue
    End Function

    Public Sub SetSharedValue(ByVal value As Object)
        ' CStr converts whatever is passed, so GetSharedValue always hands back a String, even
        ' when another type went in.
        _sharedValue = CStr(value)
    End Sub

    ''' <summary>Reads a DES-encrypted file and returns its text (the routine is Database_Setup.DecryptFile).</summary>
    Public Function _STDecrypt(ByVal path As String, ByVal key As String) As String
        Return New DALC_Combo.Database_Setup().DecryptFile(path, key)
    End Function

End Module
End Namespace
