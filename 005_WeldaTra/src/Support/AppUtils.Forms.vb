' AppUtils members that only the list and setup forms call.
Namespace Support
Partial Module AppUtils
    ''' <summary>DBNull/Nothing to "", else the trimmed text.</summary>
    Public Function checkNull(ByVal value As Object) As String
        If value Is Nothing OrElse IsDBNull(value) Then Return ""
        Return Trim(CStr(value))
    End Function
    ''' <summary>Form-level defaults of the list forms (ApplyFormSettings, InitForm, SetSkin, SetFormProperties).</summary>
    Public Sub InitForm(ByVal frm As Form)
        frm.KeyPreview = True
    End Sub
    ''' <summary>frm_Clients: the DES-encrypted file as text (Database_Setup.DecryptFile).</summary>
    Public Function fxn(ByVal path As String, ByVal key As String) As String
        Return New RemoteClass.DALC_Combo.Database_Setup().DecryptFile(path, key)
    End Function
    ''' <summary>frm_Clients: DES-encrypts a file into another (frm_OrgListTax.EncryptFile).</summary>
    Public Sub fxn(ByVal inPath As String, ByVal outPath As String, ByVal key As String)
        Using frm As New WeldaTra.frm_OrgListTax()
            frm.EncryptFile(inPath, outPath, key)
        End Using
    End Sub
End Module
End Namespace
