' Stand-in for the one constant 005 reads from the absent Express.dll: the name a server running on
' this machine answers to (compared with client names), i.e. this machine's name in lower case.
Namespace Express.Common
    Public NotInheritable Class Constants
        Public Shared ReadOnly COMPUTER_NAME As String = Environment.MachineName.ToLower()
    End Class
End Namespace
