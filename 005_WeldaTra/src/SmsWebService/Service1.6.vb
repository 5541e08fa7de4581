' Exposes each operation of a remote SOAP web service as client methods. A blocking function
' passes its arguments in declared order to the base class's Invoke and casts the first returned
' element to its own return type. Async overloads send the same call through InvokeAsync, using a
' per-operation SendOrPostCallback that is created on first use and then kept. That callback runs
' a private On...Completed method, which casts the state to InvokeCompletedEventArgs and hands
' result, error, cancel flag and user state to the handler held in a delegate field. Operations
' marked with SoapHeader "AuthHeaderValue" also send that member's value as a SOAP header.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace SmsWebService
    
    Partial Public Class Service1
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callback for getReportTextwise1Async. It is created on the first async call
        ''' and reused afterwards, so later calls do not allocate a new delegate.
        ''' </summary>
        Private _getReportTextwise1OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Handler read by OnGetReportTextwiseCompleted. While it is Nothing, finished
        ''' getReportTextwiseAsync calls are discarded without building event args.
        ''' </summary>
        Private _getReportTextwiseCompletedEvent As getReportTextwiseCompletedEventHandler
        
        ''' <summary>
        ''' Handler read by OnGetReportTextwise1Completed. While it is Nothing, the outcome of
        ''' getReportTextwise1Async is dropped.
        ''' </summary>
        Private _getReportTextwise1CompletedEvent As getReportTextwise1CompletedEventHandler
        
        ''' <summary>
        ''' Handler read by OnGetReportNameWiseCompleted for the three-argument name-wise report
        ''' call. Nothing means completions are ignored.
        ''' </summary>
        Private _getReportNameWiseCompletedEvent As getReportNameWiseCompletedEventHandler
        
        ''' <summary>
        ''' Handler read by OnGetReportNameWise1Completed for the two-argument name-wise report
        ''' call. Nothing means completions are ignored.
        ''' </summary>
        Private _getReportNameWise1CompletedEvent As getReportNameWise1CompletedEventHandler
        
        ''' <summary>
        ''' Handler read by OnIsValidUserDVATCompleted. Unlike IsValidUser, which uses a declared
        ''' event, this operation keeps its handler in a plain delegate field.
        ''' </summary>
        Private IsValidUserDVATCompletedHandler As IsValidUserDVATCompletedEventHandler
        
        ''' <summary>
        ''' Handler read by OnNewIsValidUserCompleted. Results of NewIsValidUserAsync reach callers
        ''' only through this delegate.
        ''' </summary>
        Private NewIsValidUserCompletedHandler As NewIsValidUserCompletedEventHandler
        
        ''' <summary>
        ''' Handler read by OnGetEventCalanderCompleted. The DataSet from getEventCalanderAsync is
        ''' delivered only when this is set.
        ''' </summary>
        Private _getEventCalanderCompletedHandler As getEventCalanderCompletedEventHandler
        
        ''' <summary>
        ''' Handler read by OnGetEventMasterCompleted. The DataSet from getEventMasterAsync is
        ''' delivered only when this is set.
        ''' </summary>
        Private _getEventMasterCompletedHandler As getEventMasterCompletedEventHandler
        
        ''' <summary>
        ''' Handler read by OnActivateSMSServiceDealerCompleted. It receives the Integer result of
        ''' the fourteen-argument activation call.
        ''' </summary>
        Private ActivateSMSServiceDealerCompletedHandler As ActivateSMSServiceDealerCompletedEventHandler
        
        ''' <summary>
        ''' Handler read by OnTest11Completed. Nothing means completions of test11Async are
        ''' discarded.
        ''' </summary>
        Private _test11CompletedHandler As test11CompletedEventHandler
        
        ''' <summary>
        ''' Handler read by OnSetDNDSMSServiceCompleted. It receives the Boolean result of
        ''' setDNDSMSServiceAsync.
        ''' </summary>
        Private _setDNDSMSServiceCompletedHandler As setDNDSMSServiceCompletedEventHandler
        
        ''' <summary>
        ''' Handler read by OnRemoveDNDSMSServiceCompleted. It receives the Boolean result of
        ''' removeDNDSMSServiceAsync.
        ''' </summary>
        Private _removeDNDSMSServiceCompletedHandler As removeDNDSMSServiceCompletedEventHandler
        
        ''' <summary>
        ''' Handler read by OnGetAllDNDActivatedCompanyCompleted. It receives the DataSet returned
        ''' by getAllDNDActivatedCompanyAsync.
        ''' </summary>
        Private _getAllDNDActivatedCompanyCompletedHandler As getAllDNDActivatedCompanyCompletedEventHandler
        
        ''' <summary>
        ''' Handler read by OnCheckLastRegistrationCompleted. Nothing means the Boolean result of
        ''' CheckLastRegistrationAsync is dropped.
        ''' </summary>
        Private CheckLastRegistrationCompletedHandler As CheckLastRegistrationCompletedEventHandler
        
        '''<remarks/>
        Public Overloads Sub getReportTextwiseAsync(ByVal CompanyID As Double, ByVal Text As String, ByVal Place As Short, ByVal userState As Object)
            ' The callback is built only once and then reused. Every later call routes its
            ' completion to the same OnGetReportTextwiseCompleted delegate.
            If (Me._getReportTextwiseOperationCompleted Is Nothing) Then
                Me._getReportTextwiseOperationCompleted = AddressOf Me.OnGetReportTextwiseCompleted
            End If
            ' InvokeAsync returns at once and later runs the callback with an
            ' InvokeCompletedEventArgs as its state. The argument array must list CompanyID, Text
            ' and Place in the order the remote operation expects.
            Me.InvokeAsync("getReportTextwise", New Object() {CompanyID, Text, Place}, Me._getReportTextwiseOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when an async getReportTextwise call ends, whether it succeeded, failed or was
        ''' cancelled. The error and cancel flag are passed on in the args rather than thrown here,
        ''' so the handler should check them before using the result.
        ''' </summary>
        Private Sub OnGetReportTextwiseCompleted(ByVal e As Object)
            ' Checks first so that no cast or args object is made when nobody is listening.
            If (Not (Me._getReportTextwiseCompletedEvent Is Nothing)) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies the field to a local, so the handler invoked is the one seen by the null
                ' check on this line's path.
                Dim handler As getReportTextwiseCompletedEventHandler = Me._getReportTextwiseCompletedEvent
                If (Not (handler Is Nothing)) Then
                    ' Results is the array returned by the call; the typed args class is given the
                    ' whole array, along with Error, Cancelled and the caller's UserState.
                    handler.Invoke(Me, New getReportTextwiseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
                End If
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/oldgetReportTextwise", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped, ResponseElementName:="oldgetReportTextwiseResponse", RequestElementName:="oldgetReportTextwise", Use:=System.Web.Services.Description.SoapBindingUse.Literal),  _
         System.Web.Services.WebMethodAttribute(MessageName:="getReportTextwise1")>  _
        Public Function getReportTextwise(ByVal CompanyID As Double, ByVal Text As String) As <System.Xml.Serialization.XmlElementAttribute("oldgetReportTextwiseResult")> String
            ' Invoke looks the operation up by the name "getReportTextwise1", the MessageName set
            ' on this two-argument overload, not by its VB name. The wire request is sent as
            ' oldgetReportTextwise. For example, getReportTextwise(7, "abc") sends {7.0, "abc"}
            ' and returns the string in results(0).
            Dim results() As Object = Me.Invoke("getReportTextwise1", New Object() {CompanyID, Text})
            ' The return value comes first in results. A SOAP fault makes Invoke throw, so this
            ' cast runs only after a reply has been read.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub getReportTextwise1Async(ByVal CompanyID As Double, ByVal Text As String)
            ' Forwards with userState Nothing, so the completion handler sees Nothing as
            ' UserState.
            Me.getReportTextwise1Async(CompanyID, Text, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub getReportTextwise1Async(ByVal CompanyID As Double, ByVal Text As String, ByVal userState As Object)
            ' Caches the delegate to OnGetReportTextwise1Completed on the first call.
            If (Me._getReportTextwise1OperationCompleted Is Nothing) Then
                Me._getReportTextwise1OperationCompleted = AddressOf Me.OnGetReportTextwise1Completed
            End If
            ' Sends only CompanyID and Text under the message name getReportTextwise1, matching
            ' the two-argument synchronous overload.
            Me.InvokeAsync("getReportTextwise1", New Object() {CompanyID, Text}, Me._getReportTextwise1OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Builds getReportTextwise1CompletedEventArgs from the InvokeCompletedEventArgs. Failures
        ''' travel in Error instead of being raised.
        ''' </summary>
        Private Sub OnGetReportTextwise1Completed(ByVal e As Object)
            If (Not (Me._getReportTextwise1CompletedEvent Is Nothing)) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The local copy means the handler that is invoked is the one that passed the null
                ' test.
                Dim handler As getReportTextwise1CompletedEventHandler = Me._getReportTextwise1CompletedEvent
                If (Not (handler Is Nothing)) Then
                    handler.Invoke(Me, New getReportTextwise1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
                End If
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/newgetReportNamewise", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped, ResponseElementName:="newgetReportNamewiseResponse", RequestElementName:="newgetReportNamewise", Use:=System.Web.Services.Description.SoapBindingUse.Literal)>  _
        Public Function getReportNameWise(ByVal CompanyID As Double, ByVal Name As String, ByVal Place As Short) As <System.Xml.Serialization.XmlElementAttribute("newgetReportNamewiseResult")> String
            ' This three-argument call uses the plain name getReportNameWise and is sent as
            ' newgetReportNamewise. Place travels boxed as Short, so the value must fit that
            ' type's range of -32768 to 32767.
            Dim results() As Object = Me.Invoke("getReportNameWise", New Object() {CompanyID, Name, Place})
            ' Casts the first reply element to String; a fault has already raised an exception
            ' inside Invoke.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub getReportNameWiseAsync(ByVal CompanyID As Double, ByVal Name As String, ByVal Place As Short)
            ' Forwards with Nothing as user state.
            Me.getReportNameWiseAsync(CompanyID, Name, Place, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub getReportNameWiseAsync(ByVal CompanyID As Double, ByVal Name As String, ByVal Place As Short, ByVal userState As Object)
            ' Creates the callback for the three-argument name-wise call only once.
            If (Me._getReportNameWiseOperationCompleted Is Nothing) Then
                Me._getReportNameWiseOperationCompleted = AddressOf Me.OnGetReportNameWiseCompleted
            End If
            ' Argument order CompanyID, Name, Place must match the remote method's parameters.
            Me.InvokeAsync("getReportNameWise", New Object() {CompanyID, Name, Place}, Me._getReportNameWiseOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the outcome in getReportNameWiseCompletedEventArgs for the handler. Errors and
        ''' cancellation come through as flags on those args.
        ''' </summary>
        Private Sub OnGetReportNameWiseCompleted(ByVal e As Object)
            If (Not (Me._getReportNameWiseCompletedEvent Is Nothing)) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Reads the handler field once into a local before calling it.
                Dim handler As getReportNameWiseCompletedEventHandler = Me._getReportNameWiseCompletedEvent
                If (Not (handler Is Nothing)) Then
                    handler.Invoke(Me, New getReportNameWiseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
                End If
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/oldgetReportNamewise", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped, ResponseElementName:="oldgetReportNamewiseResponse", RequestElementName:="oldgetReportNamewise", Use:=System.Web.Services.Description.SoapBindingUse.Literal),  _
         System.Web.Services.WebMethodAttribute(MessageName:="getReportNameWise1")>  _
        Public Function getReportNameWise(ByVal CompanyID As Double, ByVal Name As String) As <System.Xml.Serialization.XmlElementAttribute("oldgetReportNamewiseResult")> String
            ' Uses the message name getReportNameWise1, which separates this two-argument overload
            ' from the three-argument one above. The request goes out as oldgetReportNamewise.
            Dim results() As Object = Me.Invoke("getReportNameWise1", New Object() {CompanyID, Name})
            ' Result sits at index 0 of the reply array.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub getReportNameWise1Async(ByVal CompanyID As Double, ByVal Name As String)
            ' Forwards with Nothing as user state.
            Me.getReportNameWise1Async(CompanyID, Name, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub getReportNameWise1Async(ByVal CompanyID As Double, ByVal Name As String, ByVal userState As Object)
            ' Delegate to OnGetReportNameWise1Completed, created lazily and then reused.
            If (Me._getReportNameWise1OperationCompleted Is Nothing) Then
                Me._getReportNameWise1OperationCompleted = AddressOf Me.OnGetReportNameWise1Completed
            End If
            ' Sends CompanyID and Name without Place, under message name getReportNameWise1.
            Me.InvokeAsync("getReportNameWise1", New Object() {CompanyID, Name}, Me._getReportNameWise1OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the raw completion state into getReportNameWise1CompletedEventArgs for the
        ''' handler.
        ''' </summary>
        Private Sub OnGetReportNameWise1Completed(ByVal e As Object)
            If (Not (Me._getReportNameWise1CompletedEvent Is Nothing)) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                Dim handler As getReportNameWise1CompletedEventHandler = Me._getReportNameWise1CompletedEvent
                If (Not (handler Is Nothing)) Then
                    handler.Invoke(Me, New getReportNameWise1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
                End If
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IsValidUser", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IsValidUser(ByVal CompanyID As Short, ByVal AdminUserName As String, ByVal AdminPassword As String) As Double
            ' CompanyID is a Short here, while the report calls take a Double, so it is sent as a
            ' Short. The credentials are passed as plain parameters in the body, and the reply is
            ' a Double.
            Dim results() As Object = Me.Invoke("IsValidUser", New Object() {CompanyID, AdminUserName, AdminPassword})
            ' Unboxes the Double that the serializer read from the reply.
            Return CType(results(0),Double)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IsValidUserAsync(ByVal CompanyID As Short, ByVal AdminUserName As String, ByVal AdminPassword As String)
            ' Forwards with Nothing as user state.
            Me.IsValidUserAsync(CompanyID, AdminUserName, AdminPassword, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IsValidUserAsync(ByVal CompanyID As Short, ByVal AdminUserName As String, ByVal AdminPassword As String, ByVal userState As Object)
            ' Caches the callback to OnIsValidUserCompleted on the first call.
            If (Me.IsValidUserOperationCompleted Is Nothing) Then
                Me.IsValidUserOperationCompleted = AddressOf Me.OnIsValidUserCompleted
            End If
            ' Sends CompanyID, AdminUserName and AdminPassword in that order.
            Me.InvokeAsync("IsValidUser", New Object() {CompanyID, AdminUserName, AdminPassword}, Me.IsValidUserOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Uses a declared event instead of a delegate field. IsValidUserCompletedEvent is the
        ''' backing field that Visual Basic generates for the IsValidUserCompleted event.
        ''' </summary>
        Private Sub OnIsValidUserCompleted(ByVal e As Object)
            ' The early check avoids the cast when there are no subscribers. RaiseEvent would
            ' otherwise do nothing anyway.
            If (Not (Me.IsValidUserCompletedEvent Is Nothing)) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises IsValidUserCompleted with typed args carrying the Double result, error,
                ' cancel flag and user state.
                RaiseEvent IsValidUserCompleted(Me, New IsValidUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IsValidUserDVAT", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IsValidUserDVAT(ByVal CompanyID As Short, ByVal AdminUserName As String, ByVal AdminPassword As String) As Double
            ' Same parameters and Double return as IsValidUser, but sent to the IsValidUserDVAT
            ' operation.
            Dim results() As Object = Me.Invoke("IsValidUserDVAT", New Object() {CompanyID, AdminUserName, AdminPassword})
            Return CType(results(0),Double)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IsValidUserDVATAsync(ByVal CompanyID As Short, ByVal AdminUserName As String, ByVal AdminPassword As String)
            ' Forwards with Nothing as user state.
            Me.IsValidUserDVATAsync(CompanyID, AdminUserName, AdminPassword, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IsValidUserDVATAsync(ByVal CompanyID As Short, ByVal AdminUserName As String, ByVal AdminPassword As String, ByVal userState As Object)
            ' Delegate to OnIsValidUserDVATCompleted, created once.
            If (Me.IsValidUserDVATOperationCompleted Is Nothing) Then
                Me.IsValidUserDVATOperationCompleted = AddressOf Me.OnIsValidUserDVATCompleted
            End If
            ' Argument order matches the synchronous IsValidUserDVAT.
            Me.InvokeAsync("IsValidUserDVAT", New Object() {CompanyID, AdminUserName, AdminPassword}, Me.IsValidUserDVATOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the completion state for IsValidUserDVATCompletedHandler. Nothing is invoked if
        ''' that field is empty.
        ''' </summary>
        Private Sub OnIsValidUserDVATCompleted(ByVal e As Object)
            If (Not (Me.IsValidUserDVATCompletedHandler Is Nothing)) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Invokes a local copy of the field, so the null test and the call use the same
                ' delegate.
                Dim handler As IsValidUserDVATCompletedEventHandler = Me.IsValidUserDVATCompletedHandler
                If (Not (handler Is Nothing)) Then
                    handler.Invoke(Me, New IsValidUserDVATCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
                End If
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/NewIsValidUser", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function NewIsValidUser(ByVal CompanyID As Short, ByVal AdminUserName As String, ByVal AdminPassword As String, ByVal Place As Short) As Double
            ' Adds Place as a fourth argument after the credentials. The order CompanyID,
            ' AdminUserName, AdminPassword, Place is required by the remote method.
            Dim results() As Object = Me.Invoke("NewIsValidUser", New Object() {CompanyID, AdminUserName, AdminPassword, Place})
            ' The result is unboxed as Double.
            Return CType(results(0),Double)
        End Function
        
        '''<remarks/>
        Public Overloads Sub NewIsValidUserAsync(ByVal CompanyID As Short, ByVal AdminUserName As String, ByVal AdminPassword As String, ByVal Place As Short)
            ' Forwards with Nothing as user state.
            Me.NewIsValidUserAsync(CompanyID, AdminUserName, AdminPassword, Place, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub NewIsValidUserAsync(ByVal CompanyID As Short, ByVal AdminUserName As String, ByVal AdminPassword As String, ByVal Place As Short, ByVal userState As Object)
            ' Callback for NewIsValidUser, built on first use.
            If (Me.NewIsValidUserOperationCompleted Is Nothing) Then
                Me.NewIsValidUserOperationCompleted = AddressOf Me.OnNewIsValidUserCompleted
            End If
            ' Sends the four arguments in the same order as the synchronous call.
            Me.InvokeAsync("NewIsValidUser", New Object() {CompanyID, AdminUserName, AdminPassword, Place}, Me.NewIsValidUserOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Builds NewIsValidUserCompletedEventArgs only when a handler is set.
        ''' </summary>
        Private Sub OnNewIsValidUserCompleted(ByVal e As Object)
            If (Not (Me.NewIsValidUserCompletedHandler Is Nothing)) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                Dim handler As NewIsValidUserCompletedEventHandler = Me.NewIsValidUserCompletedHandler
                If (Not (handler Is Nothing)) Then
                    handler.Invoke(Me, New NewIsValidUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
                End If
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getEventCalander", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getEventCalander() As System.Data.DataSet
            ' New Object(-1) {} is a zero-length array, because -1 is its upper bound. The
            ' operation takes no parameters and returns a DataSet.
            Dim results() As Object = Me.Invoke("getEventCalander", New Object(-1) {})
            ' The DataSet is rebuilt by deserializing the XML reply.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub getEventCalanderAsync()
            ' Forwards with Nothing as user state.
            Me.getEventCalanderAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub getEventCalanderAsync(ByVal userState As Object)
            ' Callback for the event calendar call, created once.
            If (Me._getEventCalanderOperationCompleted Is Nothing) Then
                Me._getEventCalanderOperationCompleted = AddressOf Me.OnGetEventCalanderCompleted
            End If
            ' Sends an empty argument array, the same as the synchronous call.
            Me.InvokeAsync("getEventCalander", New Object(-1) {}, Me._getEventCalanderOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The handler receives the DataSet through getEventCalanderCompletedEventArgs.
        ''' </summary>
        Private Sub OnGetEventCalanderCompleted(ByVal e As Object)
            If (Not (Me._getEventCalanderCompletedHandler Is Nothing)) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                Dim handler As getEventCalanderCompletedEventHandler = Me._getEventCalanderCompletedHandler
                If (Not (handler Is Nothing)) Then
                    handler.Invoke(Me, New getEventCalanderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
                End If
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getEventMaster", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getEventMaster() As System.Data.DataSet
            ' Parameterless call, sent as an empty array, that returns a DataSet.
            Dim results() As Object = Me.Invoke("getEventMaster", New Object(-1) {})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub getEventMasterAsync()
            ' Forwards with Nothing as user state.
            Me.getEventMasterAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub getEventMasterAsync(ByVal userState As Object)
            ' Delegate to OnGetEventMasterCompleted, created lazily.
            If (Me._getEventMasterOperationCompleted Is Nothing) Then
                Me._getEventMasterOperationCompleted = AddressOf Me.OnGetEventMasterCompleted
            End If
            ' Sends no arguments.
            Me.InvokeAsync("getEventMaster", New Object(-1) {}, Me._getEventMasterOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the DataSet result for getEventMasterCompletedEventHandler.
        ''' </summary>
        Private Sub OnGetEventMasterCompleted(ByVal e As Object)
            If (Not (Me._getEventMasterCompletedHandler Is Nothing)) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                Dim handler As getEventMasterCompletedEventHandler = Me._getEventMasterCompletedHandler
                If (Not (handler Is Nothing)) Then
                    handler.Invoke(Me, New getEventMasterCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
                End If
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ActivateSMSServiceDealer", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ActivateSMSServiceDealer(ByVal ContactName As String, ByVal CompanyName As String, ByVal Address As String, ByVal City As String, ByVal State As String, ByVal PinCode As String, ByVal Ph1 As String, ByVal Ph2 As String, ByVal Mobile As String, ByVal Email As String, ByVal ProductFrom As String, ByVal CDKey1 As String, ByVal CDKey2 As String, ByVal CDKey3 As String) As Integer
            ' All fourteen strings go in this fixed order, ending with CDKey1 to CDKey3, and a
            ' reordering would misassign fields on the remote side. Because of the SoapHeader
            ' attribute, the AuthHeaderValue member is also sent as a header. The Integer reply is
            ' unboxed below.
            Dim results() As Object = Me.Invoke("ActivateSMSServiceDealer", New Object() {ContactName, CompanyName, Address, City, State, PinCode, Ph1, Ph2, Mobile, Email, ProductFrom, CDKey1, CDKey2, CDKey3})
            ' Unboxes the Integer returned by the service.
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ActivateSMSServiceDealerAsync(ByVal ContactName As String, ByVal CompanyName As String, ByVal Address As String, ByVal City As String, ByVal State As String, ByVal PinCode As String, ByVal Ph1 As String, ByVal Ph2 As String, ByVal Mobile As String, ByVal Email As String, ByVal ProductFrom As String, ByVal CDKey1 As String, ByVal CDKey2 As String, ByVal CDKey3 As String)
            ' Forwards all fourteen values with Nothing as user state.
            Me.ActivateSMSServiceDealerAsync(ContactName, CompanyName, Address, City, State, PinCode, Ph1, Ph2, Mobile, Email, ProductFrom, CDKey1, CDKey2, CDKey3, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ActivateSMSServiceDealerAsync(ByVal ContactName As String, ByVal CompanyName As String, ByVal Address As String, ByVal City As String, ByVal State As String, ByVal PinCode As String, ByVal Ph1 As String, ByVal Ph2 As String, ByVal Mobile As String, ByVal Email As String, ByVal ProductFrom As String, ByVal CDKey1 As String, ByVal CDKey2 As String, ByVal CDKey3 As String, ByVal userState As Object)
            ' Callback for the activation call, created once.
            If (Me.ActivateSMSServiceDealerOperationCompleted Is Nothing) Then
                Me.ActivateSMSServiceDealerOperationCompleted = AddressOf Me.OnActivateSMSServiceDealerCompleted
            End If
            ' Uses the same argument order as the synchronous ActivateSMSServiceDealer, and the
            ' header applies here too.
            Me.InvokeAsync("ActivateSMSServiceDealer", New Object() {ContactName, CompanyName, Address, City, State, PinCode, Ph1, Ph2, Mobile, Email, ProductFrom, CDKey1, CDKey2, CDKey3}, Me.ActivateSMSServiceDealerOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Passes the Integer result, error and cancel flag to
        ''' ActivateSMSServiceDealerCompletedHandler.
        ''' </summary>
        Private Sub OnActivateSMSServiceDealerCompleted(ByVal e As Object)
            If (Not (Me.ActivateSMSServiceDealerCompletedHandler Is Nothing)) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                Dim handler As ActivateSMSServiceDealerCompletedEventHandler = Me.ActivateSMSServiceDealerCompletedHandler
                If (Not (handler Is Nothing)) Then
                    handler.Invoke(Me, New ActivateSMSServiceDealerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
                End If
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/test11", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue")>  _
        Public Function test11() As String
            ' Parameterless call that carries the AuthHeaderValue header and returns a String.
            Dim results() As Object = Me.Invoke("test11", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub test11Async()
            ' Forwards with Nothing as user state.
            Me.test11Async(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub test11Async(ByVal userState As Object)
            ' Delegate to OnTest11Completed, created on first use.
            If (Me._test11OperationCompleted Is Nothing) Then
                Me._test11OperationCompleted = AddressOf Me.OnTest11Completed
            End If
            ' Sends an empty argument array.
            Me.InvokeAsync("test11", New Object(-1) {}, Me._test11OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the String result in test11CompletedEventArgs for the handler.
        ''' </summary>
        Private Sub OnTest11Completed(ByVal e As Object)
            If (Not (Me._test11CompletedHandler Is Nothing)) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                Dim handler As test11CompletedEventHandler = Me._test11CompletedHandler
                If (Not (handler Is Nothing)) Then
                    handler.Invoke(Me, New test11CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
                End If
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/setDNDSMSService", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function setDNDSMSService(ByVal CompanyID As Double, ByVal UserName As String) As Boolean
            ' Sends CompanyID and UserName with the AuthHeaderValue header and returns the
            ' service's Boolean.
            Dim results() As Object = Me.Invoke("setDNDSMSService", New Object() {CompanyID, UserName})
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub setDNDSMSServiceAsync(ByVal CompanyID As Double, ByVal UserName As String)
            ' Forwards with Nothing as user state.
            Me.setDNDSMSServiceAsync(CompanyID, UserName, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub setDNDSMSServiceAsync(ByVal CompanyID As Double, ByVal UserName As String, ByVal userState As Object)
            ' Callback for setDNDSMSService, created once.
            If (Me._setDNDSMSServiceOperationCompleted Is Nothing) Then
                Me._setDNDSMSServiceOperationCompleted = AddressOf Me.OnSetDNDSMSServiceCompleted
            End If
            ' Same two arguments, in the same order, as the synchronous call.
            Me.InvokeAsync("setDNDSMSService", New Object() {CompanyID, UserName}, Me._setDNDSMSServiceOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The handler gets the Boolean result, plus any error, in
        ''' setDNDSMSServiceCompletedEventArgs.
        ''' </summary>
        Private Sub OnSetDNDSMSServiceCompleted(ByVal e As Object)
            If (Not (Me._setDNDSMSServiceCompletedHandler Is Nothing)) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                Dim handler As setDNDSMSServiceCompletedEventHandler = Me._setDNDSMSServiceCompletedHandler
                If (Not (handler Is Nothing)) Then
                    handler.Invoke(Me, New setDNDSMSServiceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
                End If
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/removeDNDSMSService", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function removeDNDSMSService(ByVal CompanyID As Double, ByVal UserName As String) As Boolean
            ' Takes the same arguments and header as setDNDSMSService but calls
            ' removeDNDSMSService, returning its Boolean.
            Dim results() As Object = Me.Invoke("removeDNDSMSService", New Object() {CompanyID, UserName})
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub removeDNDSMSServiceAsync(ByVal CompanyID As Double, ByVal UserName As String)
            ' Forwards with Nothing as user state.
            Me.removeDNDSMSServiceAsync(CompanyID, UserName, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub removeDNDSMSServiceAsync(ByVal CompanyID As Double, ByVal UserName As String, ByVal userState As Object)
            ' Delegate to OnRemoveDNDSMSServiceCompleted, created lazily.
            If (Me._removeDNDSMSServiceOperationCompleted Is Nothing) Then
                Me._removeDNDSMSServiceOperationCompleted = AddressOf Me.OnRemoveDNDSMSServiceCompleted
            End If
            ' Sends CompanyID then UserName.
            Me.InvokeAsync("removeDNDSMSService", New Object() {CompanyID, UserName}, Me._removeDNDSMSServiceOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Delivers the Boolean outcome to the remove handler only when one is set.
        ''' </summary>
        Private Sub OnRemoveDNDSMSServiceCompleted(ByVal e As Object)
            If (Not (Me._removeDNDSMSServiceCompletedHandler Is Nothing)) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                Dim handler As removeDNDSMSServiceCompletedEventHandler = Me._removeDNDSMSServiceCompletedHandler
                If (Not (handler Is Nothing)) Then
                    handler.Invoke(Me, New removeDNDSMSServiceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
                End If
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getAllDNDActivatedCompany", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getAllDNDActivatedCompany() As System.Data.DataSet
            ' Parameterless call with the AuthHeaderValue header that returns a DataSet.
            Dim results() As Object = Me.Invoke("getAllDNDActivatedCompany", New Object(-1) {})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub getAllDNDActivatedCompanyAsync()
            ' Forwards with Nothing as user state.
            Me.getAllDNDActivatedCompanyAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub getAllDNDActivatedCompanyAsync(ByVal userState As Object)
            ' Callback for getAllDNDActivatedCompany, created once.
            If (Me._getAllDNDActivatedCompanyOperationCompleted Is Nothing) Then
                Me._getAllDNDActivatedCompanyOperationCompleted = AddressOf Me.OnGetAllDNDActivatedCompanyCompleted
            End If
            ' Sends an empty argument array.
            Me.InvokeAsync("getAllDNDActivatedCompany", New Object(-1) {}, Me._getAllDNDActivatedCompanyOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the DataSet in getAllDNDActivatedCompanyCompletedEventArgs.
        ''' </summary>
        Private Sub OnGetAllDNDActivatedCompanyCompleted(ByVal e As Object)
            If (Not (Me._getAllDNDActivatedCompanyCompletedHandler Is Nothing)) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                Dim handler As getAllDNDActivatedCompanyCompletedEventHandler = Me._getAllDNDActivatedCompanyCompletedHandler
                If (Not (handler Is Nothing)) Then
                    handler.Invoke(Me, New getAllDNDActivatedCompanyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
                End If
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CheckLastRegistration", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue")>  _
        Public Function CheckLastRegistration(ByVal CdKey As String, ByVal RegKey As String) As Boolean
            ' Sends CdKey then RegKey with the AuthHeaderValue header and returns the service's
            ' Boolean.
            Dim results() As Object = Me.Invoke("CheckLastRegistration", New Object() {CdKey, RegKey})
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CheckLastRegistrationAsync(ByVal CdKey As String, ByVal RegKey As String)
            ' Forwards with Nothing as user state.
            Me.CheckLastRegistrationAsync(CdKey, RegKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CheckLastRegistrationAsync(ByVal CdKey As String, ByVal RegKey As String, ByVal userState As Object)
            ' Delegate to OnCheckLastRegistrationCompleted, created on first use.
            If (Me.CheckLastRegistrationOperationCompleted Is Nothing) Then
                Me.CheckLastRegistrationOperationCompleted = AddressOf Me.OnCheckLastRegistrationCompleted
            End If
            ' Same argument order as the synchronous CheckLastRegistration.
            Me.InvokeAsync("CheckLastRegistration", New Object() {CdKey, RegKey}, Me.CheckLastRegistrationOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Passes the Boolean result, error and cancel flag to
        ''' CheckLastRegistrationCompletedHandler.
        ''' </summary>
        Private Sub OnCheckLastRegistrationCompleted(ByVal e As Object)
            If (Not (Me.CheckLastRegistrationCompletedHandler Is Nothing)) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(e,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                Dim handler As CheckLastRegistrationCompletedEventHandler = Me.CheckLastRegistrationCompletedHandler
                If (Not (handler Is Nothing)) Then
                    handler.Invoke(Me, New CheckLastRegistrationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
                End If
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CheckCDKey", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("AuthHeaderValue")>  _
        Public Function CheckCDKey(ByVal CdKey As String) As Boolean
            ' Sends the single CdKey argument with the AuthHeaderValue header and unboxes the
            ' Boolean reply.
            Dim results() As Object = Me.Invoke("CheckCDKey", New Object() {CdKey})
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CheckCDKeyAsync(ByVal CdKey As String)
            ' Forwards with Nothing as user state.
            Me.CheckCDKeyAsync(CdKey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CheckCDKeyAsync(ByVal CdKey As String, ByVal userState As Object)
            ' Caches the callback to OnCheckCDKeyCompleted, so later calls reuse the same
            ' delegate.
            If (Me.CheckCDKeyOperationCompleted Is Nothing) Then
                Me.CheckCDKeyOperationCompleted = AddressOf Me.OnCheckCDKeyCompleted
            End If
            ' Starts the call with a one-element argument array; the outcome arrives later through
            ' the callback.
            Me.InvokeAsync("CheckCDKey", New Object() {CdKey}, Me.CheckCDKeyOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
