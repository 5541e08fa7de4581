Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace SmsWebService
    
    Partial Public Class Service1
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CheckSrv", ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped, RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue")>  _
        Public Function CheckSrv(ByVal Key As String) As String
            Dim results() As Object = Me.Invoke("CheckSrv", New Object() {Key})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CheckSrvAsync(ByVal Key As String)
            Me.CheckSrvAsync(Key, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CheckSrvAsync(ByVal Key As String, ByVal userState As Object)
            If (Me._checkSrvCallback Is Nothing) Then
                Me._checkSrvCallback = AddressOf Me.OnCheckSrvOperationCompleted
            End If
            Me.InvokeAsync("CheckSrv", New Object() {Key}, Me._checkSrvCallback, userState)
        End Sub
        
        Private Sub OnCheckSrvOperationCompleted(ByVal e As System.Object)
            If (Not (Me.CheckSrvCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CheckSrvCompleted(Me, New CheckSrvCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CheckSrvGen", ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped, RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue")>  _
        Public Function CheckSrvGen(ByVal Key As String) As String
            Dim results() As Object = Me.Invoke("CheckSrvGen", New Object() {Key})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CheckSrvGenAsync(ByVal Key As String)
            Me.CheckSrvGenAsync(Key, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CheckSrvGenAsync(ByVal Key As String, ByVal userState As Object)
            If (Me._checkSrvGenCallback Is Nothing) Then
                Me._checkSrvGenCallback = AddressOf Me.OnCheckSrvGenOperationCompleted
            End If
            Me.InvokeAsync("CheckSrvGen", New Object() {Key}, Me._checkSrvGenCallback, userState)
        End Sub
        
        Private Sub OnCheckSrvGenOperationCompleted(ByVal e As System.Object)
            If (Not (Me.CheckSrvGenCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CheckSrvGenCompleted(Me, New CheckSrvGenCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetMsgDetailNew", ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped, RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue")>  _
        Public Function GetMsgDetailNew(ByVal str() As String, ByVal TemplateId As Integer) As Boolean
            Dim results() As Object = Me.Invoke("GetMsgDetailNew", New Object() {str, TemplateId})
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMsgDetailNewAsync(ByVal str() As String, ByVal TemplateId As Integer)
            Me.GetMsgDetailNewAsync(str, TemplateId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMsgDetailNewAsync(ByVal str() As String, ByVal TemplateId As Integer, ByVal userState As Object)
            If (Me._getMsgDetailNewCallback Is Nothing) Then
                Me._getMsgDetailNewCallback = AddressOf Me.OnGetMsgDetailNewOperationCompleted
            End If
            Me.InvokeAsync("GetMsgDetailNew", New Object() {str, TemplateId}, Me._getMsgDetailNewCallback, userState)
        End Sub
        
        Private Sub OnGetMsgDetailNewOperationCompleted(ByVal e As System.Object)
            If (Not (Me.GetMsgDetailNewCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMsgDetailNewCompleted(Me, New GetMsgDetailNewCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetMsgDetail", ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped, RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue")>  _
        Public Function GetMsgDetail(ByVal str() As String) As Boolean
            Dim results() As Object = Me.Invoke("GetMsgDetail", New Object() {str})
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMsgDetailAsync(ByVal str() As String)
            Me.GetMsgDetailAsync(str, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMsgDetailAsync(ByVal str() As String, ByVal userState As Object)
            If (Me._getMsgDetailCallback Is Nothing) Then
                Me._getMsgDetailCallback = AddressOf Me.OnGetMsgDetailOperationCompleted
            End If
            Me.InvokeAsync("GetMsgDetail", New Object() {str}, Me._getMsgDetailCallback, userState)
        End Sub
        
        Private Sub OnGetMsgDetailOperationCompleted(ByVal e As System.Object)
            If (Not (Me.GetMsgDetailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMsgDetailCompleted(Me, New GetMsgDetailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetVerDetail", ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped, RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue")>  _
        Public Function GetVerDetail(ByVal str As String) As Boolean
            Dim results() As Object = Me.Invoke("GetVerDetail", New Object() {str})
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVerDetailAsync(ByVal str As String)
            Me.GetVerDetailAsync(str, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVerDetailAsync(ByVal str As String, ByVal userState As Object)
            If (Me._getVerDetailCallback Is Nothing) Then
                Me._getVerDetailCallback = AddressOf Me.OnGetVerDetailOperationCompleted
            End If
            Me.InvokeAsync("GetVerDetail", New Object() {str}, Me._getVerDetailCallback, userState)
        End Sub
        
        Private Sub OnGetVerDetailOperationCompleted(ByVal e As System.Object)
            If (Not (Me.GetVerDetailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetVerDetailCompleted(Me, New GetVerDetailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetPayDetail", ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped, RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue")>  _
        Public Function GetPayDetail(ByVal str As String) As Boolean
            Dim results() As Object = Me.Invoke("GetPayDetail", New Object() {str})
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetPayDetailAsync(ByVal str As String)
            Me.GetPayDetailAsync(str, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetPayDetailAsync(ByVal str As String, ByVal userState As Object)
            If (Me._getPayDetailCallback Is Nothing) Then
                Me._getPayDetailCallback = AddressOf Me.OnGetPayDetailOperationCompleted
            End If
            Me.InvokeAsync("GetPayDetail", New Object() {str}, Me._getPayDetailCallback, userState)
        End Sub
        
        Private Sub OnGetPayDetailOperationCompleted(ByVal e As System.Object)
            If (Not (Me.GetPayDetailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetPayDetailCompleted(Me, New GetPayDetailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetPayDetailWeb", ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped, RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue")>  _
        Public Function GetPayDetailWeb(ByVal str As String) As Boolean
            Dim results() As Object = Me.Invoke("GetPayDetailWeb", New Object() {str})
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetPayDetailWebAsync(ByVal str As String)
            Me.GetPayDetailWebAsync(str, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetPayDetailWebAsync(ByVal str As String, ByVal userState As Object)
            If (Me._getPayDetailWebCallback Is Nothing) Then
                Me._getPayDetailWebCallback = AddressOf Me.OnGetPayDetailWebOperationCompleted
            End If
            Me.InvokeAsync("GetPayDetailWeb", New Object() {str}, Me._getPayDetailWebCallback, userState)
        End Sub
        
        Private Sub OnGetPayDetailWebOperationCompleted(ByVal e As System.Object)
            If (Not (Me.GetPayDetailWebCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetPayDetailWebCompleted(Me, New GetPayDetailWebCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetSig_Byte", ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped, RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue")>  _
        Public Function GetSig_Byte(<System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal str() As Byte, ByVal PrintDate As String) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            Dim results() As Object = Me.Invoke("GetSig_Byte", New Object() {str, PrintDate})
            Return CType(results(0),Byte())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetSig_ByteAsync(ByVal str() As Byte, ByVal PrintDate As String)
            Me.GetSig_ByteAsync(str, PrintDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetSig_ByteAsync(ByVal str() As Byte, ByVal PrintDate As String, ByVal userState As Object)
            If (Me._getSigByteCallback Is Nothing) Then
                Me._getSigByteCallback = AddressOf Me.OnGetSigByteOperationCompleted
            End If
            Me.InvokeAsync("GetSig_Byte", New Object() {str, PrintDate}, Me._getSigByteCallback, userState)
        End Sub
        
        Private Sub OnGetSigByteOperationCompleted(ByVal e As System.Object)
            If (Not (Me.GetSig_ByteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetSig_ByteCompleted(Me, New GetSig_ByteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetSig", ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped, RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue")>  _
        Public Function GetSig(ByVal str As String, ByVal PrintDate As String) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            Dim results() As Object = Me.Invoke("GetSig", New Object() {str, PrintDate})
            Return CType(results(0),Byte())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetSigAsync(ByVal str As String, ByVal PrintDate As String)
            Me.GetSigAsync(str, PrintDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetSigAsync(ByVal str As String, ByVal PrintDate As String, ByVal userState As Object)
            If (Me._getSigCallback Is Nothing) Then
                Me._getSigCallback = AddressOf Me.OnGetSigOperationCompleted
            End If
            Me.InvokeAsync("GetSig", New Object() {str, PrintDate}, Me._getSigCallback, userState)
        End Sub
        
        Private Sub OnGetSigOperationCompleted(ByVal e As System.Object)
            If (Not (Me.GetSigCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetSigCompleted(Me, New GetSigCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetSigFromByte", ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped, RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue")>  _
        Public Function GetSigFromByte(<System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal byt() As Byte, ByVal PrintDate As String) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            Dim results() As Object = Me.Invoke("GetSigFromByte", New Object() {byt, PrintDate})
            Return CType(results(0),Byte())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetSigFromByteAsync(ByVal byt() As Byte, ByVal PrintDate As String)
            Me.GetSigFromByteAsync(byt, PrintDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetSigFromByteAsync(ByVal byt() As Byte, ByVal PrintDate As String, ByVal userState As Object)
            If (Me._getSigFromByteCallback Is Nothing) Then
                Me._getSigFromByteCallback = AddressOf Me.OnGetSigFromByteOperationCompleted
            End If
            Me.InvokeAsync("GetSigFromByte", New Object() {byt, PrintDate}, Me._getSigFromByteCallback, userState)
        End Sub
        
        Private Sub OnGetSigFromByteOperationCompleted(ByVal e As System.Object)
            If (Not (Me.GetSigFromByteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetSigFromByteCompleted(Me, New GetSigFromByteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetCusID", ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped, RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue")>  _
        Public Function GetCusID(ByVal Key As String) As String
            Dim results() As Object = Me.Invoke("GetCusID", New Object() {Key})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetCusIDAsync(ByVal Key As String)
            Me.GetCusIDAsync(Key, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetCusIDAsync(ByVal Key As String, ByVal userState As Object)
            If (Me._getCusIDCallback Is Nothing) Then
                Me._getCusIDCallback = AddressOf Me.OnGetCusIDOperationCompleted
            End If
            Me.InvokeAsync("GetCusID", New Object() {Key}, Me._getCusIDCallback, userState)
        End Sub
        
        Private Sub OnGetCusIDOperationCompleted(ByVal e As System.Object)
            If (Not (Me.GetCusIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCusIDCompleted(Me, New GetCusIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ActivateSapb1Lic", ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped, RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue")>  _
        Public Function ActivateSapb1Lic(ByVal ComName As String, ByVal DSCType As Integer, ByVal AUName As String, ByVal AUPAN As String, ByVal productid As Integer) As Boolean
            Dim results() As Object = Me.Invoke("ActivateSapb1Lic", New Object() {ComName, DSCType, AUName, AUPAN, productid})
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ActivateSapb1LicAsync(ByVal ComName As String, ByVal DSCType As Integer, ByVal AUName As String, ByVal AUPAN As String, ByVal productid As Integer)
            Me.ActivateSapb1LicAsync(ComName, DSCType, AUName, AUPAN, productid, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ActivateSapb1LicAsync(ByVal ComName As String, ByVal DSCType As Integer, ByVal AUName As String, ByVal AUPAN As String, ByVal productid As Integer, ByVal userState As Object)
            If (Me._activateSapb1LicCallback Is Nothing) Then
                Me._activateSapb1LicCallback = AddressOf Me.OnActivateSapb1LicOperationCompleted
            End If
            Me.InvokeAsync("ActivateSapb1Lic", New Object() {ComName, DSCType, AUName, AUPAN, productid}, Me._activateSapb1LicCallback, userState)
        End Sub
        
        Private Sub OnActivateSapb1LicOperationCompleted(ByVal e As System.Object)
            If (Not (Me.ActivateSapb1LicCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ActivateSapb1LicCompleted(Me, New ActivateSapb1LicCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CheckSapb1Lic", ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped, RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue")>  _
        Public Function CheckSapb1Lic(ByVal ComName As String, ByVal auPan As String, ByVal productid As Integer) As Boolean
            Dim results() As Object = Me.Invoke("CheckSapb1Lic", New Object() {ComName, auPan, productid})
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CheckSapb1LicAsync(ByVal ComName As String, ByVal auPan As String, ByVal productid As Integer)
            Me.CheckSapb1LicAsync(ComName, auPan, productid, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CheckSapb1LicAsync(ByVal ComName As String, ByVal auPan As String, ByVal productid As Integer, ByVal userState As Object)
            If (Me._checkSapb1LicCallback Is Nothing) Then
                Me._checkSapb1LicCallback = AddressOf Me.OnCheckSapb1LicOperationCompleted
            End If
            Me.InvokeAsync("CheckSapb1Lic", New Object() {ComName, auPan, productid}, Me._checkSapb1LicCallback, userState)
        End Sub
        
        Private Sub OnCheckSapb1LicOperationCompleted(ByVal e As System.Object)
            If (Not (Me.CheckSapb1LicCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CheckSapb1LicCompleted(Me, New CheckSapb1LicCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CheckSapb1DSCStatus", ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped, RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue")>  _
        Public Function CheckSapb1DSCStatus(ByVal AuthName As String, ByVal DSCType As Integer, ByVal productid As Integer) As Boolean
            Dim results() As Object = Me.Invoke("CheckSapb1DSCStatus", New Object() {AuthName, DSCType, productid})
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CheckSapb1DSCStatusAsync(ByVal AuthName As String, ByVal DSCType As Integer, ByVal productid As Integer)
            Me.CheckSapb1DSCStatusAsync(AuthName, DSCType, productid, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CheckSapb1DSCStatusAsync(ByVal AuthName As String, ByVal DSCType As Integer, ByVal productid As Integer, ByVal userState As Object)
            If (Me._checkSapb1DSCStatusCallback Is Nothing) Then
                Me._checkSapb1DSCStatusCallback = AddressOf Me.OnCheckSapb1DSCStatusOperationCompleted
            End If
            Me.InvokeAsync("CheckSapb1DSCStatus", New Object() {AuthName, DSCType, productid}, Me._checkSapb1DSCStatusCallback, userState)
        End Sub
        
        Private Sub OnCheckSapb1DSCStatusOperationCompleted(ByVal e As System.Object)
            If (Not (Me.CheckSapb1DSCStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CheckSapb1DSCStatusCompleted(Me, New CheckSapb1DSCStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ActivateFinSysLic", ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped, RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue")>  _
        Public Function ActivateFinSysLic(ByVal ComName As String, ByVal DSCType As Integer, ByVal AUName As String, ByVal AUPAN As String) As Boolean
            Dim results() As Object = Me.Invoke("ActivateFinSysLic", New Object() {ComName, DSCType, AUName, AUPAN})
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ActivateFinSysLicAsync(ByVal ComName As String, ByVal DSCType As Integer, ByVal AUName As String, ByVal AUPAN As String)
            Me.ActivateFinSysLicAsync(ComName, DSCType, AUName, AUPAN, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ActivateFinSysLicAsync(ByVal ComName As String, ByVal DSCType As Integer, ByVal AUName As String, ByVal AUPAN As String, ByVal userState As Object)
            If (Me._activateFinSysLicCallback Is Nothing) Then
                Me._activateFinSysLicCallback = AddressOf Me.OnActivateFinSysLicOperationCompleted
            End If
            Me.InvokeAsync("ActivateFinSysLic", New Object() {ComName, DSCType, AUName, AUPAN}, Me._activateFinSysLicCallback, userState)
        End Sub
        
        Private Sub OnActivateFinSysLicOperationCompleted(ByVal e As System.Object)
            If (Not (Me.ActivateFinSysLicCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ActivateFinSysLicCompleted(Me, New ActivateFinSysLicCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CheckFinSysDSCStatus", ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped, RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue")>  _
        Public Function CheckFinSysDSCStatus(ByVal AuthName As String, ByVal DSCType As Integer) As Boolean
            Dim results() As Object = Me.Invoke("CheckFinSysDSCStatus", New Object() {AuthName, DSCType})
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CheckFinSysDSCStatusAsync(ByVal AuthName As String, ByVal DSCType As Integer)
            Me.CheckFinSysDSCStatusAsync(AuthName, DSCType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CheckFinSysDSCStatusAsync(ByVal AuthName As String, ByVal DSCType As Integer, ByVal userState As Object)
            If (Me._checkFinSysDSCStatusCallback Is Nothing) Then
                Me._checkFinSysDSCStatusCallback = AddressOf Me.OnCheckFinSysDscStatusCompleted
            End If
            Me.InvokeAsync("CheckFinSysDSCStatus", New Object() {AuthName, DSCType}, Me._checkFinSysDSCStatusCallback, userState)
        End Sub
        
    End Class
    
End Namespace
