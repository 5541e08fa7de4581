' A SOAP client proxy for an SMS web service, which sends document/literal wrapped requests whose
' actions and element names are in the tempuri.org namespace. Each remote operation comes as a
' blocking function plus a pair of Async subs. The blocking function calls Invoke and unpacks
' results(0). The Async subs start InvokeAsync with a lazily created per-operation callback field.
' That callback turns the InvokeCompletedEventArgs into a typed Completed event. Overloaded
' operations are told apart by MessageName, and each overload keeps its own callback and event.
Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace SmsWebService
    
    Partial Public Class Service1
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' VB backs each event with a hidden field named after the event plus "Event". The
        ''' On...Completed handlers test that kind of field (for example
        ''' UpdateSMSCreditCompletedEvent) against Nothing before raising.
        ''' </summary>
        Public Event SendAllMail_WithTableCompleted As SendAllMail_WithTableCompletedEventHandler
        
        Public Event AddAllMailsCompleted As AddAllMailsCompletedEventHandler
        
        Public Event getClientCompleted As getClientCompletedEventHandler
        
        Public Event InsertbVATFeedBackCompleted As InsertbVATFeedBackCompletedEventHandler
        
        Public Event InsertDemoFeedbackCompleted As InsertDemoFeedbackCompletedEventHandler
        
        Public Event getBalanceSMSCompleted As getBalanceSMSCompletedEventHandler
        
        Public Event newgetBalanceSMSCompleted As newgetBalanceSMSCompletedEventHandler
        
        Public Event SendBulkSMSWithoutDeleteCompleted As SendBulkSMSWithoutDeleteCompletedEventHandler
        
        Public Event SendBulkSMSWithoutDeletenewCompleted As SendBulkSMSWithoutDeletenewCompletedEventHandler
        
        Public Event ActivateSenderIDCompleted As ActivateSenderIDCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UpdateSMSCredit", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateSMSCredit(ByVal CompanyID As Short, ByVal CreditedValue As Double, ByVal CreditedBy As String) As Boolean
            ' The object array is positional and must follow the parameter order of this method,
            ' because Invoke serializes it against this method's signature. A SOAP fault makes
            ' Invoke throw instead of returning.
            Dim results() As Object = Me.Invoke("UpdateSMSCredit", New Object() {CompanyID, CreditedValue, CreditedBy})
            ' results(0) holds the return value. If the response carries no value, CType of
            ' Nothing to Boolean yields False rather than failing.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UpdateSMSCreditAsync(ByVal CompanyID As Short, ByVal CreditedValue As Double, ByVal CreditedBy As String)
            ' Passing Nothing as userState means the completion cannot be told apart from other
            ' calls of this operation by its state object.
            Me.UpdateSMSCreditAsync(CompanyID, CreditedValue, CreditedBy, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UpdateSMSCreditAsync(ByVal CompanyID As Short, ByVal CreditedValue As Double, ByVal CreditedBy As String, ByVal userState As Object)
            ' The delegate is built on the first async call and reused for every later one on this
            ' instance, so each call does not allocate a new callback.
            If (Me._updateSmsCreditCallback Is Nothing) Then
                Me._updateSmsCreditCallback = AddressOf Me.OnUpdateSmsCreditCompleted
            End If
            ' InvokeAsync returns at once. The callback receives the outcome later through a
            ' single object argument, and the caller's userState travels with it unchanged.
            Me.InvokeAsync("UpdateSMSCredit", New Object() {CompanyID, CreditedValue, CreditedBy}, Me._updateSmsCreditCallback, userState)
        End Sub
        
        ''' <summary>
        ''' The parameter is typed Object because it is the target of a general callback delegate.
        ''' The real value is the InvokeCompletedEventArgs built by InvokeAsync.
        ''' </summary>
        Private Sub OnUpdateSmsCreditCompleted(ByVal e As Object)
            ' With no subscriber the outcome, including any Error, is dropped without notice.
            ' Attach the handler before calling the Async method.
            If (Not (Me.UpdateSMSCreditCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed through unchanged, so a
                ' failed or cancelled call still raises the event and subscribers must check Error
                ' and Cancelled themselves.
                RaiseEvent UpdateSMSCreditCompleted(Me, New UpdateSMSCreditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/newgetReportDateWise", use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped, ResponseElementName:="newgetReportDateWiseResponse", RequestElementName:="newgetReportDateWise", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/")>  _
        Public Function getReportDateWise(ByVal CompanyID As Double, ByVal Fromdate As Double, ByVal Todate As Double, ByVal Place As Short) As <System.Xml.Serialization.XmlElementAttribute("newgetReportDateWiseResult")> String
            ' No MessageName is set on this overload, so Invoke finds it by the method name. On
            ' the wire, though, the attribute sends a newgetReportDateWise element and reads the
            ' value from newgetReportDateWiseResult.
            Dim results() As Object = Me.Invoke("getReportDateWise", New Object() {CompanyID, Fromdate, Todate, Place})
            ' A missing result element gives Nothing here, not an empty string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub getReportDateWiseAsync(ByVal CompanyID As Double, ByVal Fromdate As Double, ByVal Todate As Double, ByVal Place As Short)
            ' Forwards to the five-argument overload with a Nothing user state, keeping CompanyID,
            ' Fromdate, Todate and Place in the same order.
            Me.getReportDateWiseAsync(CompanyID, Fromdate, Todate, Place, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub getReportDateWiseAsync(ByVal CompanyID As Double, ByVal Fromdate As Double, ByVal Todate As Double, ByVal Place As Short, ByVal userState As Object)
            ' This callback field belongs only to the four-parameter report call. The
            ' three-parameter call uses _getReportDateWise1Callback.
            If (Me._getReportDateWiseCallback Is Nothing) Then
                Me._getReportDateWiseCallback = AddressOf Me.OnGetReportDateWiseCompleted
            End If
            Me.InvokeAsync("getReportDateWise", New Object() {CompanyID, Fromdate, Todate, Place}, Me._getReportDateWiseCallback, userState)
        End Sub
        
        ''' <summary>
        ''' Raises getReportDateWiseCompleted only for calls started through getReportDateWiseAsync,
        ''' because only that method registers this handler.
        ''' </summary>
        Private Sub OnGetReportDateWiseCompleted(ByVal e As Object)
            If (Not (Me.getReportDateWiseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getReportDateWiseCompleted(Me, New getReportDateWiseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getReportDateWise", use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped, ResponseElementName:="getReportDateWiseResponse", RequestElementName:="getReportDateWise", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/"),  _
         System.Web.Services.WebMethod(MessageName:="getReportDateWise1")>  _
        Public Function getReportDateWise(ByVal CompanyID As Double, ByVal Fromdate As Double, ByVal Todate As Double) As <System.Xml.Serialization.XmlElementAttribute("getReportDateWiseResult")> String
            ' "getReportDateWise1" is the local MessageName that picks this overload. The request
            ' itself goes out as a getReportDateWise element and is answered in
            ' getReportDateWiseResult, a different server operation from the overload with Place.
            Dim results() As Object = Me.Invoke("getReportDateWise1", New Object() {CompanyID, Fromdate, Todate})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub getReportDateWise1Async(ByVal CompanyID As Double, ByVal Fromdate As Double, ByVal Todate As Double)
            ' Supplies Nothing as userState and otherwise calls the four-argument form unchanged.
            Me.getReportDateWise1Async(CompanyID, Fromdate, Todate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub getReportDateWise1Async(ByVal CompanyID As Double, ByVal Fromdate As Double, ByVal Todate As Double, ByVal userState As Object)
            If (Me._getReportDateWise1Callback Is Nothing) Then
                Me._getReportDateWise1Callback = AddressOf Me.OnGetReportDateWise1Completed
            End If
            ' The operation name is the MessageName of the overload without Place. The separate callback makes
            ' completion raise getReportDateWise1Completed rather than getReportDateWiseCompleted.
            Me.InvokeAsync("getReportDateWise1", New Object() {CompanyID, Fromdate, Todate}, Me._getReportDateWise1Callback, userState)
        End Sub
        
        ''' <summary>
        ''' Pairs only with getReportDateWise1Async. Results of the three-parameter report therefore
        ''' never reach subscribers of getReportDateWiseCompleted.
        ''' </summary>
        Private Sub OnGetReportDateWise1Completed(ByVal e As Object)
            If (Not (Me.getReportDateWise1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args wrap the same Results array, so the report string is the first
                ' element, as in the blocking call.
                RaiseEvent getReportDateWise1Completed(Me, New getReportDateWise1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/newgetReportMobileNumberwise", use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped, ResponseElementName:="newgetReportMobileNumberwiseResponse", RequestElementName:="newgetReportMobileNumberwise", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/")>  _
        Public Function getReportMobileNumberwise(ByVal CompanyID As Double, ByVal MobileNumber As String, ByVal Place As Short) As <System.Xml.Serialization.XmlElementAttribute("newgetReportMobileNumberwiseResult")> String
            ' Invoke finds this overload by its method name. The attribute maps it on the wire to
            ' newgetReportMobileNumberwise with result element newgetReportMobileNumberwiseResult.
            Dim results() As Object = Me.Invoke("getReportMobileNumberwise", New Object() {CompanyID, MobileNumber, Place})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub getReportMobileNumberwiseAsync(ByVal CompanyID As Double, ByVal MobileNumber As String, ByVal Place As Short)
            ' Forwards with a Nothing user state. For example, (5, "12345", 1) becomes (5,
            ' "12345", 1, Nothing).
            Me.getReportMobileNumberwiseAsync(CompanyID, MobileNumber, Place, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub getReportMobileNumberwiseAsync(ByVal CompanyID As Double, ByVal MobileNumber As String, ByVal Place As Short, ByVal userState As Object)
            ' The callback is created once per proxy instance and shared by all calls of this
            ' three-parameter search.
            If (Me._getReportMobileNumberwiseCallback Is Nothing) Then
                Me._getReportMobileNumberwiseCallback = AddressOf Me.OnGetReportMobileNumberwiseCompleted
            End If
            Me.InvokeAsync("getReportMobileNumberwise", New Object() {CompanyID, MobileNumber, Place}, Me._getReportMobileNumberwiseCallback, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when a getReportMobileNumberwiseAsync call finishes. Without a subscriber the
        ''' result or error is discarded.
        ''' </summary>
        Private Sub OnGetReportMobileNumberwiseCompleted(ByVal e As Object)
            If (Not (Me.getReportMobileNumberwiseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getReportMobileNumberwiseCompleted(Me, New getReportMobileNumberwiseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/oldgetReportMobileNumberwise", use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped, ResponseElementName:="oldgetReportMobileNumberwiseResponse", RequestElementName:="oldgetReportMobileNumberwise", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/"),  _
         System.Web.Services.WebMethod(MessageName:="getReportMobileNumberwise1")>  _
        Public Function getReportMobileNumberwise(ByVal CompanyID As Double, ByVal MobileNumber As String) As <System.Xml.Serialization.XmlElementAttribute("oldgetReportMobileNumberwiseResult")> String
            ' MessageName "getReportMobileNumberwise1" selects the two-parameter overload. The
            ' SOAP request goes out as oldgetReportMobileNumberwise and its value comes from
            ' oldgetReportMobileNumberwiseResult.
            Dim results() As Object = Me.Invoke("getReportMobileNumberwise1", New Object() {CompanyID, MobileNumber})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub getReportMobileNumberwise1Async(ByVal CompanyID As Double, ByVal MobileNumber As String)
            ' Only a Nothing user state is added here. The call order CompanyID then MobileNumber
            ' is kept.
            Me.getReportMobileNumberwise1Async(CompanyID, MobileNumber, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub getReportMobileNumberwise1Async(ByVal CompanyID As Double, ByVal MobileNumber As String, ByVal userState As Object)
            If (Me._getReportMobileNumberwise1Callback Is Nothing) Then
                Me._getReportMobileNumberwise1Callback = AddressOf Me.OnGetReportMobileNumberwise1Completed
            End If
            ' This uses the MessageName of the overload without Place. Its own callback routes
            ' completion to getReportMobileNumberwise1Completed.
            Me.InvokeAsync("getReportMobileNumberwise1", New Object() {CompanyID, MobileNumber}, Me._getReportMobileNumberwise1Callback, userState)
        End Sub
        
        ''' <summary>
        ''' Bound only by getReportMobileNumberwise1Async, so this event reports just the
        ''' two-parameter search.
        ''' </summary>
        Private Sub OnGetReportMobileNumberwise1Completed(ByVal e As Object)
            If (Not (Me.getReportMobileNumberwise1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are forwarded as received. Subscribers should check them
                ' before using the result.
                RaiseEvent getReportMobileNumberwise1Completed(Me, New getReportMobileNumberwise1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/newgetReportTextwise", use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped, ResponseElementName:="newgetReportTextwiseResponse", RequestElementName:="newgetReportTextwise", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/")>  _
        Public Function getReportTextwise(ByVal CompanyID As Double, ByVal Text As String, ByVal Place As Short) As <System.Xml.Serialization.XmlElementAttribute("newgetReportTextwiseResult")> String
            ' Invoke finds this overload by method name. On the wire it sends newgetReportTextwise
            ' and reads newgetReportTextwiseResult, with CompanyID, Text and Place serialized in
            ' that order.
            Dim results() As Object = Me.Invoke("getReportTextwise", New Object() {CompanyID, Text, Place})
            ' If the service returns no result element, the caller receives Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub getReportTextwiseAsync(ByVal CompanyID As Double, ByVal Text As String, ByVal Place As Short)
            ' Calls the four-argument overload with a Nothing user state, which follows the same
            ' lazy-callback and InvokeAsync pattern as the other operations.
            Me.getReportTextwiseAsync(CompanyID, Text, Place, Nothing)
        End Sub
        
    End Class
    
End Namespace
