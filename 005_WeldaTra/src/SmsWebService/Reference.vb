' Wraps a remote SOAP service that sends and counts pending SMS messages, and defines the XML data
' types and completion-argument types used with it. Each remote operation in Service1 has a
' blocking method that calls Invoke and returns or discards the reply, plus two Async overloads
' that call InvokeAsync with a completion delegate created on first use. When a reply arrives,
' that delegate reduces the base class's InvokeCompletedEventArgs to plain or typed completion
' arguments and raises the matching Completed event. XmlSerializer reads and writes the data
' classes by property name unless an attribute gives another name.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace SmsWebService

    Partial Public Class Service1
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Raised from OnSendBulkSmsCompleted when a bulk send finishes; handlers get only error,
        ''' cancellation and user state, since no return value is forwarded.
        ''' </summary>
        Public Event SendBulkSMSCompleted As SendBulkSMSCompletedEventHandler

        ''' <summary>
        ''' Raised once for each SendPendingSMSNewAsync call when its reply, fault or cancellation
        ''' arrives; the arguments carry no result because the operation returns nothing.
        ''' </summary>
        Public Event SendPendingSMSNewCompleted As SendPendingSMSNewCompletedEventHandler

        ''' <summary>
        ''' Counterpart of the event above for SendPendingSMSAsync; attach handlers before starting
        ''' the call, because a completion that finds no handler is dropped.
        ''' </summary>
        Public Event SendPendingSMSCompleted As SendPendingSMSCompletedEventHandler

        ''' <summary>
        ''' Raised for GetPendingSMSAsync with typed arguments whose Result property unwraps the
        ''' Short count or rethrows the call's failure.
        ''' </summary>
        Public Event GetPendingSMSCompleted As GetPendingSMSCompletedEventHandler

        ''' <summary>
        ''' Raised for newGetPendingSMSAsync; handlers can use the user state to tell apart several
        ''' calls started with different CompanyID and place values.
        ''' </summary>
        Public Event newGetPendingSMSCompleted As newGetPendingSMSCompletedEventHandler

        ''' <summary>
        ''' Completion callback for the bulk send; arg arrives typed as Object because it passes
        ''' through a SendOrPostCallback, and the cast below expects the base class's
        ''' InvokeCompletedEventArgs.
        ''' </summary>
        Private Sub OnSendBulkSmsCompleted(ByVal arg As Object)
            ' Reading the event's hidden backing field skips both the cast and the new argument
            ' object when nobody has subscribed.
            If (Not (Me.SendBulkSMSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results are dropped and only Error, Cancelled and UserState are forwarded, so a
                ' failed call reaches the handler as a non-null Error rather than as a thrown
                ' exception.
                RaiseEvent SendBulkSMSCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The attribute fixes the SOAP action and the request and response namespaces, and Wrapped
        ''' style puts both arguments inside one element named after the operation; changing any of
        ''' these breaks the match with the server's contract.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendPendingSMSNew", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Sub SendPendingSMSNew(ByVal CompanyID As Short, ByVal Place As Short)
            ' Blocks until the reply arrives; a SOAP fault is thrown to the caller as an
            ' exception. The reply array is not read because the operation returns nothing. The
            ' array order must follow the remote method's parameter order.
            Dim results() As Object = Me.Invoke("SendPendingSMSNew", New Object() {CompanyID, Place})
        End Sub

        ''' <summary>
        ''' With no user state, the completion handler has no token to tell this call apart from
        ''' other calls still running on the same proxy.
        ''' </summary>
        Public Overloads Sub SendPendingSMSNewAsync(ByVal CompanyID As Short, ByVal Place As Short)
            Me.SendPendingSMSNewAsync(CompanyID, Place, Nothing)
        End Sub

        ''' <summary>
        ''' Sends CompanyID and Place in the same order as the blocking method, so both paths
        ''' produce the same request body.
        ''' </summary>
        Public Overloads Sub SendPendingSMSNewAsync(ByVal CompanyID As Short, ByVal Place As Short, ByVal userState As Object)
            ' The delegate is built on the first asynchronous call and kept in a field, so later
            ' calls reuse it instead of allocating a new one.
            If (Me._sendPendingSmsNewCallback Is Nothing) Then
                ' If two calls reach this line together, each assigns a delegate to the same
                ' handler, so which one wins makes no difference.
                Me._sendPendingSmsNewCallback = AddressOf Me.OnSendPendingSmsNewCompleted
            End If
            ' Returns at once; the base class sends the request in the background and posts the
            ' completion to the callback through the synchronization context captured when the
            ' call starts, so UI handlers run on the UI thread.
            Me.InvokeAsync("SendPendingSMSNew", New Object() {CompanyID, Place}, Me._sendPendingSmsNewCallback, userState)
        End Sub

        ''' <summary>
        ''' Same reduction as the bulk-send callback: the InvokeCompletedEventArgs shrinks to error,
        ''' cancellation flag and user state before the event is raised.
        ''' </summary>
        Private Sub OnSendPendingSmsNewCompleted(ByVal arg As Object)
            ' With no subscribers the completion is discarded, including any error the call
            ' produced.
            If (Not (Me.SendPendingSMSNewCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendPendingSMSNewCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Same binding as SendPendingSMSNew but under its own SOAP action, with only the CompanyID
        ''' element inside the request wrapper.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendPendingSMS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Sub SendPendingSMS(ByVal CompanyID As Short)
            ' The reply array is ignored; only a fault changes what the caller sees, by throwing.
            Dim results() As Object = Me.Invoke("SendPendingSMS", New Object() {CompanyID})
        End Sub

        ''' <summary>
        ''' Overload for callers that start a single call and need no user state in the handler.
        ''' </summary>
        Public Overloads Sub SendPendingSMSAsync(ByVal CompanyID As Short)
            Me.SendPendingSMSAsync(CompanyID, Nothing)
        End Sub

        ''' <summary>
        ''' Uses its own cached delegate, separate from the other operations, so each operation's
        ''' completions reach only its own event.
        ''' </summary>
        Public Overloads Sub SendPendingSMSAsync(ByVal CompanyID As Short, ByVal userState As Object)
            If (Me._sendPendingSmsCallback Is Nothing) Then
                Me._sendPendingSmsCallback = AddressOf Me.OnSendPendingSmsCompleted
            End If
            ' CompanyID is the only request value; the user state travels with the call and comes
            ' back unchanged in the completion arguments.
            Me.InvokeAsync("SendPendingSMS", New Object() {CompanyID}, Me._sendPendingSmsCallback, userState)
        End Sub

        ''' <summary>
        ''' Callback for SendPendingSMS completions, shaped the same way as the other no-result
        ''' callbacks.
        ''' </summary>
        Private Sub OnSendPendingSmsCompleted(ByVal arg As Object)
            If (Not (Me.SendPendingSMSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A cancelled call also ends here, with Cancelled set to True, so handlers must
                ' check that flag as well as Error.
                RaiseEvent SendPendingSMSCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Unlike the send operations, this one returns a value, carried as the single child of the
        ''' wrapped response element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetPendingSMS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetPendingSMS(ByVal CompanyID As Decimal) As Short
            ' CompanyID is sent as Decimal here while the send operations take Short; the
            ' serializer writes each value in its declared XML type, so callers must pass the type
            ' each operation declares.
            Dim results() As Object = Me.Invoke("GetPendingSMS", New Object() {CompanyID})
            ' results(0) holds the deserialized return value; CType throws InvalidCastException if
            ' it holds anything that cannot convert to Short.
            Return CType(results(0), Short)
        End Function

        ''' <summary>
        ''' Overload with no user state, for a single outstanding count request.
        ''' </summary>
        Public Overloads Sub GetPendingSMSAsync(ByVal CompanyID As Decimal)
            Me.GetPendingSMSAsync(CompanyID, Nothing)
        End Sub

        ''' <summary>
        ''' Caches its completion delegate the same way as the send operations, in a field of its
        ''' own.
        ''' </summary>
        Public Overloads Sub GetPendingSMSAsync(ByVal CompanyID As Decimal, ByVal userState As Object)
            If (Me._getPendingSmsCallback Is Nothing) Then
                Me._getPendingSmsCallback = AddressOf Me.OnGetPendingSmsCompleted
            End If
            ' The reply is not returned here; it arrives later in the GetPendingSMSCompleted
            ' arguments.
            Me.InvokeAsync("GetPendingSMS", New Object() {CompanyID}, Me._getPendingSmsCallback, userState)
        End Sub

        ''' <summary>
        ''' Unlike the no-result callbacks, this one keeps the Results array, because the typed
        ''' arguments need it.
        ''' </summary>
        Private Sub OnGetPendingSmsCompleted(ByVal arg As Object)
            If (Not (Me.GetPendingSMSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The whole Results array is passed on, and the typed arguments unwrap results(0)
                ' only when a handler reads Result, which throws if the call failed or was
                ' cancelled.
                RaiseEvent GetPendingSMSCompleted(Me, New GetPendingSMSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Wrapped request with two child elements, CompanyID then place, under this operation's
        ''' own SOAP action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/newGetPendingSMS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function newGetPendingSMS(ByVal CompanyID As Decimal, ByVal place As Short) As Short
            ' Argument order here must match the remote parameter order; swapping the two values
            ' would still serialize but bind them to the wrong parameters.
            Dim results() As Object = Me.Invoke("newGetPendingSMS", New Object() {CompanyID, place})
            ' Same conversion as GetPendingSMS: the single return element becomes a Short, or the
            ' cast throws.
            Return CType(results(0), Short)
        End Function

        ''' <summary>
        ''' Overload with no user state, forwarding both values unchanged.
        ''' </summary>
        Public Overloads Sub newGetPendingSMSAsync(ByVal CompanyID As Decimal, ByVal place As Short)
            Me.newGetPendingSMSAsync(CompanyID, place, Nothing)
        End Sub

        ''' <summary>
        ''' Starts the two-argument count request on its own cached delegate.
        ''' </summary>
        Public Overloads Sub newGetPendingSMSAsync(ByVal CompanyID As Decimal, ByVal place As Short, ByVal userState As Object)
            If (Me._newGetPendingSmsCallback Is Nothing) Then
                Me._newGetPendingSmsCallback = AddressOf Me.OnNewGetPendingSmsCompleted
            End If
            ' CompanyID and place are sent in the same order as the blocking method.
            Me.InvokeAsync("newGetPendingSMS", New Object() {CompanyID, place}, Me._newGetPendingSmsCallback, userState)
        End Sub

        ''' <summary>
        ''' Builds typed completion arguments from the full Results array, as the GetPendingSMS
        ''' callback does.
        ''' </summary>
        Private Sub OnNewGetPendingSmsCompleted(ByVal arg As Object)
            If (Not (Me.newGetPendingSMSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A handler that reads Result on a failed call gets an exception from the typed
                ' arguments, so Error should be checked first.
                RaiseEvent newGetPendingSMSCompleted(Me, New newGetPendingSMSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Shadows the base method so callers see it on this class; it only forwards. The pending
        ''' call started with the same user state object is cancelled, and its Completed event then
        ''' fires with Cancelled set to True.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub

        ''' <summary>
        ''' Returns True only when the URL names the local host by name on a port of 1024 or above.
        ''' </summary>
        Private Function IsValidServiceUri(ByVal url As String) As Boolean
            ' A null or empty string is rejected here, before it reaches the Uri constructor.
            If ((url Is Nothing) _
                        OrElse (url Is String.Empty)) Then
                Return False
            End If
            ' The Uri constructor throws UriFormatException for a relative or malformed string, so
            ' such input ends in an exception, not in False.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024) _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return True
            End If
            Return False
        End Function
    End Class

    ''' <summary>
    ''' Inherits SoapHeader, so it is written as a header block, not in the body, and its element
    ''' names come from its property names; IsNullable False means its root element is never written
    ''' as nil.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")> _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"), _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://tempuri.org/", IsNullable:=False), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class AuthHeader
        Inherits System.Web.Services.Protocols.SoapHeader

        Private userNameField As String

        Private passwordField As String

        ''' <summary>
        ''' Holds any attributes on the header element that match no declared member, so they
        ''' survive a read followed by a write.
        ''' </summary>
        Private anyAttrField() As System.Xml.XmlAttribute

        ''' <summary>
        ''' Written as a child element named UserName; renaming the property changes the XML and
        ''' breaks the match with the service.
        ''' </summary>
        Public Property UserName() As String
            Get
                Return Me.userNameField
            End Get
            Set
                Me.userNameField = value
            End Set
        End Property

        ''' <summary>
        ''' Written as plain element text inside the header; this class applies no encoding of its
        ''' own to the value.
        ''' </summary>
        Public Property Password() As String
            Get
                Return Me.passwordField
            End Get
            Set
                Me.passwordField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlAnyAttribute collects unmatched attributes into this array when reading and writes
        ''' them back when writing; Nothing means there are none.
        ''' </summary>
        <System.Xml.Serialization.XmlAnyAttributeAttribute()> _
        Public Property AnyAttr() As System.Xml.XmlAttribute()
            Get
                Return Me.anyAttrField
            End Get
            Set
                Me.anyAttrField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Serialized under the service's namespace as a type with one element, named after its single
    ''' property.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")> _
    Public Class SMSDetail

        Private mobiledetailField As String

        ''' <summary>
        ''' An absent element leaves the value as Nothing after deserialization.
        ''' </summary>
        Public Property Mobiledetail() As String
            Get
                Return Me.mobiledetailField
            End Get
            Set
                Me.mobiledetailField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' String and integer record whose property names become element names as written, including
    ''' the lower-case ones, so their spelling must match the service's contract.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")> _
    Public Class TDSData

        Private cDKeyField As String

        Private nameField As String

        Private tanField As String

        Private tdsreturnField As String

        ''' <summary>
        ''' Integer members left out of the XML stay at 0 after deserialization, so a 0 in quarter,
        ''' rowcount or year cannot be told apart from a missing element.
        ''' </summary>
        Private quarterField As Integer

        Private rowcountField As Integer

        Private yearField As Integer

        Public Property CDKey() As String
            Get
                Return Me.cDKeyField
            End Get
            Set
                Me.cDKeyField = value
            End Set
        End Property

        ''' <summary>
        ''' Lower-case property names are XML element names, so renaming them to Pascal case would
        ''' change the wire format.
        ''' </summary>
        Public Property name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property

        Public Property tan() As String
            Get
                Return Me.tanField
            End Get
            Set
                Me.tanField = value
            End Set
        End Property

        Public Property tdsreturn() As String
            Get
                Return Me.tdsreturnField
            End Get
            Set
                Me.tdsreturnField = value
            End Set
        End Property

        Public Property quarter() As Integer
            Get
                Return Me.quarterField
            End Get
            Set
                Me.quarterField = value
            End Set
        End Property

        Public Property rowcount() As Integer
            Get
                Return Me.rowcountField
            End Get
            Set
                Me.rowcountField = value
            End Set
        End Property

        Public Property year() As Integer
            Get
                Return Me.yearField
            End Get
            Set
                Me.yearField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' The lower-case class name also serves as the XML type name, because the attribute sets only
    ''' a namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")> _
    Public Class softwareinfo

        Private cDKeyField As String

        ''' <summary>
        ''' LoginDate and CdKeyFirst are Double and RevNo is Decimal, so the serializer writes them
        ''' as xs:double and xs:decimal, not as date or time types.
        ''' </summary>
        Private loginDateField As Double

        Private revNoField As Decimal

        Private cdKeyFirstField As Double

        ''' <summary>
        ''' LoginTime travels as a string, so its format is whatever the sender writes.
        ''' </summary>
        Private loginTimeField As String

        ''' <summary>
        ''' TotalAssessee is a Double, so it is written in floating-point form even for whole-number
        ''' counts.
        ''' </summary>
        Private totalAssesseeField As Double

        Private compNameField As String

        Public Property CDKey() As String
            Get
                Return Me.cDKeyField
            End Get
            Set
                Me.cDKeyField = value
            End Set
        End Property

        Public Property LoginDate() As Double
            Get
                Return Me.loginDateField
            End Get
            Set
                Me.loginDateField = value
            End Set
        End Property

        Public Property RevNo() As Decimal
            Get
                Return Me.revNoField
            End Get
            Set
                Me.revNoField = value
            End Set
        End Property

        Public Property CdKeyFirst() As Double
            Get
                Return Me.cdKeyFirstField
            End Get
            Set
                Me.cdKeyFirstField = value
            End Set
        End Property

        Public Property LoginTime() As String
            Get
                Return Me.loginTimeField
            End Get
            Set
                Me.loginTimeField = value
            End Set
        End Property

        Public Property TotalAssessee() As Double
            Get
                Return Me.totalAssesseeField
            End Get
            Set
                Me.totalAssesseeField = value
            End Set
        End Property

        Public Property CompName() As String
            Get
                Return Me.compNameField
            End Get
            Set
                Me.compNameField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Companion record to softwareinfo sharing the CDKey and CdKeyFirst element names; the two are
    ''' separate XML types, so one cannot be passed where the other is expected.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")> _
    Public Class SoftwareInfo_Ext

        Private cDKeyField As String

        Private bitField As String

        Private osField As String

        ''' <summary>
        ''' RAM is a Double while Bit, OS and FrameWork are strings, so only RAM is written in
        ''' numeric XML form.
        ''' </summary>
        Private rAMField As Double

        Private cdKeyFirstField As Double

        Private frameWorkField As String

        Public Property CDKey() As String
            Get
                Return Me.cDKeyField
            End Get
            Set
                Me.cDKeyField = value
            End Set
        End Property

        Public Property Bit() As String
            Get
                Return Me.bitField
            End Get
            Set
                Me.bitField = value
            End Set
        End Property

        Public Property OS() As String
            Get
                Return Me.osField
            End Get
            Set
                Me.osField = value
            End Set
        End Property

        Public Property RAM() As Double
            Get
                Return Me.rAMField
            End Get
            Set
                Me.rAMField = value
            End Set
        End Property

        Public Property CdKeyFirst() As Double
            Get
                Return Me.cdKeyFirstField
            End Get
            Set
                Me.cdKeyFirstField = value
            End Set
        End Property

        Public Property FrameWork() As String
            Get
                Return Me.frameWorkField
            End Get
            Set
                Me.frameWorkField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Boolean members are written as "true" or "false", and value-type members absent from the XML
    ''' keep their defaults of False and 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")> _
    Public Class BannerDetail

        Private statusField As Boolean

        Private messageField As String

        Private bannerField As String

        Private bannerLinkField As String

        Private productIdField As Integer

        ''' <summary>
        ''' ShowBanner is a separate element from Status, so the two flags are read and written
        ''' independently.
        ''' </summary>
        Private showBannerField As Boolean

        Public Property Status() As Boolean
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property

        Public Property Message() As String
            Get
                Return Me.messageField
            End Get
            Set
                Me.messageField = value
            End Set
        End Property

        Public Property Banner() As String
            Get
                Return Me.bannerField
            End Get
            Set
                Me.bannerField = value
            End Set
        End Property

        Public Property BannerLink() As String
            Get
                Return Me.bannerLinkField
            End Get
            Set
                Me.bannerLinkField = value
            End Set
        End Property

        Public Property ProductId() As Integer
            Get
                Return Me.productIdField
            End Get
            Set
                Me.productIdField = value
            End Set
        End Property

        Public Property ShowBanner() As Boolean
            Get
                Return Me.showBannerField
            End Get
            Set
                Me.showBannerField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Property names with a leading underscore become element names exactly as spelled, underscore
    ''' included.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")> _
    Public Class ActData

        Private _cdKeyField As String

        Private _regKeyField As String

        ''' <summary>
        ''' _Year is a Double, so a whole year value is still written in floating-point form.
        ''' </summary>
        Private _YearField As Double

        Private _NoOfUserField As Integer

        Public Property _cdKey() As String
            Get
                Return Me._cdKeyField
            End Get
            Set
                Me._cdKeyField = value
            End Set
        End Property

        Public Property _regKey() As String
            Get
                Return Me._regKeyField
            End Get
            Set
                Me._regKeyField = value
            End Set
        End Property

        Public Property _Year() As Double
            Get
                Return Me._YearField
            End Get
            Set
                Me._YearField = value
            End Set
        End Property

        Public Property _NoOfUser() As Integer
            Get
                Return Me._NoOfUserField
            End Get
            Set
                Me._NoOfUserField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' TypeName in the attribute replaces the class name in the XML, and each XmlElementAttribute
    ''' below replaces its property name, so renaming the class or properties leaves the XML
    ''' unchanged while editing the attribute strings breaks it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="todo", [Namespace]:="http://tempuri.org/")> _
    Public Class ManInfo

        ''' <summary>
        ''' The backing field names differ from the property names, but only the attribute element
        ''' names affect the XML.
        ''' </summary>
        Private returnLinkIdField As String

        Private returnLinkAliasField As String

        Private numberOfUsersField As Integer

        ''' <summary>
        ''' Read and written as the element named in the attribute, not as RegId.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("rlri")> _
        Public Property RegId() As String
            Get
                Return Me.returnLinkIdField
            End Get
            Set
                Me.returnLinkIdField = value
            End Set
        End Property

        ''' <summary>
        ''' Read and written as the element named in the attribute, not as RegScd.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("rlai")> _
        Public Property RegScd() As String
            Get
                Return Me.returnLinkAliasField
            End Get
            Set
                Me.returnLinkAliasField = value
            End Set
        End Property

        ''' <summary>
        ''' Integer element under the attribute's short name; it stays 0 when the element is
        ''' missing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("nou")> _
        Public Property NumberOfUsers() As Integer
            Get
                Return Me.numberOfUsersField
            End Get
            Set
                Me.numberOfUsersField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Pairs a Double company identifier with a Places value; each is written as an element named
    ''' after its property.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")> _
    Public Class DomainDetails

        Private compIDField As Double

        Private placeField As Places

        Public Property CompID() As Double
            Get
                Return Me.compIDField
            End Get
            Set
                Me.compIDField = value
            End Set
        End Property

        ''' <summary>
        ''' Written according to the serialization rules of the Places type itself.
        ''' </summary>
        Public Property Place() As Places
            Get
                Return Me.placeField
            End Get
            Set
                Me.placeField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Typed completion arguments for a call returning Boolean; the constructor is Friend, so only
    ''' code in this assembly creates instances.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class UpdateSMSCreditCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Holds the array as passed; only element 0 is ever read.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' Read this only after checking Error and Cancelled on the same object.
        ''' </summary>
        Public ReadOnly Property Result() As Boolean
            Get
                ' Throws a TargetInvocationException wrapping Error when the call failed, or an
                ' InvalidOperationException when it was cancelled, before the array is touched.
                Me.RaiseExceptionIfNecessary()
                ' CType throws InvalidCastException if element 0 is not convertible to Boolean.
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' String-result completion arguments; Result unwraps results(0) only after the failure and
    ''' cancellation checks pass.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class getReportDateWiseCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                ' CType to String turns Nothing into Nothing, so a missing reply value comes back
                ' as Nothing rather than raising.
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same shape as the class above, kept as a separate type so each operation's handler receives
    ''' its own argument type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class getReportDateWise1CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' String-result completion arguments; reading Result on a failed or cancelled call throws
    ''' instead of returning.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class getReportMobileNumberwiseCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same layout as the other string-result arguments; only the type name differs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class getReportMobileNumberwise1CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' String-result completion arguments; the result array is stored as given and read lazily.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class getReportTextwiseCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' String-result completion arguments, read through the same checked Result getter.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class getReportTextwise1CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' String-result completion arguments; handlers receive this type rather than the plain base
    ''' class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class getReportNameWiseCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same as the class above under its own type name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class getReportNameWise1CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion arguments whose Result is a Double taken from results(0) after the failure
    ''' checks.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class IsValidUserCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Double
            Get
                Me.RaiseExceptionIfNecessary()
                ' Converts the boxed element to Double; CType throws InvalidCastException for
                ' content that cannot convert.
                Return CType(Me.results(0), Double)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Double-result completion arguments with the same checks as the class above.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class IsValidUserDVATCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Double
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), Double)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Double-result completion arguments; Result throws instead of returning when the call failed
    ''' or was cancelled.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class NewIsValidUserCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Double
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), Double)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion arguments carrying a DataSet as the result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class getEventCalanderCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                ' The DataSet is returned as stored, so every read of Result yields the same
                ' instance.
                Return CType(Me.results(0), System.Data.DataSet)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' DataSet-result completion arguments with the same lazy, checked unwrapping.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class getEventMasterCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), System.Data.DataSet)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion arguments whose Result is an Integer from results(0).
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class ActivateSMSServiceDealerCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary()
                ' CType throws if element 0 holds a value that cannot convert to Integer.
                Return CType(Me.results(0), Integer)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' String-result completion arguments built in the same way as the others.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class test11CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Boolean-result completion arguments; Result rethrows a failure rather than returning False.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class setDNDSMSServiceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Boolean-result completion arguments, the same shape as the class above under its own type
    ''' name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class removeDNDSMSServiceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                ' A cancelled call never reaches this cast, because RaiseExceptionIfNecessary
                ' throws first.
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

End Namespace
