Namespace WeldaTra
''' <summary>
''' The splash's calls to the vendor's licence service (SmsWebService.Service1 on the URL of the
''' settings). A refusal or any error answers False.
''' </summary>
Public Module demoserver
    Public Sub makeauth(ByVal header As SmsWebService.AuthHeader, ByVal user As String)
        header.UserName = user
    End Sub

    Public Sub makeauthDecrypt(ByVal header As SmsWebService.AuthHeader, ByVal password As String)
        header.Password = password
    End Sub

    Public Function InitDemoServer() As SmsWebService.Service1
        Return New SmsWebService.Service1()
    End Function

    Public Sub registerfordemo(ByVal ws As SmsWebService.Service1, ByVal header As SmsWebService.AuthHeader)
        ws.AuthHeaderValue = header
    End Sub

    ''' <summary>Registration number and pin: the service's CheckLastRegistration.</summary>
    Public Function DemoPinMatchOnly(ByVal ws As SmsWebService.Service1, ByVal regNo As String, ByVal pin As String) As Boolean
        Try
            Return ws.CheckLastRegistration(regNo, pin)
        Catch ex As Exception
            Support.AppState.ShowMessage("DemoPinMatchOnly: " & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>Registration number alone: the service's CheckCDKey.</summary>
    Public Function PasswordMatchOnly(ByVal ws As SmsWebService.Service1, ByVal regNo As String) As Boolean
        Try
            Return ws.CheckCDKey(regNo)
        Catch ex As Exception
            Support.AppState.ShowMessage("PasswordMatchOnly: " & ex.Message)
            Return False
        End Try
    End Function
End Module
End Namespace
