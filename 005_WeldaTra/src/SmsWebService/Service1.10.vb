' Client-side SOAP proxy members that forward calls to a remote web service and hand back whatever
' it returns. Each remote operation has a blocking method that passes its arguments to the base
' class Invoke and casts the first returned element. It also has two asynchronous overloads: they
' start InvokeAsync with a callback delegate that is created on first use and kept in a field for
' that operation. When an asynchronous call finishes, a private completion method wraps the base
' class's InvokeCompletedEventArgs in event args for that operation and raises the operation's
' Completed event, but only if a handler is attached. Operation names travel as strings and
' argument arrays are built by position, so both must stay in step with the method names and
' parameter lists.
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
        
        
        ''' <summary>
        ''' Completion callback for the CheckFinSysDSCStatus asynchronous call. The base class
        ''' passes an InvokeCompletedEventArgs boxed as Object. This method casts it back and
        ''' re-wraps its results array, error, cancel flag and user state in the operation's own
        ''' event args type.
        ''' </summary>
        Private Sub OnCheckFinSysDscStatusCompleted(ByVal arg As Object)
            ' CheckFinSysDSCStatusCompletedEvent is the hidden delegate field that Visual Basic
            ' creates behind the event. It is Nothing when no handler is attached, and in that
            ' case the outcome, including any error, is dropped without notice.
            If (Not (Me.CheckFinSysDSCStatusCompletedEvent) Is Nothing) Then
                ' The cast assumes the argument came from InvokeAsync. Any other object would
                ' throw InvalidCastException here.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CheckFinSysDSCStatusCompleted(Me, New CheckFinSysDSCStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CheckFinSysLic", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue")>  _
        Public Function CheckFinSysLic(ByVal ComName As String, ByVal auPan As String) As Boolean
            ' Invoke finds the operation by this name among the proxy's SOAP-attributed methods
            ' and writes the array elements, in order, as the wrapped request's parameters. It
            ' blocks until the response arrives and returns the decoded values with the return
            ' value first. A SOAP fault surfaces as an exception instead of a result.
            Dim results() As Object = Me.Invoke("CheckFinSysLic", New Object() {ComName, auPan})
            ' Only element 0 is read because the operation has no ByRef parameters. If that
            ' element were Nothing, Visual Basic's CType to Boolean would yield False, so the
            ' caller would see a negative answer rather than an error.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CheckFinSysLicAsync(ByVal ComName As String, ByVal auPan As String)
            ' Passes Nothing as the user state, so completion handlers get Nothing in UserState
            ' and cannot tell overlapping CheckFinSysLic calls apart by it.
            Me.CheckFinSysLicAsync(ComName, auPan, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CheckFinSysLicAsync(ByVal ComName As String, ByVal auPan As String, ByVal userState As Object)
            ' The delegate is built on first use and cached here, so later calls reuse one
            ' SendOrPostCallback instead of creating a new one per call.
            If (Me._checkFinSysLicOperationCallback Is Nothing) Then
                Me._checkFinSysLicOperationCallback = AddressOf Me.OnCheckFinSysLicCompleted
            End If
            ' InvokeAsync returns at once while the request runs in the background. The callback
            ' is later posted through the synchronization context captured at this call, so a call
            ' started on a UI thread raises its Completed event on that thread. userState comes
            ' back unchanged in the completion arguments.
            Me.InvokeAsync("CheckFinSysLic", New Object() {ComName, auPan}, Me._checkFinSysLicOperationCallback, userState)
        End Sub
        
        Private Sub OnCheckFinSysLicCompleted(ByVal arg As Object)
            ' With no subscriber the Boolean answer is never surfaced anywhere.
            If (Not (Me.CheckFinSysLicCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event args receive the whole Results array; element 0 holds the Boolean that
                ' the blocking CheckFinSysLic would have returned.
                RaiseEvent CheckFinSysLicCompleted(Me, New CheckFinSysLicCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetServer", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue")>  _
        Public Function GetServer() As Integer
            ' Like CheckFinSysLic, this method carries the SoapHeader attribute, so the
            ' AuthHeaderValue member is sent as a SOAP header with the request. The mail, feedback
            ' and SMS operations below lack the attribute and send no such header.
            Dim results() As Object = Me.Invoke("GetServer", New Object(-1) {})
            ' CType unboxes element 0 to Integer. The proxy does not interpret the number.
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetServerAsync()
            ' Starts the parameterless call with no user state.
            Me.GetServerAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetServerAsync(ByVal userState As Object)
            ' Same lazy delegate caching as the other operations. This field belongs to GetServer
            ' only, so each operation has its own callback.
            If (Me._getServerOperationCallback Is Nothing) Then
                Me._getServerOperationCallback = AddressOf Me.OnGetServerCompleted
            End If
            ' New Object(-1) {} has upper bound -1, which gives zero elements and matches an
            ' operation that takes no parameters.
            Me.InvokeAsync("GetServer", New Object(-1) {}, Me._getServerOperationCallback, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards the finished GetServer call to subscribers. The Integer result stays inside the
        ''' Results array that is handed over.
        ''' </summary>
        Private Sub OnGetServerCompleted(ByVal arg As Object)
            If (Not (Me.GetServerCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetServerCompleted(Me, New GetServerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendAllMail", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub SendAllMail(ByVal DS As System.Data.DataSet, ByVal Subject As String, ByVal Body As String)
            ' The return array from Invoke is ignored because the operation is a Sub, but the call
            ' still blocks until the server answers and a fault still throws. The DataSet is
            ' written into the request by the XML serializer, so its schema and rows travel with
            ' every call.
            Me.Invoke("SendAllMail", New Object() {DS, Subject, Body})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SendAllMailAsync(ByVal DS As System.Data.DataSet, ByVal Subject As String, ByVal Body As String)
            ' Delegates to the four-argument overload with no user state.
            Me.SendAllMailAsync(DS, Subject, Body, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SendAllMailAsync(ByVal DS As System.Data.DataSet, ByVal Subject As String, ByVal Body As String, ByVal userState As Object)
            ' The delegate is created once per proxy instance and reused by every later
            ' SendAllMail asynchronous call.
            If (Me._sendAllMailOperationCallback Is Nothing) Then
                Me._sendAllMailOperationCallback = AddressOf Me.OnSendAllMailCompleted
            End If
            ' DS, Subject and Body are placed in the same order as the blocking version so both
            ' paths build identical requests.
            Me.InvokeAsync("SendAllMail", New Object() {DS, Subject, Body}, Me._sendAllMailOperationCallback, userState)
        End Sub
        
        Private Sub OnSendAllMailCompleted(ByVal arg As Object)
            ' If no one is listening, even a failed send goes unreported on this path.
            If (Not (Me.SendAllMailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Operations without a return value complete with plain AsyncCompletedEventArgs.
                ' Handlers see only Error, Cancelled and UserState, because the results are not
                ' passed on.
                RaiseEvent SendAllMailCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendAllMail_WithTable", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub SendAllMail_WithTable(ByVal strProductID As Double, ByVal strStartSl As Double, ByVal strToSl As Double, ByVal FromField As String, ByVal Subject As String, ByVal Body As String, ByVal UserName As String)
            ' Seven values are sent in this exact order. strProductID, strStartSl and strToSl are
            ' Double despite their names, so callers pass numbers, not text: for example, 42 goes
            ' over the wire as the double 42.
            Me.Invoke("SendAllMail_WithTable", New Object() {strProductID, strStartSl, strToSl, FromField, Subject, Body, UserName})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SendAllMail_WithTableAsync(ByVal strProductID As Double, ByVal strStartSl As Double, ByVal strToSl As Double, ByVal FromField As String, ByVal Subject As String, ByVal Body As String, ByVal UserName As String)
            ' Convenience overload that supplies Nothing as the eighth, user-state argument.
            Me.SendAllMail_WithTableAsync(strProductID, strStartSl, strToSl, FromField, Subject, Body, UserName, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SendAllMail_WithTableAsync(ByVal strProductID As Double, ByVal strStartSl As Double, ByVal strToSl As Double, ByVal FromField As String, ByVal Subject As String, ByVal Body As String, ByVal UserName As String, ByVal userState As Object)
            ' The callback field name differs from the operation name, but it is still wired only
            ' to OnSendAllMailWithTableCompleted.
            If (Me._sendAllMailWithTableOperationCallback Is Nothing) Then
                Me._sendAllMailWithTableOperationCallback = AddressOf Me.OnSendAllMailWithTableCompleted
            End If
            ' The string "SendAllMail_WithTable" must match the proxy method name exactly,
            ' underscore included, or the base class cannot find the operation.
            Me.InvokeAsync("SendAllMail_WithTable", New Object() {strProductID, strStartSl, strToSl, FromField, Subject, Body, UserName}, Me._sendAllMailWithTableOperationCallback, userState)
        End Sub
        
        Private Sub OnSendAllMailWithTableCompleted(ByVal arg As Object)
            ' The event checked here keeps the underscore form of the operation name, unlike the
            ' completion method's own name.
            If (Not (Me.SendAllMail_WithTableCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' As with SendAllMail, no results are forwarded, only error, cancel and state.
                RaiseEvent SendAllMail_WithTableCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/AddAllMails", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub AddAllMails(ByVal alist_Emails As String, ByVal ProductID As Double)
            ' alist_Emails is sent as one String. The proxy does no splitting or checking of it,
            ' and ProductID goes out as a Double.
            Me.Invoke("AddAllMails", New Object() {alist_Emails, ProductID})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub AddAllMailsAsync(ByVal alist_Emails As String, ByVal ProductID As Double)
            ' No user state is attached, so handlers cannot distinguish separate AddAllMails
            ' calls.
            Me.AddAllMailsAsync(alist_Emails, ProductID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub AddAllMailsAsync(ByVal alist_Emails As String, ByVal ProductID As Double, ByVal userState As Object)
            If (Me._addAllMailsOperationCallback Is Nothing) Then
                Me._addAllMailsOperationCallback = AddressOf Me.OnAddAllMailsCompleted
            End If
            ' Both arguments go out in declaration order, matching the blocking AddAllMails
            ' request.
            Me.InvokeAsync("AddAllMails", New Object() {alist_Emails, ProductID}, Me._addAllMailsOperationCallback, userState)
        End Sub
        
        Private Sub OnAddAllMailsCompleted(ByVal arg As Object)
            ' The completion is silent unless AddAllMailsCompleted has a handler.
            If (Not (Me.AddAllMailsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AddAllMailsCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getClient", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getClient(ByVal CDKEY As String, ByVal publicToken As String) As String
            ' The returned String is element 0. CType of Nothing to String stays Nothing, so a nil
            ' result reaches the caller as Nothing rather than an empty string.
            Dim results() As Object = Me.Invoke("getClient", New Object() {CDKEY, publicToken})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub getClientAsync(ByVal CDKEY As String, ByVal publicToken As String)
            ' Forwards to the three-argument overload with no user state.
            Me.getClientAsync(CDKEY, publicToken, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub getClientAsync(ByVal CDKEY As String, ByVal publicToken As String, ByVal userState As Object)
            If (Me._getClientOperationCallback Is Nothing) Then
                Me._getClientOperationCallback = AddressOf Me.OnGetClientCompleted
            End If
            ' The operation name keeps its lower-case first letter, because the lookup uses this
            ' exact string.
            Me.InvokeAsync("getClient", New Object() {CDKEY, publicToken}, Me._getClientOperationCallback, userState)
        End Sub
        
        Private Sub OnGetClientCompleted(ByVal arg As Object)
            If (Not (Me.getClientCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed getClient args carry the Results array, so the String answer is
                ' available to handlers, unlike the Sub-style operations.
                RaiseEvent getClientCompleted(Me, New getClientCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/InsertbVATFeedBack", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub InsertbVATFeedBack(ByVal Name As String, ByVal CompanyName As String, ByVal Address As String, ByVal Phone As String, ByVal Mobile As String, ByVal Email As String)
            ' Six strings are sent by position. The proxy does not validate phone, mobile or
            ' email, so whatever values callers pass go to the service as they are.
            Me.Invoke("InsertbVATFeedBack", New Object() {Name, CompanyName, Address, Phone, Mobile, Email})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub InsertbVATFeedBackAsync(ByVal Name As String, ByVal CompanyName As String, ByVal Address As String, ByVal Phone As String, ByVal Mobile As String, ByVal Email As String)
            ' Same six values, with Nothing added as the user state.
            Me.InsertbVATFeedBackAsync(Name, CompanyName, Address, Phone, Mobile, Email, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub InsertbVATFeedBackAsync(ByVal Name As String, ByVal CompanyName As String, ByVal Address As String, ByVal Phone As String, ByVal Mobile As String, ByVal Email As String, ByVal userState As Object)
            ' The field and callback names drop the "b" found in the operation name, but they
            ' serve only InsertbVATFeedBack.
            If (Me._insertVatFeedBackOperationCallback Is Nothing) Then
                Me._insertVatFeedBackOperationCallback = AddressOf Me.OnInsertVatFeedBackCompleted
            End If
            Me.InvokeAsync("InsertbVATFeedBack", New Object() {Name, CompanyName, Address, Phone, Mobile, Email}, Me._insertVatFeedBackOperationCallback, userState)
        End Sub
        
        Private Sub OnInsertVatFeedBackCompleted(ByVal arg As Object)
            If (Not (Me.InsertbVATFeedBackCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Completion of a Sub operation: only error, cancel and state reach handlers.
                RaiseEvent InsertbVATFeedBackCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/InsertDemoFeedback", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub InsertDemoFeedback(ByVal ContactPerson As String, ByVal CompanyName As String, ByVal Address As String, ByVal Phone As String, ByVal Mobile As String, ByVal Email As String, ByVal Product As String, ByVal ExistingCustomer As Double, ByVal ExecutiveName As String, ByVal DemoFor As String)
            ' Ten values are sent in signature order. ExistingCustomer is the only numeric one and
            ' goes out as a Double.
            Me.Invoke("InsertDemoFeedback", New Object() {ContactPerson, CompanyName, Address, Phone, Mobile, Email, Product, ExistingCustomer, ExecutiveName, DemoFor})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub InsertDemoFeedbackAsync(ByVal ContactPerson As String, ByVal CompanyName As String, ByVal Address As String, ByVal Phone As String, ByVal Mobile As String, ByVal Email As String, ByVal Product As String, ByVal ExistingCustomer As Double, ByVal ExecutiveName As String, ByVal DemoFor As String)
            ' Adds Nothing as the eleventh argument for the user state.
            Me.InsertDemoFeedbackAsync(ContactPerson, CompanyName, Address, Phone, Mobile, Email, Product, ExistingCustomer, ExecutiveName, DemoFor, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub InsertDemoFeedbackAsync(ByVal ContactPerson As String, ByVal CompanyName As String, ByVal Address As String, ByVal Phone As String, ByVal Mobile As String, ByVal Email As String, ByVal Product As String, ByVal ExistingCustomer As Double, ByVal ExecutiveName As String, ByVal DemoFor As String, ByVal userState As Object)
            If (Me._insertDemoFeedbackOperationCallback Is Nothing) Then
                Me._insertDemoFeedbackOperationCallback = AddressOf Me.OnInsertDemoFeedbackCompleted
            End If
            ' The argument array repeats the blocking call's order, so a change to one signature
            ' must be mirrored in both places.
            Me.InvokeAsync("InsertDemoFeedback", New Object() {ContactPerson, CompanyName, Address, Phone, Mobile, Email, Product, ExistingCustomer, ExecutiveName, DemoFor}, Me._insertDemoFeedbackOperationCallback, userState)
        End Sub
        
        Private Sub OnInsertDemoFeedbackCompleted(ByVal arg As Object)
            If (Not (Me.InsertDemoFeedbackCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' No result is forwarded, since the remote operation returns nothing.
                RaiseEvent InsertDemoFeedbackCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getBalanceSMS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getBalanceSMS(ByVal CompanyID As Short) As Double
            ' CompanyID is a Short, so a caller holding a wider Integer id must narrow it first.
            ' With Option Strict Off that narrowing happens implicitly, and a value above 32767
            ' throws OverflowException before any request is made.
            Dim results() As Object = Me.Invoke("getBalanceSMS", New Object() {CompanyID})
            ' Element 0 is unboxed to Double.
            Return CType(results(0),Double)
        End Function
        
        '''<remarks/>
        Public Overloads Sub getBalanceSMSAsync(ByVal CompanyID As Short)
            ' Starts the balance query with no user state attached.
            Me.getBalanceSMSAsync(CompanyID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub getBalanceSMSAsync(ByVal CompanyID As Short, ByVal userState As Object)
            If (Me._getBalanceSmsOperationCallback Is Nothing) Then
                Me._getBalanceSmsOperationCallback = AddressOf Me.OnGetBalanceSmsCompleted
            End If
            ' A single-element array carries the Short id.
            Me.InvokeAsync("getBalanceSMS", New Object() {CompanyID}, Me._getBalanceSmsOperationCallback, userState)
        End Sub
        
        Private Sub OnGetBalanceSmsCompleted(ByVal arg As Object)
            If (Not (Me.getBalanceSMSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Double balance stays in the Results array handed to the typed event args.
                RaiseEvent getBalanceSMSCompleted(Me, New getBalanceSMSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/newgetBalanceSMS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function newgetBalanceSMS(ByVal CompanyID As Short, ByVal Place As Short) As Double
            ' Same as getBalanceSMS plus a second Short, Place. Both are written into the request
            ' in that order, and both are subject to the same Short range limit.
            Dim results() As Object = Me.Invoke("newgetBalanceSMS", New Object() {CompanyID, Place})
            Return CType(results(0),Double)
        End Function
        
        '''<remarks/>
        Public Overloads Sub newgetBalanceSMSAsync(ByVal CompanyID As Short, ByVal Place As Short)
            ' Delegates with Nothing as user state.
            Me.newgetBalanceSMSAsync(CompanyID, Place, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub newgetBalanceSMSAsync(ByVal CompanyID As Short, ByVal Place As Short, ByVal userState As Object)
            ' This callback field is separate from the one used by getBalanceSMS, so the two
            ' queries complete through different events.
            If (Me._newGetBalanceSmsOperationCallback Is Nothing) Then
                Me._newGetBalanceSmsOperationCallback = AddressOf Me.OnNewGetBalanceSmsCompleted
            End If
            Me.InvokeAsync("newgetBalanceSMS", New Object() {CompanyID, Place}, Me._newGetBalanceSmsOperationCallback, userState)
        End Sub
        
        Private Sub OnNewGetBalanceSmsCompleted(ByVal arg As Object)
            If (Not (Me.newgetBalanceSMSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results are forwarded so handlers can read the Double balance.
                RaiseEvent newgetBalanceSMSCompleted(Me, New newgetBalanceSMSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendBulkSMSWithoutDelete", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub SendBulkSMSWithoutDelete(ByVal CompanyID As Short, ByVal MobileDetail As String, ByVal AdminId As Double, ByVal TextMsg As String, ByVal sender As String, ByVal RelianceSenderNo As String, ByVal Salutation As String)
            ' Takes the same seven parameters as SendBulkSMS, in the same order, but is sent to a
            ' separate remote operation. Here MobileDetail is a plain String.
            Me.Invoke("SendBulkSMSWithoutDelete", New Object() {CompanyID, MobileDetail, AdminId, TextMsg, sender, RelianceSenderNo, Salutation})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SendBulkSMSWithoutDeleteAsync(ByVal CompanyID As Short, ByVal MobileDetail As String, ByVal AdminId As Double, ByVal TextMsg As String, ByVal sender As String, ByVal RelianceSenderNo As String, ByVal Salutation As String)
            ' Supplies Nothing as the eighth, user-state argument.
            Me.SendBulkSMSWithoutDeleteAsync(CompanyID, MobileDetail, AdminId, TextMsg, sender, RelianceSenderNo, Salutation, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SendBulkSMSWithoutDeleteAsync(ByVal CompanyID As Short, ByVal MobileDetail As String, ByVal AdminId As Double, ByVal TextMsg As String, ByVal sender As String, ByVal RelianceSenderNo As String, ByVal Salutation As String, ByVal userState As Object)
            If (Me._sendBulkSmsWithoutDeleteOperationCallback Is Nothing) Then
                Me._sendBulkSmsWithoutDeleteOperationCallback = AddressOf Me.OnSendBulkSmsWithoutDeleteCompleted
            End If
            ' Positional array identical to the blocking call.
            Me.InvokeAsync("SendBulkSMSWithoutDelete", New Object() {CompanyID, MobileDetail, AdminId, TextMsg, sender, RelianceSenderNo, Salutation}, Me._sendBulkSmsWithoutDeleteOperationCallback, userState)
        End Sub
        
        Private Sub OnSendBulkSmsWithoutDeleteCompleted(ByVal arg As Object)
            If (Not (Me.SendBulkSMSWithoutDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Only error, cancel and state are reported for this Sub operation.
                RaiseEvent SendBulkSMSWithoutDeleteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendBulkSMSWithoutDeletenew", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub SendBulkSMSWithoutDeletenew(ByVal CompanyID As Short, ByVal MobileDetail As SMSDetail, ByVal AdminId As Double, ByVal TextMsg As String, ByVal sender As String, ByVal RelianceSenderNo As String, ByVal Salutation As String)
            ' Differs from SendBulkSMSWithoutDelete only in MobileDetail, which is an SMSDetail
            ' object. The XML serializer writes it as a nested element of the request instead of a
            ' string.
            Me.Invoke("SendBulkSMSWithoutDeletenew", New Object() {CompanyID, MobileDetail, AdminId, TextMsg, sender, RelianceSenderNo, Salutation})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SendBulkSMSWithoutDeletenewAsync(ByVal CompanyID As Short, ByVal MobileDetail As SMSDetail, ByVal AdminId As Double, ByVal TextMsg As String, ByVal sender As String, ByVal RelianceSenderNo As String, ByVal Salutation As String)
            Me.SendBulkSMSWithoutDeletenewAsync(CompanyID, MobileDetail, AdminId, TextMsg, sender, RelianceSenderNo, Salutation, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SendBulkSMSWithoutDeletenewAsync(ByVal CompanyID As Short, ByVal MobileDetail As SMSDetail, ByVal AdminId As Double, ByVal TextMsg As String, ByVal sender As String, ByVal RelianceSenderNo As String, ByVal Salutation As String, ByVal userState As Object)
            ' This field is distinct from the one for SendBulkSMSWithoutDelete, so each variant
            ' completes through its own event.
            If (Me._sendBulkSmsWithoutDeleteNewOperationCallback Is Nothing) Then
                Me._sendBulkSmsWithoutDeleteNewOperationCallback = AddressOf Me.OnSendBulkSmsWithoutDeleteNewCompleted
            End If
            ' The SMSDetail instance is serialized when the background request is built, so the
            ' caller should not change it until completion.
            Me.InvokeAsync("SendBulkSMSWithoutDeletenew", New Object() {CompanyID, MobileDetail, AdminId, TextMsg, sender, RelianceSenderNo, Salutation}, Me._sendBulkSmsWithoutDeleteNewOperationCallback, userState)
        End Sub
        
        Private Sub OnSendBulkSmsWithoutDeleteNewCompleted(ByVal arg As Object)
            If (Not (Me.SendBulkSMSWithoutDeletenewCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Reports completion without results, like the other send operations.
                RaiseEvent SendBulkSMSWithoutDeletenewCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ActivateSenderID", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ActivateSenderID(ByVal SenderName As String) As String
            ' Returns the service's String answer for the given sender name. As with getClient, a
            ' nil result reaches the caller as Nothing.
            Dim results() As Object = Me.Invoke("ActivateSenderID", New Object() {SenderName})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ActivateSenderIDAsync(ByVal SenderName As String)
            ' Starts the call with no user state.
            Me.ActivateSenderIDAsync(SenderName, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ActivateSenderIDAsync(ByVal SenderName As String, ByVal userState As Object)
            If (Me._activateSenderIdOperationCallback Is Nothing) Then
                Me._activateSenderIdOperationCallback = AddressOf Me.OnActivateSenderIdCompleted
            End If
            ' The single SenderName argument is sent as the only request parameter.
            Me.InvokeAsync("ActivateSenderID", New Object() {SenderName}, Me._activateSenderIdOperationCallback, userState)
        End Sub
        
        Private Sub OnActivateSenderIdCompleted(ByVal arg As Object)
            If (Not (Me.ActivateSenderIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The String answer stays in the Results array passed to the typed args.
                RaiseEvent ActivateSenderIDCompleted(Me, New ActivateSenderIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendBulkSMS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub SendBulkSMS(ByVal CompanyID As Short, ByVal MobileDetail As String, ByVal AdminId As Double, ByVal TextMsg As String, ByVal sender As String, ByVal RelianceSenderNo As String, ByVal Salutation As String)
            ' The base bulk-send operation. It blocks until the server replies and returns
            ' nothing, so failures arrive only as exceptions from Invoke.
            Me.Invoke("SendBulkSMS", New Object() {CompanyID, MobileDetail, AdminId, TextMsg, sender, RelianceSenderNo, Salutation})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SendBulkSMSAsync(ByVal CompanyID As Short, ByVal MobileDetail As String, ByVal AdminId As Double, ByVal TextMsg As String, ByVal sender As String, ByVal RelianceSenderNo As String, ByVal Salutation As String)
            ' Forwards with Nothing as the user state.
            Me.SendBulkSMSAsync(CompanyID, MobileDetail, AdminId, TextMsg, sender, RelianceSenderNo, Salutation, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SendBulkSMSAsync(ByVal CompanyID As Short, ByVal MobileDetail As String, ByVal AdminId As Double, ByVal TextMsg As String, ByVal sender As String, ByVal RelianceSenderNo As String, ByVal Salutation As String, ByVal userState As Object)
            ' Follows the same pattern: the delegate pointing at OnSendBulkSmsCompleted is created
            ' on the first asynchronous send and reused afterwards.
            If (Me._sendBulkSmsOperationCallback Is Nothing) Then
                Me._sendBulkSmsOperationCallback = AddressOf Me.OnSendBulkSmsCompleted
            End If
            ' Same seven-value order as the blocking SendBulkSMS, so requests built on either path
            ' match.
            Me.InvokeAsync("SendBulkSMS", New Object() {CompanyID, MobileDetail, AdminId, TextMsg, sender, RelianceSenderNo, Salutation}, Me._sendBulkSmsOperationCallback, userState)
        End Sub
        
    End Class
    
End Namespace
