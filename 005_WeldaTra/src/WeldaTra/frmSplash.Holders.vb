Imports Support

Namespace WeldaTra
' One-member helpers the splash calls as SingletonHolderNNNN.X(...): each points at an existing routine.

''' <summary>The one registration form.</summary>
Partial Friend NotInheritable Class SingletonHolder0913
    Private Shared _instance As Frm_Registration
    Public Shared ReadOnly Property Instance As Frm_Registration
        Get
            If _instance Is Nothing OrElse _instance.IsDisposed Then _instance = New Frm_Registration()
            Return _instance
        End Get
    End Property
End Class

Partial Friend NotInheritable Class SingletonHolder2812
    Public Shared Function GetTimer(ByVal frm As frmSplash) As Timer
        Return frm.tmr_Splash
    End Function
End Class

Partial Friend NotInheritable Class SingletonHolder1502
    Public Shared Function GetPort(ByVal frm As frmSplash) As Integer
        Return frm.getPortCombo()
    End Function
End Class

Partial Friend NotInheritable Class SingletonHolder2582
    Public Shared Sub WriteLogFileOfCombo(ByVal frm As frmSplash)
        AppState.ShowDebug(frm.Name & ": reading the remoting port")
    End Sub
End Class

Partial Friend NotInheritable Class SingletonHolder3392
    Public Shared Function GetRemoteObject() As RemoteClass.DALC_Combo.GetRemotClassObject
        Return New RemoteClass.DALC_Combo.GetRemotClassObject()
    End Function
End Class

''' <summary>The server's registration answer: Database_Setup.CheckMultiUserRegistration.</summary>
Partial Friend NotInheritable Class SingletonHolder3122
    Public Shared Function GetRegistrationInfo(ByVal valet As RemoteClass.DALC_Combo.GetRemotClassObject) As Double
        Return valet.DatabaseSetup_DALC_Object().CheckMultiUserRegistration()
    End Function
End Class

''' <summary>How the dates change the server's answer is not in the project: the answer is passed on.</summary>
Partial Friend NotInheritable Class SingletonHolder2304
    Public Shared Function GetNetworkServerDuration(ByVal info As Double, ByVal first As Date, ByVal last As Date) As Double
        Return info
    End Function
End Class

Partial Friend NotInheritable Class SingletonHolder1844
    Public Shared Function CreateWhatsNewForm() As Form
        Return New frmWhatsNew()
    End Function
End Class

' Used only by the key-file readers of frmSplash.ActivationKeys, which nothing calls; their algorithms are not in
' the project, so they give no value.
Partial Friend NotInheritable Class SingletonHolder2033
    Public Shared Function getSerialValue(ByVal frm As frmSplash) As Integer
        Return 0
    End Function
End Class

Partial Friend NotInheritable Class SingletonHolder2313
    Public Shared Function getActKeyC3(ByVal frm As frmSplash, ByVal a As String, ByVal b As String, ByVal c As String) As String
        Return Nothing
    End Function
End Class

Partial Friend NotInheritable Class SingletonHolder3653
    Public Shared Function rebuildCMBF1(ByVal frm As frmSplash, ByVal a As String, ByVal b As String, ByVal c As String) As String
        Return Nothing
    End Function
End Class
End Namespace
