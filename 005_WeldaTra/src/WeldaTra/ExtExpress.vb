Imports System.Security.Cryptography
Imports System.Text

Namespace ExtExpress
''' <summary>
''' The machine id shown on the registration form: a stable hash of this machine's id
''' (System_Infe.getDeviceID). It makes no key and answers no licence question.
''' </summary>
Public Class BasicAuth
    Public Sub New(ByVal args As String())
    End Sub

    Public Function getHashType() As String
        Using sha As SHA1 = SHA1.Create()
            Dim hash As Byte() = sha.ComputeHash(Encoding.UTF8.GetBytes(WeldaTra.System_Infe.getDeviceID()))
            Return BitConverter.ToString(hash, 0, 10).Replace("-", "")
        End Using
    End Function
End Class
End Namespace

Namespace Express
''' <summary>The same machine id under the older name ("Classic Express.BasicAuth").</summary>
Public Class BasicAuth
    Inherits ExtExpress.BasicAuth
    Public Sub New(ByVal args As String())
        MyBase.New(args)
    End Sub
End Class

Public Class LicenseKey
    ''' <summary>Selects the newer licence-count ranges of SubmitRegistration2; off.</summary>
    Public Shared jienable As Boolean = False
End Class
End Namespace

Namespace DllHardDiskNumber
''' <summary>The disk number used as a machine id: the same id as System_Infe.getDeviceID.</summary>
Public Class HardDiskNumberClass
    Public Function getHardDiskNumber() As String
        Return WeldaTra.System_Infe.getDeviceID()
    End Function
End Class
End Namespace
