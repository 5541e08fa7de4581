Namespace RemoteClass
Partial Public Class DALC_Combo
    ' The network registration check of Frm_Registration.ReadFiles.vb (CheckConnection, which nothing
    ' calls). A licence check: it refuses.
    Public Shared Function GetRemote() As GetRemotClassObject
        Return New GetRemotClassObject()
    End Function
    Public Shared Function Grant_Reg_Access(ByVal remote As GetRemotClassObject, ByVal user As String, ByVal path As String) As Boolean
        Return False
    End Function
    Public Shared Function RegistrationComboInternet(ByVal remote As GetRemotClassObject, ByVal count As Integer, ByVal user As String) As Boolean
        Return False
    End Function
End Class
End Namespace
