' Wraps the outcome of asynchronous web service calls so that completion handlers can read a typed
' return value. Each class derives from AsyncCompletedEventArgs. Its Friend constructor passes the
' error, the cancellation flag and the caller state to the base class, and keeps the raw results
' array. Its read-only Result property first calls RaiseExceptionIfNecessary, then takes one
' element from that array at a position computed by Support.NumericConstants.ejg, using a
' different argument in each class. The element is converted with CType to the expected type, or
' returned as it is where the property type is Object. Nothing is cached, so every read repeats
' both the check and the conversion.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace SmsWebService
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getAllDNDActivatedCompanyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the array given to the constructor by reference, without copying or validating it.
        ''' Its length and element types must match what the getter below indexes and casts.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend restricts construction to this assembly, so handlers only receive instances. A
        ''' null exception together with a False cancelled flag marks a normal finish. That is the
        ''' only case in which Result returns a value instead of throwing.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class keeps these three values and exposes them as Error, Cancelled and
            ' UserState. UserState lets a caller running several calls at once tell their
            ' completions apart.
            MyBase.New(exception, cancelled, userState)
            ' Array assignment copies the reference, so later changes to the caller's array show
            ' up when Result is read.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Throws before any array access. When the call failed it throws a
                ' TargetInvocationException with Error as the inner exception. Otherwise, when the
                ' call was cancelled, it throws an InvalidOperationException. The cast below
                ' therefore only runs for a call that finished normally.
                Me.RaiseExceptionIfNecessary
                ' This is a reference cast, not a conversion. A DataSet element comes back
                ' unchanged, Nothing comes back as Nothing, and any other type raises
                ' InvalidCastException. An index beyond the end of the array raises
                ' IndexOutOfRangeException.
                Return CType(Me.results(Support.NumericConstants.ejg(97148)),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CheckLastRegistrationCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same role as in the class above: the only state this object adds to its base class, read
        ''' by Result and never written after construction.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Parameter order is fixed: results first, then exception, cancelled and userState. Only
        ''' the first is kept here.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored as passed. If Nothing was given, reading Result after a successful call fails
            ' with NullReferenceException at the indexing step, not at the check.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' Reaching the next line means the call was neither faulted nor cancelled.
                Me.RaiseExceptionIfNecessary
                ' CType to Boolean uses Visual Basic's runtime conversion rather than a plain
                ' unbox. A Boolean passes through, Nothing gives False, the string "True" is
                ' parsed to True, and a number counts as True when nonzero: 0 gives False and 7
                ' gives True.
                Return CType(Me.results(Support.NumericConstants.ejg(97152)),Boolean)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CheckCDKeyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Read only by Result below. No other member of this class touches it.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Creates the event data for one completed call. Instances are never reused across calls.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' Because this runs first, a False from the next line comes from the element
                ' itself, which includes the case where the element is Nothing. A failed call
                ' never shows up as False.
                Me.RaiseExceptionIfNecessary
                ' Uses the same Boolean conversion as CheckLastRegistrationCompletedEventArgs. The
                ' two classes differ only in the argument passed to ejg.
                Return CType(Me.results(Support.NumericConstants.ejg(97156)),Boolean)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class testSMSCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The element read by Result lives here. An element of the wrong kind shows up only when
        ''' Result is read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Only the array stays in this class. The remaining three arguments go to the base
        ''' constructor on the next line.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Runs on every read, so a handler that reads Result twice on a failed call gets
                ' an exception both times.
                Me.RaiseExceptionIfNecessary
                ' CType from Object to String uses the runtime string conversion. A String comes
                ' back unchanged, Nothing stays Nothing rather than becoming an empty string, and
                ' a boxed number such as 5 becomes "5".
                Return CType(Me.results(Support.NumericConstants.ejg(97160)),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getDomainDetailCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Shared by reference with whoever built it. The Result getter only reads from it.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' A non-null exception argument makes every later read of Result throw, whatever the array
        ''' holds.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As DomainDetails
            Get
                ' Guards the cast below. A cancelled call raises InvalidOperationException here
                ' even if the array was filled.
                Me.RaiseExceptionIfNecessary
                ' DomainDetails is cast, not converted. An element of any other type makes CType
                ' throw InvalidCastException.
                Return CType(Me.results(Support.NumericConstants.ejg(97164)),DomainDetails)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getManCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Kept unchanged for the life of the object. Result reads one element from it.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The cancelled flag is stored by the base class and checked on each read of Result.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ManInfo
            Get
                ' Throws first on failure or cancellation, so handlers should test Error and
                ' Cancelled before reading Result to avoid the exception.
                Me.RaiseExceptionIfNecessary
                ' A ManInfo element is returned as the same instance on each read, so changes a
                ' handler makes to it are seen by any later reader.
                Return CType(Me.results(Support.NumericConstants.ejg(97168)),ManInfo)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getManNewCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same layout as the field in getManCompletedEventArgs: a reference to the results array,
        ''' never resized or replaced here.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Builds the data for a finished call whose return type is also ManInfo.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ManInfo
            Get
                ' On a faulted call, the original exception is reachable as the InnerException of
                ' what this throws.
                Me.RaiseExceptionIfNecessary
                ' Same ManInfo cast as getManCompletedEventArgs.Result, but at the position given
                ' by a different ejg argument, so the two classes cannot be swapped for each
                ' other.
                Return CType(Me.results(Support.NumericConstants.ejg(97172)),ManInfo)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getSMSSenderNameCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the result array of one call.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' userState is not inspected here. It is only handed on so the handler can match this
        ''' completion to its request.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' The check comes before indexing, so the state of the array does not matter for a
                ' failed call.
                Me.RaiseExceptionIfNecessary
                ' A DataSet can hold several tables. This property hands the object over without
                ' inspecting or copying it, so changes made by one handler are visible to any
                ' other handler reading Result.
                Return CType(Me.results(Support.NumericConstants.ejg(97176)),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class setSMSSenderNameCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Referenced, not cloned, at construction.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Passes exception, cancelled and userState upward unchanged and keeps results.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' A cancelled call raises InvalidOperationException here, so a handler cannot
                ' mistake cancellation for a False answer.
                Me.RaiseExceptionIfNecessary
                ' Boolean via the runtime conversion. Nothing gives False and a nonzero number
                ' gives True.
                Return CType(Me.results(Support.NumericConstants.ejg(97180)),Boolean)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DeleteSMSSenderNameCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Only Result reads this field.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Construction performs no validation. Errors in the array show up later, when Result is
        ''' read.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' Makes a failure surface as an exception instead of a default value.
                Me.RaiseExceptionIfNecessary
                ' Same Boolean handling as setSMSSenderNameCompletedEventArgs, at the position
                ' computed from its own ejg argument.
                Return CType(Me.results(Support.NumericConstants.ejg(97184)),Boolean)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getPayrollActivationDateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the raw values. The conversion to Integer happens only inside Result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend construction only, like the other classes here.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                ' Runs before conversion, so an integer result is never read from a failed call.
                Me.RaiseExceptionIfNecessary
                ' CType to Integer converts rather than unboxes. Nothing gives 0 and the string
                ' "42" gives 42. A Double is rounded half to even, so 2.5 gives 2 and 3.5 gives 4.
                ' A value outside the Integer range throws OverflowException.
                Return CType(Me.results(Support.NumericConstants.ejg(97188)),Integer)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getPayrollActiveModuleCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reference to the results array.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Base constructor call and array storage, in that order.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Exceptions from here come from the base class and carry the original Error
                ' inside.
                Me.RaiseExceptionIfNecessary
                ' Returns the DataSet instance held in the array, or Nothing if that element is
                ' Nothing. Any other type fails the cast.
                Return CType(Me.results(Support.NumericConstants.ejg(97192)),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getHeaderByIDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the results array for this call.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The array is kept as passed. Nothing is checked until Result is read.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws on error or cancellation before the string is read.
                Me.RaiseExceptionIfNecessary
                ' String conversion from Object. Nothing is returned as Nothing, so callers
                ' comparing with an empty string must handle both cases.
                Return CType(Me.results(Support.NumericConstants.ejg(97196)),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getCustomerIDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reference to the array supplied at construction.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Used by code in this assembly to create the completion data.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' The error check comes first, as in the classes above.
                Me.RaiseExceptionIfNecessary
                ' The result stays text. A boxed non-string element is converted to its string
                ' form, and Nothing is returned unchanged.
                Return CType(Me.results(Support.NumericConstants.ejg(97200)),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class VerifyADPCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results array, read by index in Result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The exception and cancelled arguments decide whether Result throws, and the array
        ''' decides what it returns.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Throws for faulted or cancelled calls, so the DataSet below comes only from a
                ' finished call.
                Me.RaiseExceptionIfNecessary
                ' A reference cast to DataSet. An element of the wrong type throws
                ' InvalidCastException.
                Return CType(Me.results(Support.NumericConstants.ejg(97204)),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetGSTReturnDueDateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Stores the caller's array reference.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Base class takes the error, the flag and the user state.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' The check runs on every access to Result.
                Me.RaiseExceptionIfNecessary
                ' Returned as text. No date parsing happens here, so format handling is left to
                ' whoever reads it.
                Return CType(Me.results(Support.NumericConstants.ejg(97208)),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetActiveYearCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Array reference kept for Result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Builds completion data for a call returning ActData.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ActData
            Get
                ' A failed call never reaches the cast.
                Me.RaiseExceptionIfNecessary
                ' Cast to ActData. The element must already be of that type, or CType throws
                ' InvalidCastException.
                Return CType(Me.results(Support.NumericConstants.ejg(97212)),ActData)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ChangeCDKeyGSTCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reference to the results array.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The stored array is not copied, so later changes by the caller are visible.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                ' Error first, then cancellation, is the order the base class checks.
                Me.RaiseExceptionIfNecessary
                ' Integer via runtime conversion. A boxed Integer 3 gives 3, and Nothing gives 0,
                ' which callers cannot tell apart from a real zero.
                Return CType(Me.results(Support.NumericConstants.ejg(97216)),Integer)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CalculateTaxCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds results for this call.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Passes the three status values to the base class.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws instead of returning when the call did not finish normally.
                Me.RaiseExceptionIfNecessary
                ' A numeric element would arrive as its string form, for example 12.5 becomes
                ' "12.5". Any arithmetic on it requires parsing by the caller.
                Return CType(Me.results(Support.NumericConstants.ejg(97220)),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class HelloWorldCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Array kept for Result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same construction path as the other classes.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Check before access.
                Me.RaiseExceptionIfNecessary
                ' Object-to-String conversion. Nothing stays Nothing.
                Return CType(Me.results(Support.NumericConstants.ejg(97224)),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UploadBannerCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results array reference.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend constructor, so this type is created only inside this assembly.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Raises the stored failure, if any.
                Me.RaiseExceptionIfNecessary
                ' Returns the element as a String, converted by the runtime if it is not already
                ' one.
                Return CType(Me.results(Support.NumericConstants.ejg(97228)),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetBannerCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results array reference.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores state for a call returning BannerDetail.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As BannerDetail
            Get
                ' Stops on error or cancellation.
                Me.RaiseExceptionIfNecessary
                ' Cast to BannerDetail. An element of a mismatched type throws
                ' InvalidCastException.
                Return CType(Me.results(Support.NumericConstants.ejg(97232)),BannerDetail)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetPublicIPCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Kept as given.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Base constructor receives exception, cancelled and userState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Check first.
                Me.RaiseExceptionIfNecessary
                ' Text result. Nothing is not replaced by a default value.
                Return CType(Me.results(Support.NumericConstants.ejg(97236)),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetMaildomaindetailCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results array reference.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same pattern: keeps results and hands on the rest.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Throws for failed or cancelled calls.
                Me.RaiseExceptionIfNecessary
                ' DataSet cast. The same instance is returned on every read.
                Return CType(Me.results(Support.NumericConstants.ejg(97240)),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CdkeyBlockCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Array reference.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores completion data.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Check first.
                Me.RaiseExceptionIfNecessary
                ' String conversion from the stored element.
                Return CType(Me.results(Support.NumericConstants.ejg(97244)),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetPublicPortCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Array reference.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Keeps the array and passes the status values on.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Fails fast on error or cancellation.
                Me.RaiseExceptionIfNecessary
                ' The value stays text even if it looks numeric. Converting it, and handling
                ' Nothing, is left to the caller, since Integer.Parse on Nothing throws
                ' ArgumentNullException.
                Return CType(Me.results(Support.NumericConstants.ejg(97248)),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UpdatePublicIPCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Array reference.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores data for a call returning Integer.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                ' Guards the conversion below.
                Me.RaiseExceptionIfNecessary
                ' Integer conversion. A numeric string such as "1" converts to 1, and a
                ' non-numeric string throws InvalidCastException.
                Return CType(Me.results(Support.NumericConstants.ejg(97252)),Integer)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CHKSTCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Array reference.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Completion data constructor.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' Check first.
                Me.RaiseExceptionIfNecessary
                ' Boolean conversion. The string "False" gives False, and Nothing also gives
                ' False.
                Return CType(Me.results(Support.NumericConstants.ejg(97256)),Boolean)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetOGCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Array reference.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores the values for Result.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws when the call failed or was cancelled.
                Me.RaiseExceptionIfNecessary
                ' Converted to String by the runtime.
                Return CType(Me.results(Support.NumericConstants.ejg(97260)),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CheckCDKeyGSTCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Array reference.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Completion data constructor.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' Check first.
                Me.RaiseExceptionIfNecessary
                ' Same Boolean conversion as CheckCDKeyCompletedEventArgs, at the position from
                ' its own ejg argument.
                Return CType(Me.results(Support.NumericConstants.ejg(97264)),Boolean)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SendMailwithAttachmentCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Array reference.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Keeps results and passes on the status values.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Fails before reading if the call did not complete normally.
                Me.RaiseExceptionIfNecessary
                ' String result. Nothing passes through unchanged.
                Return CType(Me.results(Support.NumericConstants.ejg(97268)),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class BindPatchProductMasterCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Array reference.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Completion data constructor.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Check first.
                Me.RaiseExceptionIfNecessary
                ' Hands back the DataSet itself rather than a copy, so edits are shared with other
                ' readers of Result.
                Return CType(Me.results(Support.NumericConstants.ejg(97272)),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SendMailCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Array reference.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Keeps results and sends the rest to the base class.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws on failure or cancellation.
                Me.RaiseExceptionIfNecessary
                ' String conversion from Object.
                Return CType(Me.results(Support.NumericConstants.ejg(97276)),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UpdateSetupDownloadRequestCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Array reference.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Completion data for a call whose result type is Object.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Object
            Get
                ' Check first.
                Me.RaiseExceptionIfNecessary
                ' No cast: the element is returned exactly as stored, Nothing included, so callers
                ' must test its type before using it.
                Return Me.results(Support.NumericConstants.ejg(97280))
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SaveDetailExtCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Array reference.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same constructor pattern.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Object
            Get
                ' Throws on failure or cancellation.
                Me.RaiseExceptionIfNecessary
                ' Returned uncast as Object. Any conversion happens in the caller.
                Return Me.results(Support.NumericConstants.ejg(97284))
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SaveDetailCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Array reference.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same constructor pattern.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Object
            Get
                ' Check first.
                Me.RaiseExceptionIfNecessary
                ' Uncast element. A handler gets whatever object sits at this position, possibly
                ' Nothing.
                Return Me.results(Support.NumericConstants.ejg(97288))
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class LogTdsDetailCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Both getters below read this one array, at positions computed from two different ejg
        ''' arguments.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' One array carries every value this event exposes.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Object
            Get
                ' Check first, as in every other getter here.
                Me.RaiseExceptionIfNecessary
                ' The first value, returned uncast as Object.
                Return Me.results(Support.NumericConstants.ejg(97292))
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property errorMsg() As String
            Get
                ' errorMsg repeats the failure check, so a faulted call surfaces here as an
                ' exception rather than as text. Neither getter changes state, so they can be read
                ' in any order.
                Me.RaiseExceptionIfNecessary
                ' Reads a second position in the same array and converts it to String. Nothing
                ' stays Nothing.
                Return CType(Me.results(Support.NumericConstants.ejg(97296)),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CheckDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Array reference.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Completion data constructor.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws on failure or cancellation.
                Me.RaiseExceptionIfNecessary
                ' String conversion. Nothing passes through.
                Return CType(Me.results(Support.NumericConstants.ejg(97300)),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CreateSetupDownloadRequestCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Array reference.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Keeps results and passes on the status values.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Check first.
                Me.RaiseExceptionIfNecessary
                ' Returns the element as text.
                Return CType(Me.results(Support.NumericConstants.ejg(97304)),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CheckRequestCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Array reference.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Completion data constructor.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws on failure or cancellation.
                Me.RaiseExceptionIfNecessary
                ' String conversion of the stored element.
                Return CType(Me.results(Support.NumericConstants.ejg(97308)),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetSrvDateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Array reference.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same constructor pattern as the rest of the namespace.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Check first, so a failed call never yields a value.
                Me.RaiseExceptionIfNecessary
                ' Returned as text rather than a DateTime, so parsing and the handling of Nothing
                ' are left to the caller.
                Return CType(Me.results(Support.NumericConstants.ejg(97312)),String)
            End Get
        End Property
    End Class
    
End Namespace
