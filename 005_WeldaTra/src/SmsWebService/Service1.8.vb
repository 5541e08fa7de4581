' Gives callers typed access to a set of remote SOAP operations by turning each call into a
' document/literal request and converting the reply slot back to a .NET type. Every operation
' comes in three forms: a blocking function that calls Invoke and casts result slot 0; a pair of
' async overloads, where the short one forwards with a Nothing user state to the long one that
' starts InvokeAsync; and a private completion handler that repackages InvokeCompletedEventArgs
' into the operation's own event args and raises its Completed event. State shared across calls
' includes one cached callback delegate per operation and the AuthHeaderValue member, which most
' operations attach as a SOAP header. Callers must set that header, and attach any Completed
' handler, before starting a call.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace SmsWebService
    
    Partial Public Class Service1
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CalculateTax", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CalculateTax(ByVal txtSalary As Double, ByVal txtIFHProperty As Double, ByVal txtBIncome As Double, ByVal txtOthers As Double, ByVal txtOtherIncome As Double, ByVal txtDUs80 As Double, ByVal txtChild As Double, ByVal txtParent As Double, ByVal txtOtherDeduction As Double, ByVal txt20Tax As Double, ByVal txt10Tax As Double, ByVal txtSOWSTTaxpaid As Double, ByVal txtWFCountries As Double, ByVal txtAIncome As String, ByVal rdoLstStatus As String, ByVal rdoLstComType As String, ByVal rdoIndstatus As String, ByVal FYear As Double, ByVal Ded80TTA As Double, ByVal TurnOver As Integer) As String
            ' Invoke finds the operation's SOAP metadata by matching this string to an attributed
            ' method of this class, so the string must keep matching the function name. The array
            ' must follow the declared parameter order, because values are serialized by position
            ' into the wrapper element: txtSalary goes in slot 0 and TurnOver, the only Integer,
            ' in slot 19. The call blocks until the reply arrives. A SOAP fault is thrown as
            ' SoapException.
            Dim results() As Object = Me.Invoke("CalculateTax", New Object() {txtSalary, txtIFHProperty, txtBIncome, txtOthers, txtOtherIncome, txtDUs80, txtChild, txtParent, txtOtherDeduction, txt20Tax, txt10Tax, txtSOWSTTaxpaid, txtWFCountries, txtAIncome, rdoLstStatus, rdoLstComType, rdoIndstatus, FYear, Ded80TTA, TurnOver})
            ' Invoke puts the return value at index 0 of its output array. A reply with no value
            ' casts to Nothing here rather than throwing.
            Return CType(results(0), String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CalculateTaxAsync(ByVal txtSalary As Double, ByVal txtIFHProperty As Double, ByVal txtBIncome As Double, ByVal txtOthers As Double, ByVal txtOtherIncome As Double, ByVal txtDUs80 As Double, ByVal txtChild As Double, ByVal txtParent As Double, ByVal txtOtherDeduction As Double, ByVal txt20Tax As Double, ByVal txt10Tax As Double, ByVal txtSOWSTTaxpaid As Double, ByVal txtWFCountries As Double, ByVal txtAIncome As String, ByVal rdoLstStatus As String, ByVal rdoLstComType As String, ByVal rdoIndstatus As String, ByVal FYear As Double, ByVal Ded80TTA As Double, ByVal TurnOver As Integer)
            ' Passing Nothing as the user state means the Completed handler sees UserState =
            ' Nothing. Overlapping calls started through this overload cannot be told apart, and
            ' cannot be targeted by CancelAsync(userState).
            Me.CalculateTaxAsync(txtSalary, txtIFHProperty, txtBIncome, txtOthers, txtOtherIncome, txtDUs80, txtChild, txtParent, txtOtherDeduction, txt20Tax, txt10Tax, txtSOWSTTaxpaid, txtWFCountries, txtAIncome, rdoLstStatus, rdoLstComType, rdoIndstatus, FYear, Ded80TTA, TurnOver, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CalculateTaxAsync(ByVal txtSalary As Double, ByVal txtIFHProperty As Double, ByVal txtBIncome As Double, ByVal txtOthers As Double, ByVal txtOtherIncome As Double, ByVal txtDUs80 As Double, ByVal txtChild As Double, ByVal txtParent As Double, ByVal txtOtherDeduction As Double, ByVal txt20Tax As Double, ByVal txt10Tax As Double, ByVal txtSOWSTTaxpaid As Double, ByVal txtWFCountries As Double, ByVal txtAIncome As String, ByVal rdoLstStatus As String, ByVal rdoLstComType As String, ByVal rdoIndstatus As String, ByVal FYear As Double, ByVal Ded80TTA As Double, ByVal TurnOver As Integer, ByVal userState As Object)
            ' The delegate is built on first use and cached in the field, so later async calls
            ' reuse the same callback instead of allocating a new one.
            If (Me._calculateTaxCallback Is Nothing) Then
                Me._calculateTaxCallback = AddressOf Me.OnCalculateTaxOperationCompleted
            End If
            ' InvokeAsync returns at once and reuses the metadata of the synchronous CalculateTax,
            ' so that function must stay in step with this call. When the reply or an error
            ' arrives, the callback is posted through the synchronization context captured when
            ' the call started, and userState is handed through unchanged.
            Me.InvokeAsync("CalculateTax", New Object() {txtSalary, txtIFHProperty, txtBIncome, txtOthers, txtOtherIncome, txtDUs80, txtChild, txtParent, txtOtherDeduction, txt20Tax, txt10Tax, txtSOWSTTaxpaid, txtWFCountries, txtAIncome, rdoLstStatus, rdoLstComType, rdoIndstatus, FYear, Ded80TTA, TurnOver}, Me._calculateTaxCallback, userState)
        End Sub
        
        ''' <summary>
        ''' e is typed Object to fit the SendOrPostCallback delegate shape that InvokeAsync expects,
        ''' but it always carries an InvokeCompletedEventArgs from the base class.
        ''' </summary>
        Private Sub OnCalculateTaxOperationCompleted(ByVal e As Object)
            ' CalculateTaxCompletedEvent is the hidden delegate field Visual Basic keeps behind
            ' the CalculateTaxCompleted event, and it is Nothing while no handler is attached. In
            ' that case the result, and any Error, are dropped without notice.
            If (Not (Me.CalculateTaxCompletedEvent) Is Nothing) Then
                ' Results, Error, Cancelled and UserState are copied into the typed args. Handlers
                ' should check Error and Cancelled before they trust the result carried in
                ' Results.
                RaiseEvent CalculateTaxCompleted(Me, New CalculateTaxCompletedEventArgs(CType(e, InvokeCompletedEventArgs).Results, CType(e, InvokeCompletedEventArgs).Error, CType(e, InvokeCompletedEventArgs).Cancelled, CType(e, InvokeCompletedEventArgs).UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/HelloWorld", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function HelloWorld() As String
            ' New Object(-1) {} has upper bound -1, which makes a zero-length array, so the
            ' request wrapper element carries no child elements.
            Dim results() As Object = Me.Invoke("HelloWorld", New Object(-1) {})
            Return CType(results(0), String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub HelloWorldAsync()
            ' Omitting userState here leaves HelloWorldCompleted handlers with UserState =
            ' Nothing.
            Me.HelloWorldAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub HelloWorldAsync(ByVal userState As Object)
            ' The delegate is cached on first use, the same as for every other operation, so later
            ' HelloWorldAsync calls reuse it.
            If (Me._helloWorldCallback Is Nothing) Then
                Me._helloWorldCallback = AddressOf Me.OnHelloWorldOperationCompleted
            End If
            ' This sends the same empty argument array as the blocking HelloWorld, but the reply
            ' comes back through OnHelloWorldOperationCompleted instead of a return value.
            Me.InvokeAsync("HelloWorld", New Object(-1) {}, Me._helloWorldCallback, userState)
        End Sub
        
        Private Sub OnHelloWorldOperationCompleted(ByVal e As Object)
            ' With no HelloWorldCompleted subscriber, the reply and any failure are discarded.
            If (Not (Me.HelloWorldCompletedEvent) Is Nothing) Then
                RaiseEvent HelloWorldCompleted(Me, New HelloWorldCompletedEventArgs(CType(e, InvokeCompletedEventArgs).Results, CType(e, InvokeCompletedEventArgs).Error, CType(e, InvokeCompletedEventArgs).Cancelled, CType(e, InvokeCompletedEventArgs).UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UploadBanner", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue")>  _
        Public Function UploadBanner(ByVal key As String) As String
            ' The SoapHeader attribute makes the current value of this object's AuthHeaderValue
            ' member go into the SOAP header of this request. It must therefore be assigned before
            ' the call, and it is read again on every call. key is the only body element.
            Dim results() As Object = Me.Invoke("UploadBanner", New Object() {key})
            Return CType(results(0), String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UploadBannerAsync(ByVal key As String)
            ' The short overload exists for callers that need no correlation token. The
            ' UploadBannerCompleted handler then receives UserState = Nothing.
            Me.UploadBannerAsync(key, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UploadBannerAsync(ByVal key As String, ByVal userState As Object)
            If (Me._uploadBannerCallback Is Nothing) Then
                Me._uploadBannerCallback = AddressOf Me.OnUploadBannerOperationCompleted
            End If
            ' The header named in the synchronous method's attribute also applies here, because
            ' InvokeAsync uses the same UploadBanner metadata.
            Me.InvokeAsync("UploadBanner", New Object() {key}, Me._uploadBannerCallback, userState)
        End Sub
        
        Private Sub OnUploadBannerOperationCompleted(ByVal e As Object)
            ' If no handler is attached, an upload failure reported through Error is never seen by
            ' the caller.
            If (Not (Me.UploadBannerCompletedEvent) Is Nothing) Then
                RaiseEvent UploadBannerCompleted(Me, New UploadBannerCompletedEventArgs(CType(e, InvokeCompletedEventArgs).Results, CType(e, InvokeCompletedEventArgs).Error, CType(e, InvokeCompletedEventArgs).Cancelled, CType(e, InvokeCompletedEventArgs).UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetBanner", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue")>  _
        Public Function GetBanner(ByVal key As String) As BannerDetail
            ' This call also carries the AuthHeaderValue header. The reply element is deserialized
            ' by XmlSerializer into a BannerDetail, filling that type's serializable public
            ' members.
            Dim results() As Object = Me.Invoke("GetBanner", New Object() {key})
            ' This is a reference cast, so a reply without a banner element comes back as Nothing
            ' instead of raising an error.
            Return CType(results(0), BannerDetail)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetBannerAsync(ByVal key As String)
            Me.GetBannerAsync(key, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetBannerAsync(ByVal key As String, ByVal userState As Object)
            If (Me._getBannerCallback Is Nothing) Then
                Me._getBannerCallback = AddressOf Me.OnGetBannerOperationCompleted
            End If
            ' Concurrent GetBannerAsync calls run as separate HTTP requests, so their completions
            ' can arrive in any order. A distinct userState per call lets the handler match each
            ' reply to its request.
            Me.InvokeAsync("GetBanner", New Object() {key}, Me._getBannerCallback, userState)
        End Sub
        
        Private Sub OnGetBannerOperationCompleted(ByVal e As Object)
            If (Not (Me.GetBannerCompletedEvent) Is Nothing) Then
                ' The BannerDetail result stays inside Results until GetBannerCompletedEventArgs
                ' exposes it to the handler.
                RaiseEvent GetBannerCompleted(Me, New GetBannerCompletedEventArgs(CType(e, InvokeCompletedEventArgs).Results, CType(e, InvokeCompletedEventArgs).Error, CType(e, InvokeCompletedEventArgs).Cancelled, CType(e, InvokeCompletedEventArgs).UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetPublicIP", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue")>  _
        Public Function GetPublicIP(ByVal CDKey As String) As String
            ' CDKey is sent as the single body element, together with the AuthHeaderValue header.
            ' The reply is read back as plain text.
            Dim results() As Object = Me.Invoke("GetPublicIP", New Object() {CDKey})
            Return CType(results(0), String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetPublicIPAsync(ByVal CDKey As String)
            ' Forwards with a Nothing user state, so GetPublicIPCompleted handlers cannot tell
            ' overlapping lookups apart.
            Me.GetPublicIPAsync(CDKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetPublicIPAsync(ByVal CDKey As String, ByVal userState As Object)
            If (Me._getPublicIPCallback Is Nothing) Then
                Me._getPublicIPCallback = AddressOf Me.OnGetPublicIPOperationCompleted
            End If
            ' Uses the cached _getPublicIPCallback, so every pending lookup on this proxy
            ' completes through the same handler method.
            Me.InvokeAsync("GetPublicIP", New Object() {CDKey}, Me._getPublicIPCallback, userState)
        End Sub
        
        Private Sub OnGetPublicIPOperationCompleted(ByVal e As Object)
            If (Not (Me.GetPublicIPCompletedEvent) Is Nothing) Then
                RaiseEvent GetPublicIPCompleted(Me, New GetPublicIPCompletedEventArgs(CType(e, InvokeCompletedEventArgs).Results, CType(e, InvokeCompletedEventArgs).Error, CType(e, InvokeCompletedEventArgs).Cancelled, CType(e, InvokeCompletedEventArgs).UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetMaildomaindetail", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue")>  _
        Public Function GetMaildomaindetail(ByVal domainname As String) As System.Data.DataSet
            ' domainname is the only argument. The reply is read into a DataSet through
            ' XmlSerializer, which reads its schema and rows from the response element.
            Dim results() As Object = Me.Invoke("GetMaildomaindetail", New Object() {domainname})
            Return CType(results(0), System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMaildomaindetailAsync(ByVal domainname As String)
            ' This is the DataSet variant of the same forwarding pattern, with UserState = Nothing
            ' reaching the handler.
            Me.GetMaildomaindetailAsync(domainname, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMaildomaindetailAsync(ByVal domainname As String, ByVal userState As Object)
            If (Me._getMaildomaindetailCallback Is Nothing) Then
                Me._getMaildomaindetailCallback = AddressOf Me.OnGetMaildomaindetailOperationCompleted
            End If
            ' The DataSet is built on the worker side of the async call and reaches the handler
            ' only through the Results array.
            Me.InvokeAsync("GetMaildomaindetail", New Object() {domainname}, Me._getMaildomaindetailCallback, userState)
        End Sub
        
        Private Sub OnGetMaildomaindetailOperationCompleted(ByVal e As Object)
            If (Not (Me.GetMaildomaindetailCompletedEvent) Is Nothing) Then
                RaiseEvent GetMaildomaindetailCompleted(Me, New GetMaildomaindetailCompletedEventArgs(CType(e, InvokeCompletedEventArgs).Results, CType(e, InvokeCompletedEventArgs).Error, CType(e, InvokeCompletedEventArgs).Cancelled, CType(e, InvokeCompletedEventArgs).UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CdkeyBlock", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue")>  _
        Public Function CdkeyBlock(ByVal CDKey As String) As String
            ' CDKey is sent under the same authentication header as the other key-based
            ' operations. The text reply is returned unchanged to the caller.
            Dim results() As Object = Me.Invoke("CdkeyBlock", New Object() {CDKey})
            Return CType(results(0), String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CdkeyBlockAsync(ByVal CDKey As String)
            ' Omitting userState here means CdkeyBlockCompleted handlers receive Nothing as
            ' UserState.
            Me.CdkeyBlockAsync(CDKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CdkeyBlockAsync(ByVal CDKey As String, ByVal userState As Object)
            If (Me._cdkeyBlockCallback Is Nothing) Then
                Me._cdkeyBlockCallback = AddressOf Me.OnCdkeyBlockOperationCompleted
            End If
            ' If the call fails, the failure is not thrown to this caller; it appears only in the
            ' Error property raised from OnCdkeyBlockOperationCompleted.
            Me.InvokeAsync("CdkeyBlock", New Object() {CDKey}, Me._cdkeyBlockCallback, userState)
        End Sub
        
        Private Sub OnCdkeyBlockOperationCompleted(ByVal e As Object)
            If (Not (Me.CdkeyBlockCompletedEvent) Is Nothing) Then
                RaiseEvent CdkeyBlockCompleted(Me, New CdkeyBlockCompletedEventArgs(CType(e, InvokeCompletedEventArgs).Results, CType(e, InvokeCompletedEventArgs).Error, CType(e, InvokeCompletedEventArgs).Cancelled, CType(e, InvokeCompletedEventArgs).UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetPublicPort", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue")>  _
        Public Function GetPublicPort(ByVal CDKey As String) As String
            ' This has the same shape as GetPublicIP: one CDKey string in, one string out, with
            ' the AuthHeaderValue header attached.
            Dim results() As Object = Me.Invoke("GetPublicPort", New Object() {CDKey})
            Return CType(results(0), String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetPublicPortAsync(ByVal CDKey As String)
            Me.GetPublicPortAsync(CDKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetPublicPortAsync(ByVal CDKey As String, ByVal userState As Object)
            If (Me._getPublicPortCallback Is Nothing) Then
                Me._getPublicPortCallback = AddressOf Me.OnGetPublicPortOperationCompleted
            End If
            ' A pending call can be stopped with the base class CancelAsync, passing the same
            ' userState. The handler then sees Cancelled = True.
            Me.InvokeAsync("GetPublicPort", New Object() {CDKey}, Me._getPublicPortCallback, userState)
        End Sub
        
        Private Sub OnGetPublicPortOperationCompleted(ByVal e As Object)
            If (Not (Me.GetPublicPortCompletedEvent) Is Nothing) Then
                RaiseEvent GetPublicPortCompleted(Me, New GetPublicPortCompletedEventArgs(CType(e, InvokeCompletedEventArgs).Results, CType(e, InvokeCompletedEventArgs).Error, CType(e, InvokeCompletedEventArgs).Cancelled, CType(e, InvokeCompletedEventArgs).UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UpdatePublicIP", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue")>  _
        Public Function UpdatePublicIP(ByVal CDKey As String, ByVal PublicIP As String) As Integer
            ' PublicIP follows CDKey in the array, matching the declared parameter order. Swapping
            ' the two entries would send each value under the other's element name.
            Dim results() As Object = Me.Invoke("UpdatePublicIP", New Object() {CDKey, PublicIP})
            ' The boxed reply is unboxed to Integer. If slot 0 held Nothing, CType would give 0,
            ' so a zero result cannot be told apart from an absent one.
            Return CType(results(0), Integer)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UpdatePublicIPAsync(ByVal CDKey As String, ByVal PublicIP As String)
            ' Both strings pass straight through, and Nothing is supplied as the user state.
            Me.UpdatePublicIPAsync(CDKey, PublicIP, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UpdatePublicIPAsync(ByVal CDKey As String, ByVal PublicIP As String, ByVal userState As Object)
            If (Me._updatePublicIPCallback Is Nothing) Then
                Me._updatePublicIPCallback = AddressOf Me.OnUpdatePublicIPOperationCompleted
            End If
            ' The two-element array must keep the same order as the synchronous call, CDKey first
            ' and PublicIP second.
            Me.InvokeAsync("UpdatePublicIP", New Object() {CDKey, PublicIP}, Me._updatePublicIPCallback, userState)
        End Sub
        
        Private Sub OnUpdatePublicIPOperationCompleted(ByVal e As Object)
            If (Not (Me.UpdatePublicIPCompletedEvent) Is Nothing) Then
                RaiseEvent UpdatePublicIPCompleted(Me, New UpdatePublicIPCompletedEventArgs(CType(e, InvokeCompletedEventArgs).Results, CType(e, InvokeCompletedEventArgs).Error, CType(e, InvokeCompletedEventArgs).Cancelled, CType(e, InvokeCompletedEventArgs).UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CHKST", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue")>  _
        Public Function CHKST() As Boolean
            ' This takes no body arguments, as shown by the zero-length array, but still carries
            ' the AuthHeaderValue header.
            Dim results() As Object = Me.Invoke("CHKST", New Object(-1) {})
            ' The reply is converted to Boolean. If slot 0 held Nothing, CType would return False,
            ' the same as an explicit false reply.
            Return CType(results(0), Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CHKSTAsync()
            Me.CHKSTAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CHKSTAsync(ByVal userState As Object)
            ' _chkstCallback is created once and cached, like every other operation's callback
            ' delegate.
            If (Me._chkstCallback Is Nothing) Then
                Me._chkstCallback = AddressOf Me.OnCHKSTOperationCompleted
            End If
            Me.InvokeAsync("CHKST", New Object(-1) {}, Me._chkstCallback, userState)
        End Sub
        
        Private Sub OnCHKSTOperationCompleted(ByVal e As Object)
            ' When no CHKSTCompleted handler is attached, a true, false or failed outcome is
            ' equally invisible to the caller.
            If (Not (Me.CHKSTCompletedEvent) Is Nothing) Then
                RaiseEvent CHKSTCompleted(Me, New CHKSTCompletedEventArgs(CType(e, InvokeCompletedEventArgs).Results, CType(e, InvokeCompletedEventArgs).Error, CType(e, InvokeCompletedEventArgs).Cancelled, CType(e, InvokeCompletedEventArgs).UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetOG", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue")>  _
        Public Function GetOG(ByVal str As String) As String
            ' str is the single body element. The string reply comes back with no conversion
            ' beyond the cast.
            Dim results() As Object = Me.Invoke("GetOG", New Object() {str})
            Return CType(results(0), String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetOGAsync(ByVal str As String)
            Me.GetOGAsync(str, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetOGAsync(ByVal str As String, ByVal userState As Object)
            If (Me._getOGCallback Is Nothing) Then
                Me._getOGCallback = AddressOf Me.OnGetOGOperationCompleted
            End If
            ' The reply is delivered through OnGetOGOperationCompleted, on the synchronization
            ' context captured when this call started.
            Me.InvokeAsync("GetOG", New Object() {str}, Me._getOGCallback, userState)
        End Sub
        
        Private Sub OnGetOGOperationCompleted(ByVal e As Object)
            If (Not (Me.GetOGCompletedEvent) Is Nothing) Then
                RaiseEvent GetOGCompleted(Me, New GetOGCompletedEventArgs(CType(e, InvokeCompletedEventArgs).Results, CType(e, InvokeCompletedEventArgs).Error, CType(e, InvokeCompletedEventArgs).Cancelled, CType(e, InvokeCompletedEventArgs).UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CheckCDKeyGST", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue")>  _
        Public Function CheckCDKeyGST(ByVal CdKey As String) As Boolean
            ' The CdKey value is sent together with the AuthHeaderValue header. The boolean reply
            ' follows the same rule as CHKST: a missing slot value would read as False.
            Dim results() As Object = Me.Invoke("CheckCDKeyGST", New Object() {CdKey})
            Return CType(results(0), Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CheckCDKeyGSTAsync(ByVal CdKey As String)
            Me.CheckCDKeyGSTAsync(CdKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CheckCDKeyGSTAsync(ByVal CdKey As String, ByVal userState As Object)
            If (Me._checkCDKeyGSTCallback Is Nothing) Then
                Me._checkCDKeyGSTCallback = AddressOf Me.OnCheckCDKeyGSTOperationCompleted
            End If
            ' The async form carries the same single argument, and handlers receive the boolean
            ' through Results.
            Me.InvokeAsync("CheckCDKeyGST", New Object() {CdKey}, Me._checkCDKeyGSTCallback, userState)
        End Sub
        
        Private Sub OnCheckCDKeyGSTOperationCompleted(ByVal e As Object)
            If (Not (Me.CheckCDKeyGSTCompletedEvent) Is Nothing) Then
                RaiseEvent CheckCDKeyGSTCompleted(Me, New CheckCDKeyGSTCompletedEventArgs(CType(e, InvokeCompletedEventArgs).Results, CType(e, InvokeCompletedEventArgs).Error, CType(e, InvokeCompletedEventArgs).Cancelled, CType(e, InvokeCompletedEventArgs).UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendMailwithAttachment", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue")>  _
        Public Function SendMailwithAttachment(ByVal From As String, ByVal ToString As String, ByVal Subject As String, ByVal Body As String) As String
            ' Inside this method the parameter named ToString hides the inherited Object.ToString,
            ' so the name refers to the recipient string. On the wire it is sent as an element
            ' named ToString, in second position.
            Dim results() As Object = Me.Invoke("SendMailwithAttachment", New Object() {From, ToString, Subject, Body})
            Return CType(results(0), String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SendMailwithAttachmentAsync(ByVal From As String, ByVal ToString As String, ByVal Subject As String, ByVal Body As String)
            ' All four message fields are forwarded in their original order, followed by a Nothing
            ' user state.
            Me.SendMailwithAttachmentAsync(From, ToString, Subject, Body, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SendMailwithAttachmentAsync(ByVal From As String, ByVal ToString As String, ByVal Subject As String, ByVal Body As String, ByVal userState As Object)
            If (Me._sendMailwithAttachmentCallback Is Nothing) Then
                Me._sendMailwithAttachmentCallback = AddressOf Me.OnSendMailwithAttachmentOperationCompleted
            End If
            ' The array order From, ToString, Subject, Body must stay the same as in the
            ' synchronous method, because elements are written by position.
            Me.InvokeAsync("SendMailwithAttachment", New Object() {From, ToString, Subject, Body}, Me._sendMailwithAttachmentCallback, userState)
        End Sub
        
        Private Sub OnSendMailwithAttachmentOperationCompleted(ByVal e As Object)
            If (Not (Me.SendMailwithAttachmentCompletedEvent) Is Nothing) Then
                ' The string reply, or any send failure in Error, reaches the caller only if
                ' SendMailwithAttachmentCompleted has a subscriber.
                RaiseEvent SendMailwithAttachmentCompleted(Me, New SendMailwithAttachmentCompletedEventArgs(CType(e, InvokeCompletedEventArgs).Results, CType(e, InvokeCompletedEventArgs).Error, CType(e, InvokeCompletedEventArgs).Cancelled, CType(e, InvokeCompletedEventArgs).UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/BindPatchProductMaster", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue")>  _
        Public Function BindPatchProductMaster() As System.Data.DataSet
            ' No arguments are passed, as shown by the zero-length array, but the authentication
            ' header is still sent. The reply is read as a DataSet.
            Dim results() As Object = Me.Invoke("BindPatchProductMaster", New Object(-1) {})
            Return CType(results(0), System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub BindPatchProductMasterAsync()
            ' Forwards with Nothing, so BindPatchProductMasterCompleted handlers get UserState =
            ' Nothing.
            Me.BindPatchProductMasterAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub BindPatchProductMasterAsync(ByVal userState As Object)
            If (Me._bindPatchProductMasterCallback Is Nothing) Then
                Me._bindPatchProductMasterCallback = AddressOf Me.OnBindPatchProductMasterOperationCompleted
            End If
            ' The resulting DataSet reaches the handler only inside Results, wrapped by
            ' BindPatchProductMasterCompletedEventArgs.
            Me.InvokeAsync("BindPatchProductMaster", New Object(-1) {}, Me._bindPatchProductMasterCallback, userState)
        End Sub
        
        Private Sub OnBindPatchProductMasterOperationCompleted(ByVal e As Object)
            If (Not (Me.BindPatchProductMasterCompletedEvent) Is Nothing) Then
                RaiseEvent BindPatchProductMasterCompleted(Me, New BindPatchProductMasterCompletedEventArgs(CType(e, InvokeCompletedEventArgs).Results, CType(e, InvokeCompletedEventArgs).Error, CType(e, InvokeCompletedEventArgs).Cancelled, CType(e, InvokeCompletedEventArgs).UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendMail", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue")>  _
        Public Function SendMail(ByVal From As String, ByVal ToString As String, ByVal Subject As String, ByVal Body As String) As String
            ' This takes the same four strings as SendMailwithAttachment. The two differ only in
            ' operation name and SOAPAction, and here too the ToString parameter hides the
            ' inherited method.
            Dim results() As Object = Me.Invoke("SendMail", New Object() {From, ToString, Subject, Body})
            Return CType(results(0), String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SendMailAsync(ByVal From As String, ByVal ToString As String, ByVal Subject As String, ByVal Body As String)
            ' The four message fields are forwarded in the same order, with a Nothing user state.
            Me.SendMailAsync(From, ToString, Subject, Body, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SendMailAsync(ByVal From As String, ByVal ToString As String, ByVal Subject As String, ByVal Body As String, ByVal userState As Object)
            If (Me._sendMailCallback Is Nothing) Then
                Me._sendMailCallback = AddressOf Me.OnSendMailOperationCompleted
            End If
            ' The array order must match the synchronous SendMail parameters, because the request
            ' is serialized using that method's metadata.
            Me.InvokeAsync("SendMail", New Object() {From, ToString, Subject, Body}, Me._sendMailCallback, userState)
        End Sub
        
        Private Sub OnSendMailOperationCompleted(ByVal e As Object)
            If (Not (Me.SendMailCompletedEvent) Is Nothing) Then
                ' SendMailCompleted is raised only when a handler exists. Otherwise the mail
                ' result and any Error are dropped.
                RaiseEvent SendMailCompleted(Me, New SendMailCompletedEventArgs(CType(e, InvokeCompletedEventArgs).Results, CType(e, InvokeCompletedEventArgs).Error, CType(e, InvokeCompletedEventArgs).Cancelled, CType(e, InvokeCompletedEventArgs).UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
