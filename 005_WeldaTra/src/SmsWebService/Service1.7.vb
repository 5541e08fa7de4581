' Acts as the client side of a SOAP web service. Each remote operation gets three parts: a
' blocking function that calls the base class's Invoke, a pair of async overloads that call
' InvokeAsync, and a private completion callback that raises a typed Completed event. Every
' request is a wrapped, literal document message whose action and namespaces come from the
' method's attribute. Most operations also write the AuthHeaderValue member into the request as a
' SOAP header. On the async path, each operation builds its callback delegate once, stores it in a
' field and reuses it, and carries Error, Cancelled and the caller's userState through to the
' event.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace SmsWebService
    
    Partial Public Class Service1
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        
        ''' <summary>
        ''' Runs when an asynchronous CheckCDKey call finishes. The base class posts it through the
        ''' synchronization context captured when InvokeAsync was called, so under a UI context the
        ''' event handlers run on the UI thread.
        ''' </summary>
        Private Sub OnCheckCDKeyCompleted(ByVal arg As Object)
            ' CheckCDKeyCompletedEvent is the hidden delegate field that Visual Basic creates for
            ' the CheckCDKeyCompleted event. When nothing is subscribed at the moment the reply
            ' arrives, the reply is dropped without building any event args.
            If (Not (Me.CheckCDKeyCompletedEvent) Is Nothing) Then
                ' The base class hands its completion callbacks an InvokeCompletedEventArgs, so
                ' this cast matches what InvokeAsync delivers.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results holds the decoded return value in its first slot. When Error is set or
                ' Cancelled is true, that array is not meaningful, so handlers should test those
                ' two first. UserState lets a handler match the reply to the call that started it.
                RaiseEvent CheckCDKeyCompleted(Me, New CheckCDKeyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' testSMS has no SoapHeader attribute, so unlike the operations after it, no
        ''' AuthHeaderValue header goes out with this request. The action string and both namespaces
        ''' must agree with the service's description, or the server will not route the message to
        ''' this operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/testSMS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function testSMS(ByVal CompanyID As Short, ByVal MobileDetail As String, ByVal AdminId As Double, ByVal TextMsg As String, ByVal sender As String, ByVal RelianceSenderNo As String, ByVal Salutation As String) As String
            ' Invoke finds this method by the name string and serializes the array as the wrapped
            ' request elements in exactly this order, so the order must follow the parameter list.
            ' It blocks until the reply arrives. A SOAP fault surfaces as a SoapException and a
            ' transport failure as a WebException.
            Dim results() As Object = Me.Invoke("testSMS", New Object() {CompanyID, MobileDetail, AdminId, TextMsg, sender, RelianceSenderNo, Salutation})
            ' The first slot is the operation's return value. A nil element in the reply comes
            ' back here as Nothing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState. With this overload, a handler cannot tell this call apart
        ''' from other calls started the same way.
        ''' </summary>
        Public Overloads Sub testSMSAsync(ByVal CompanyID As Short, ByVal MobileDetail As String, ByVal AdminId As Double, ByVal TextMsg As String, ByVal sender As String, ByVal RelianceSenderNo As String, ByVal Salutation As String)
            Me.testSMSAsync(CompanyID, MobileDetail, AdminId, TextMsg, sender, RelianceSenderNo, Salutation, Nothing)
        End Sub
        
        Public Overloads Sub testSMSAsync(ByVal CompanyID As Short, ByVal MobileDetail As String, ByVal AdminId As Double, ByVal TextMsg As String, ByVal sender As String, ByVal RelianceSenderNo As String, ByVal Salutation As String, ByVal userState As Object)
            ' The callback delegate is created on the first async call and then reused for every
            ' later testSMS call on this instance.
            If (Me._testSMSOperationCompleted Is Nothing) Then
                Me._testSMSOperationCompleted = AddressOf Me.OnTestSMSCompleted
            End If
            ' InvokeAsync returns at once and the reply reaches OnTestSMSCompleted later. The same
            ' userState object can be passed to CancelAsync to abort this particular call.
            Me.InvokeAsync("testSMS", New Object() {CompanyID, MobileDetail, AdminId, TextMsg, sender, RelianceSenderNo, Salutation}, Me._testSMSOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for testSMS. It wraps the base class result in
        ''' testSMSCompletedEventArgs, so handlers read the string reply through that type.
        ''' </summary>
        Private Sub OnTestSMSCompleted(ByVal arg As Object)
            If (Not (Me.testSMSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised only when a handler exists. Error, Cancelled and UserState are passed on
                ' unchanged from the base class.
                RaiseEvent testSMSCompleted(Me, New testSMSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The SoapHeader attribute names the AuthHeaderValue member. Its value at the time of the
        ''' call is written into the request header, so it has to be assigned before calling this
        ''' operation or any later one that carries the same attribute.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getDomainDetail", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getDomainDetail(ByVal DomainName As String) As DomainDetails
            ' Only the domain name goes in the body; the header carries whatever AuthHeaderValue
            ' holds.
            Dim results() As Object = Me.Invoke("getDomainDetail", New Object() {DomainName})
            ' XmlSerializer turns the reply element into a DomainDetails object, so that class's
            ' public members must match the element names the service returns.
            Return CType(results(0),DomainDetails)
        End Function
        
        Public Overloads Sub getDomainDetailAsync(ByVal DomainName As String)
            ' Forwards with a userState of Nothing.
            Me.getDomainDetailAsync(DomainName, Nothing)
        End Sub
        
        Public Overloads Sub getDomainDetailAsync(ByVal DomainName As String, ByVal userState As Object)
            ' The delegate is built once per instance, so repeated calls do not allocate a new
            ' callback each time.
            If (Me._getDomainDetailOperationCompleted Is Nothing) Then
                Me._getDomainDetailOperationCompleted = AddressOf Me.OnGetDomainDetailCompleted
            End If
            ' The reply arrives later through OnGetDomainDetailCompleted, which raises
            ' getDomainDetailCompleted.
            Me.InvokeAsync("getDomainDetail", New Object() {DomainName}, Me._getDomainDetailOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDomainDetailCompleted(ByVal arg As Object)
            If (Not (Me.getDomainDetailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A handler reads the DomainDetails result from getDomainDetailCompletedEventArgs,
                ' after checking Error and Cancelled.
                RaiseEvent getDomainDetailCompleted(Me, New getDomainDetailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' getMan takes a single text value and returns a ManInfo object. The request carries the
        ''' AuthHeaderValue header.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getMan", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getMan(ByVal txt As String) As ManInfo
            ' The text is sent as the only wrapped parameter, and the call blocks until the
            ' ManInfo reply is deserialized.
            Dim results() As Object = Me.Invoke("getMan", New Object() {txt})
            Return CType(results(0),ManInfo)
        End Function
        
        ' The registration form asks this operation under the name checkactivationid.
        Public Function checkactivationid(ByVal txt As String) As ManInfo
            ' Delegates to getMan, so the request goes out as the getMan operation with getMan's
            ' action and header. No separate remote operation with this name is called, which is
            ' why this method needs no SOAP attributes of its own.
            Return Me.getMan(txt)
        End Function
        
        Public Overloads Sub getManAsync(ByVal txt As String)
            ' Forwards with no userState.
            Me.getManAsync(txt, Nothing)
        End Sub
        
        Public Overloads Sub getManAsync(ByVal txt As String, ByVal userState As Object)
            ' The delegate field for getMan is filled on first use only.
            If (Me._getManOperationCompleted Is Nothing) Then
                Me._getManOperationCompleted = AddressOf Me.OnGetManCompleted
            End If
            ' No async counterpart exists for checkactivationid; an async caller goes through this
            ' method and the getManCompleted event.
            Me.InvokeAsync("getMan", New Object() {txt}, Me._getManOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetManCompleted(ByVal arg As Object)
            If (Not (Me.getManCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the result so handlers get a getManCompletedEventArgs for this operation's
                ' ManInfo reply.
                RaiseEvent getManCompleted(Me, New getManCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape as getMan and the same ManInfo reply type, but sent under the getManNew
        ''' action, so the server treats it as a distinct operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getManNew", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getManNew(ByVal txt As String) As ManInfo
            ' Invoke looks up the getManNew method's attributes by this name string. Passing
            ' getMan here instead would send the old action.
            Dim results() As Object = Me.Invoke("getManNew", New Object() {txt})
            Return CType(results(0),ManInfo)
        End Function
        
        Public Overloads Sub getManNewAsync(ByVal txt As String)
            Me.getManNewAsync(txt, Nothing)
        End Sub
        
        Public Overloads Sub getManNewAsync(ByVal txt As String, ByVal userState As Object)
            ' Each operation keeps its own delegate field, so getMan and getManNew callbacks never
            ' cross.
            If (Me._getManNewOperationCompleted Is Nothing) Then
                Me._getManNewOperationCompleted = AddressOf Me.OnGetManNewCompleted
            End If
            ' The reply returns through OnGetManNewCompleted and the getManNewCompleted event.
            Me.InvokeAsync("getManNew", New Object() {txt}, Me._getManNewOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetManNewCompleted(ByVal arg As Object)
            If (Not (Me.getManNewCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the base class result fields unchanged into
                ' getManNewCompletedEventArgs.
                RaiseEvent getManNewCompleted(Me, New getManNewCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Fetches a DataSet of sender names for a company and place pair. The request carries the
        ''' AuthHeaderValue header.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getSMSSenderName", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getSMSSenderName(ByVal CompanyID As Short, ByVal Place As Short) As System.Data.DataSet
            ' CompanyID and Place are Short on this side, so values from -32768 to 32767 are all
            ' that can be sent. For example, a company number of 40000 cannot be passed at all.
            ' They go out in the order CompanyID, then Place.
            Dim results() As Object = Me.Invoke("getSMSSenderName", New Object() {CompanyID, Place})
            ' The reply carries a serialized DataSet, so callers find its tables and columns under
            ' the names the service assigns.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub getSMSSenderNameAsync(ByVal CompanyID As Short, ByVal Place As Short)
            Me.getSMSSenderNameAsync(CompanyID, Place, Nothing)
        End Sub
        
        Public Overloads Sub getSMSSenderNameAsync(ByVal CompanyID As Short, ByVal Place As Short, ByVal userState As Object)
            ' The callback is created once and shared by all getSMSSenderName calls on this
            ' instance.
            If (Me._getSMSSenderNameOperationCompleted Is Nothing) Then
                Me._getSMSSenderNameOperationCompleted = AddressOf Me.OnGetSMSSenderNameCompleted
            End If
            ' The argument array mirrors the synchronous call so both paths produce the same
            ' request body.
            Me.InvokeAsync("getSMSSenderName", New Object() {CompanyID, Place}, Me._getSMSSenderNameOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetSMSSenderNameCompleted(ByVal arg As Object)
            If (Not (Me.getSMSSenderNameCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A handler gets the DataSet through getSMSSenderNameCompletedEventArgs once the
                ' call succeeds.
                RaiseEvent getSMSSenderNameCompleted(Me, New getSMSSenderNameCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Here the header attribute is listed after the method attribute; the order of attributes
        ''' has no effect on the request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/setSMSSenderName", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue")>  _
        Public Function setSMSSenderName(ByVal SenderName As String, ByVal MobileNumber As String, ByVal CompanyID As Short, ByVal Place As Short) As Boolean
            ' Four values are sent in the order SenderName, MobileNumber, CompanyID, Place. The
            ' two strings are adjacent, so swapping them still compiles but sends the wrong
            ' fields.
            Dim results() As Object = Me.Invoke("setSMSSenderName", New Object() {SenderName, MobileNumber, CompanyID, Place})
            ' The Boolean reply is the service's answer for the update; what false means is
            ' decided by the service.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub setSMSSenderNameAsync(ByVal SenderName As String, ByVal MobileNumber As String, ByVal CompanyID As Short, ByVal Place As Short)
            ' Forwards with no userState.
            Me.setSMSSenderNameAsync(SenderName, MobileNumber, CompanyID, Place, Nothing)
        End Sub
        
        Public Overloads Sub setSMSSenderNameAsync(ByVal SenderName As String, ByVal MobileNumber As String, ByVal CompanyID As Short, ByVal Place As Short, ByVal userState As Object)
            ' Built on first use and kept for later calls.
            If (Me._setSMSSenderNameOperationCompleted Is Nothing) Then
                Me._setSMSSenderNameOperationCompleted = AddressOf Me.OnSetSMSSenderNameCompleted
            End If
            ' The reply goes to OnSetSMSSenderNameCompleted and then to the
            ' setSMSSenderNameCompleted event.
            Me.InvokeAsync("setSMSSenderName", New Object() {SenderName, MobileNumber, CompanyID, Place}, Me._setSMSSenderNameOperationCompleted, userState)
        End Sub
        
        Private Sub OnSetSMSSenderNameCompleted(ByVal arg As Object)
            If (Not (Me.setSMSSenderNameCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised only when a handler is attached; otherwise the reply is dropped.
                RaiseEvent setSMSSenderNameCompleted(Me, New setSMSSenderNameCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Removes a sender entry, identified by its ID together with the company and place. The
        ''' request carries the AuthHeaderValue header.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DeleteSMSSenderName", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue")>  _
        Public Function DeleteSMSSenderName(ByVal SenderID As Double, ByVal CompanyID As Short, ByVal Place As Short) As Boolean
            ' SenderID is a Double. Whole numbers are exact only up to 9007199254740992; beyond
            ' that, neighbouring IDs collapse to the same value before they are sent.
            Dim results() As Object = Me.Invoke("DeleteSMSSenderName", New Object() {SenderID, CompanyID, Place})
            ' Unboxes the Boolean reply returned by the service.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub DeleteSMSSenderNameAsync(ByVal SenderID As Double, ByVal CompanyID As Short, ByVal Place As Short)
            ' Forwards with no userState.
            Me.DeleteSMSSenderNameAsync(SenderID, CompanyID, Place, Nothing)
        End Sub
        
        Public Overloads Sub DeleteSMSSenderNameAsync(ByVal SenderID As Double, ByVal CompanyID As Short, ByVal Place As Short, ByVal userState As Object)
            ' Note that the field name starts with a lower-case d while the operation name starts
            ' with an upper-case D.
            If (Me._deleteSMSSenderNameOperationCompleted Is Nothing) Then
                Me._deleteSMSSenderNameOperationCompleted = AddressOf Me.OnDeleteSMSSenderNameCompleted
            End If
            ' The operation name string must keep the service's capitalization,
            ' DeleteSMSSenderName, because Invoke uses it to find this method.
            Me.InvokeAsync("DeleteSMSSenderName", New Object() {SenderID, CompanyID, Place}, Me._deleteSMSSenderNameOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteSMSSenderNameCompleted(ByVal arg As Object)
            If (Not (Me.DeleteSMSSenderNameCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the result in DeleteSMSSenderNameCompletedEventArgs for the handler.
                RaiseEvent DeleteSMSSenderNameCompleted(Me, New DeleteSMSSenderNameCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Looks up an activation value for a CD key. The reply is an Integer rather than a date
        ''' type, so any conversion to a calendar date has to happen in the caller.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getPayrollActivationDate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue")>  _
        Public Function getPayrollActivationDate(ByVal CDKey As String) As Integer
            ' The CD key is the only body parameter; the authentication data travels in the
            ' header.
            Dim results() As Object = Me.Invoke("getPayrollActivationDate", New Object() {CDKey})
            ' Unboxes the Integer from the first result slot.
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub getPayrollActivationDateAsync(ByVal CDKey As String)
            ' Forwards with no userState.
            Me.getPayrollActivationDateAsync(CDKey, Nothing)
        End Sub
        
        Public Overloads Sub getPayrollActivationDateAsync(ByVal CDKey As String, ByVal userState As Object)
            ' The callback delegate is reused across calls.
            If (Me._getPayrollActivationDateOperationCompleted Is Nothing) Then
                Me._getPayrollActivationDateOperationCompleted = AddressOf Me.OnGetPayrollActivationDateCompleted
            End If
            ' The reply returns through OnGetPayrollActivationDateCompleted.
            Me.InvokeAsync("getPayrollActivationDate", New Object() {CDKey}, Me._getPayrollActivationDateOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetPayrollActivationDateCompleted(ByVal arg As Object)
            If (Not (Me.getPayrollActivationDateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler reads the Integer through getPayrollActivationDateCompletedEventArgs
                ' after checking Error.
                RaiseEvent getPayrollActivationDateCompleted(Me, New getPayrollActivationDateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns a DataSet of modules for a CD key, using the same key parameter as
        ''' getPayrollActivationDate.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getPayrollActiveModule", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue")>  _
        Public Function getPayrollActiveModule(ByVal CDKey As String) As System.Data.DataSet
            ' A blocking call that returns only once the whole DataSet has been received and
            ' deserialized.
            Dim results() As Object = Me.Invoke("getPayrollActiveModule", New Object() {CDKey})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub getPayrollActiveModuleAsync(ByVal CDKey As String)
            Me.getPayrollActiveModuleAsync(CDKey, Nothing)
        End Sub
        
        Public Overloads Sub getPayrollActiveModuleAsync(ByVal CDKey As String, ByVal userState As Object)
            ' Filled once, then reused for every later call of this operation.
            If (Me._getPayrollActiveModuleOperationCompleted Is Nothing) Then
                Me._getPayrollActiveModuleOperationCompleted = AddressOf Me.OnGetPayrollActiveModuleCompleted
            End If
            ' Starts the call without blocking; the caller is notified through
            ' getPayrollActiveModuleCompleted.
            Me.InvokeAsync("getPayrollActiveModule", New Object() {CDKey}, Me._getPayrollActiveModuleOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetPayrollActiveModuleCompleted(ByVal arg As Object)
            If (Not (Me.getPayrollActiveModuleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState are carried through unchanged.
                RaiseEvent getPayrollActiveModuleCompleted(Me, New getPayrollActiveModuleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' getHeaderByID takes its company identifier as a String, while the sender-name operations
        ''' take CompanyID as a Short. A numeric company has to be converted to text before calling.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getHeaderByID", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue")>  _
        Public Function getHeaderByID(ByVal compid As String) As String
            ' The single identifier is sent as the wrapped parameter compid.
            Dim results() As Object = Me.Invoke("getHeaderByID", New Object() {compid})
            ' A nil reply element yields Nothing, so callers should allow for a missing string.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub getHeaderByIDAsync(ByVal compid As String)
            ' Forwards with no userState.
            Me.getHeaderByIDAsync(compid, Nothing)
        End Sub
        
        Public Overloads Sub getHeaderByIDAsync(ByVal compid As String, ByVal userState As Object)
            ' Created on first use.
            If (Me._getHeaderByIDOperationCompleted Is Nothing) Then
                Me._getHeaderByIDOperationCompleted = AddressOf Me.OnGetHeaderByIDCompleted
            End If
            ' The result arrives later through OnGetHeaderByIDCompleted.
            Me.InvokeAsync("getHeaderByID", New Object() {compid}, Me._getHeaderByIDOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetHeaderByIDCompleted(ByVal arg As Object)
            If (Not (Me.getHeaderByIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the string reply in getHeaderByIDCompletedEventArgs.
                RaiseEvent getHeaderByIDCompleted(Me, New getHeaderByIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Maps a CD key to a customer identifier, returned as text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getCustomerID", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue")>  _
        Public Function getCustomerID(ByVal CDKey As String) As String
            ' Uses the same single-parameter CDKey shape as the other key lookups.
            Dim results() As Object = Me.Invoke("getCustomerID", New Object() {CDKey})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub getCustomerIDAsync(ByVal CDKey As String)
            ' Forwards with no userState.
            Me.getCustomerIDAsync(CDKey, Nothing)
        End Sub
        
        Public Overloads Sub getCustomerIDAsync(ByVal CDKey As String, ByVal userState As Object)
            ' Built once per instance.
            If (Me._getCustomerIDOperationCompleted Is Nothing) Then
                Me._getCustomerIDOperationCompleted = AddressOf Me.OnGetCustomerIDCompleted
            End If
            ' The reply goes to OnGetCustomerIDCompleted and then to getCustomerIDCompleted.
            Me.InvokeAsync("getCustomerID", New Object() {CDKey}, Me._getCustomerIDOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCustomerIDCompleted(ByVal arg As Object)
            If (Not (Me.getCustomerIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised only if a handler is attached when the reply arrives.
                RaiseEvent getCustomerIDCompleted(Me, New getCustomerIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends a CD key and receives a DataSet, whose tables are laid out by the service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/VerifyADP", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue")>  _
        Public Function VerifyADP(ByVal CDKey As String) As System.Data.DataSet
            ' Blocks until the DataSet reply is deserialized.
            Dim results() As Object = Me.Invoke("VerifyADP", New Object() {CDKey})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub VerifyADPAsync(ByVal CDKey As String)
            ' Forwards with no userState.
            Me.VerifyADPAsync(CDKey, Nothing)
        End Sub
        
        Public Overloads Sub VerifyADPAsync(ByVal CDKey As String, ByVal userState As Object)
            ' The field name starts with a lower-case v, while the operation and event keep an
            ' upper-case V.
            If (Me._verifyADPOperationCompleted Is Nothing) Then
                Me._verifyADPOperationCompleted = AddressOf Me.OnVerifyADPCompleted
            End If
            ' The userState given here is returned in VerifyADPCompletedEventArgs and can be used
            ' with CancelAsync.
            Me.InvokeAsync("VerifyADP", New Object() {CDKey}, Me._verifyADPOperationCompleted, userState)
        End Sub
        
        Private Sub OnVerifyADPCompleted(ByVal arg As Object)
            If (Not (Me.VerifyADPCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the base class result fields unchanged.
                RaiseEvent VerifyADPCompleted(Me, New VerifyADPCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' FYear and MonthId are plain Integers with no range check on this side, so any value is
        ''' sent as given. The due date comes back as a String rather than a DateTime, so parsing it
        ''' is left to the caller.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetGSTReturnDueDate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue")>  _
        Public Function GetGSTReturnDueDate(ByVal ReturnTypeCode As String, ByVal FYear As Integer, ByVal MonthId As Integer) As String
            ' Parameters go out in the order ReturnTypeCode, FYear, MonthId. Swapping the two
            ' Integers compiles, but asks the service for a different period.
            Dim results() As Object = Me.Invoke("GetGSTReturnDueDate", New Object() {ReturnTypeCode, FYear, MonthId})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetGSTReturnDueDateAsync(ByVal ReturnTypeCode As String, ByVal FYear As Integer, ByVal MonthId As Integer)
            ' Forwards with no userState.
            Me.GetGSTReturnDueDateAsync(ReturnTypeCode, FYear, MonthId, Nothing)
        End Sub
        
        Public Overloads Sub GetGSTReturnDueDateAsync(ByVal ReturnTypeCode As String, ByVal FYear As Integer, ByVal MonthId As Integer, ByVal userState As Object)
            ' The delegate is created on the first call and reused afterwards.
            If (Me._getGSTReturnDueDateOperationCompleted Is Nothing) Then
                Me._getGSTReturnDueDateOperationCompleted = AddressOf Me.OnGetGSTReturnDueDateCompleted
            End If
            ' The argument order matches the synchronous call.
            Me.InvokeAsync("GetGSTReturnDueDate", New Object() {ReturnTypeCode, FYear, MonthId}, Me._getGSTReturnDueDateOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetGSTReturnDueDateCompleted(ByVal arg As Object)
            If (Not (Me.GetGSTReturnDueDateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the string reply in GetGSTReturnDueDateCompletedEventArgs.
                RaiseEvent GetGSTReturnDueDateCompleted(Me, New GetGSTReturnDueDateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends two keys and receives an ActData object deserialized from the reply element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetActiveYear", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue")>  _
        Public Function GetActiveYear(ByVal Cdkey As String, ByVal RegKey As String) As ActData
            ' Cdkey is sent first and RegKey second. Both are strings, so the compiler cannot
            ' catch them being passed the wrong way round.
            Dim results() As Object = Me.Invoke("GetActiveYear", New Object() {Cdkey, RegKey})
            ' ActData's public members must line up with the element names in the reply for
            ' XmlSerializer to fill them.
            Return CType(results(0),ActData)
        End Function
        
        Public Overloads Sub GetActiveYearAsync(ByVal Cdkey As String, ByVal RegKey As String)
            ' Forwards with no userState.
            Me.GetActiveYearAsync(Cdkey, RegKey, Nothing)
        End Sub
        
        Public Overloads Sub GetActiveYearAsync(ByVal Cdkey As String, ByVal RegKey As String, ByVal userState As Object)
            ' Built once per instance.
            If (Me._getActiveYearOperationCompleted Is Nothing) Then
                Me._getActiveYearOperationCompleted = AddressOf Me.OnGetActiveYearCompleted
            End If
            ' The reply reaches OnGetActiveYearCompleted and then GetActiveYearCompleted.
            Me.InvokeAsync("GetActiveYear", New Object() {Cdkey, RegKey}, Me._getActiveYearOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetActiveYearCompleted(ByVal arg As Object)
            If (Not (Me.GetActiveYearCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A handler reads ActData through GetActiveYearCompletedEventArgs after checking
                ' Error and Cancelled.
                RaiseEvent GetActiveYearCompleted(Me, New GetActiveYearCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends account details with the current and new keys and receives an Integer code. What
        ''' each code means is decided by the service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ChangeCDKeyGST", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue")>  _
        Public Function ChangeCDKeyGST(ByVal UserID As String, ByVal Pwd As String, ByVal email As String, ByVal CDKey As String, ByVal NewCDKey As String, ByVal RegID As String) As Integer
            ' Six strings go out in the order UserID, Pwd, email, CDKey, NewCDKey, RegID. Because
            ' every parameter is a string, a mix-up of CDKey and NewCDKey would still compile and
            ' send the keys reversed.
            Dim results() As Object = Me.Invoke("ChangeCDKeyGST", New Object() {UserID, Pwd, email, CDKey, NewCDKey, RegID})
            ' Unboxes the Integer result code from the first result slot.
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub ChangeCDKeyGSTAsync(ByVal UserID As String, ByVal Pwd As String, ByVal email As String, ByVal CDKey As String, ByVal NewCDKey As String, ByVal RegID As String)
            ' Forwards with no userState.
            Me.ChangeCDKeyGSTAsync(UserID, Pwd, email, CDKey, NewCDKey, RegID, Nothing)
        End Sub
        
        Public Overloads Sub ChangeCDKeyGSTAsync(ByVal UserID As String, ByVal Pwd As String, ByVal email As String, ByVal CDKey As String, ByVal NewCDKey As String, ByVal RegID As String, ByVal userState As Object)
            ' The callback delegate for this operation is shared by all calls on this instance.
            If (Me._changeCDKeyGSTOperationCompleted Is Nothing) Then
                Me._changeCDKeyGSTOperationCompleted = AddressOf Me.OnChangeCDKeyGSTCompleted
            End If
            ' The same six values, in the same order, as the synchronous call.
            Me.InvokeAsync("ChangeCDKeyGST", New Object() {UserID, Pwd, email, CDKey, NewCDKey, RegID}, Me._changeCDKeyGSTOperationCompleted, userState)
        End Sub
        
        Private Sub OnChangeCDKeyGSTCompleted(ByVal arg As Object)
            If (Not (Me.ChangeCDKeyGSTCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the Integer code in ChangeCDKeyGSTCompletedEventArgs, carrying Error,
                ' Cancelled and UserState through unchanged.
                RaiseEvent ChangeCDKeyGSTCompleted(Me, New ChangeCDKeyGSTCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
