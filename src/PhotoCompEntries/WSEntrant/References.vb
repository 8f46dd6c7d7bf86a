Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WSEntrant

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>
    <System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code")>
    Public Class getDataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' This holds the raw return values of the call, and index 0 is the single reply.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Friend, so only this assembly builds these. The arguments are filled from the completed
        ''' call's results, error, cancel flag and caller state.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base constructor has to run before anything else, and it stores the error, the
            ' cancel flag and the caller's state so that Error, Cancelled and UserState can report
            ' them to the handler.
            MyBase.New(exception, cancelled, userState)
            ' Only the array reference is stored, so Result reads whatever index 0 holds at the
            ' time Result is read, not what it held at construction.
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' This throws instead of returning when the call failed or was cancelled. Read
                ' Result only after checking Error and Cancelled, or inside code that catches.
                Me.RaiseExceptionIfNecessary
                ' The cast happens when Result is read, not when the event is raised, so a reply
                ' of another type fails here.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")> _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class getEntrantsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Only the constructor below sets this field. Result reads index 0 and ignores any later
        ''' elements.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' The constructor takes the same four values as the other completion argument classes and
        ''' passes three of them to the base class. Only the reply array stays in this class.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' userState reaches the handler unchanged through UserState, so one handler can tell
            ' apart several of these calls that are in flight at once.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' If Error is set, this throws a TargetInvocationException that wraps that error.
                ' Otherwise, if Cancelled is True, it throws an InvalidOperationException.
                Me.RaiseExceptionIfNecessary
                ' The check above covers only Error and Cancelled. If a successful completion
                ' carries an empty array, this line throws IndexOutOfRangeException, and a Nothing
                ' array gives NullReferenceException.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")> _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class downloadCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' The array comes in as plain Object values, and its element keeps its type only until
        ''' Result casts it.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Code outside this assembly can receive these objects through a handler but cannot
        ''' construct them, which keeps the reply, error and cancel flag consistent with one
        ''' completed call.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' The throw happens before results is touched, so a handler that skips the Error
                ' check sees the original failure wrapped up rather than an unrelated index or
                ' cast error.
                Me.RaiseExceptionIfNecessary
                ' A Nothing reply stays Nothing after the cast, so a successful call can still
                ' hand the caller a null string.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")> _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class deleteImageCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Result is the only reader of this array, and nothing else in the class looks at it.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' The class-level DebuggerStepThrough attribute makes the debugger step over this
        ''' constructor and the Result getter. Set a breakpoint inside them to stop here.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Every read of Result repeats this check, so reading it twice after a failure
                ' throws twice. Keep the value in a local once one read succeeds.
                Me.RaiseExceptionIfNecessary
                ' Example: results = {"done"} with no error and Cancelled False returns "done",
                ' and results = {Nothing} returns Nothing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")> _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class deletedEntrantsListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' The field is never reassigned after construction, so every handler attached to the same
        ''' event sees the same reply.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' The four arguments are stored as they are given. No check ties them together, so an
        ''' error that arrives along with a reply array is kept as is.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Error is tested before Cancelled, so a call that both failed and was cancelled
                ' reports the failure and not the cancellation.
                Me.RaiseExceptionIfNecessary
                ' Only the first slot matters here: results = {"a", "b"} returns "a", and "b" is
                ' never seen.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")> _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class confirmDownloadCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' The reply array stays exactly as it was given. Whatever index 0 holds is what Result
        ''' hands back.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Error, the cancel flag and the state object go to AsyncCompletedEventArgs without any
        ''' change. This class adds no validation of its own.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' When Cancelled is True this throws even if results also holds a value, so a
                ' cancelled call never yields a reply.
                Me.RaiseExceptionIfNecessary
                ' The handler gets the string only on the success path, after both checks in the
                ' line above pass.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")> _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class removeImageFilesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' The result holder works the same way as in the other string-returning completion
        ''' classes. Index 0 is the only slot in use.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' The constructor runs once per completed call, and the object stays read-only from
        ''' outside afterwards because the field is private and has no setter.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' When this throws for a failed call, the thrown exception's InnerException holds
                ' the original error. Handlers that catch here should look there for the cause.
                Me.RaiseExceptionIfNecessary
                ' The cast runs on every read rather than once at construction, so a reply of the
                ' wrong kind is not noticed until Result is read.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")> _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class downloadImageCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' For this call, index 0 holds binary data instead of text, so the same Object array
        ''' carries a different element type.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' The signature matches the other constructors. Only the declared type of Result sets this
        ''' class apart.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As Byte()
            Get
                ' Because this runs before the cast, a failed call reports its recorded error
                ' rather than whatever reading results would raise.
                Me.RaiseExceptionIfNecessary
                ' The image reply is binary, so this casts to a byte array rather than to text.
                Return CType(Me.results(0),Byte())
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")> _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class checkCompNameCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Index 0 carries the single reply, which Result casts to String.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' exception is Nothing on success. When it is not Nothing, Result never returns and throws
        ''' on every read.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Read Error and Cancelled first to branch without exceptions. Reading Result is
                ' only a shortcut when failure should propagate.
                Me.RaiseExceptionIfNecessary
                ' Example: results = {"yes"} with Error Nothing and Cancelled False makes Result
                ' return "yes".
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")> _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class deleteCompCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' The field is private with no setter, so the reply can only be reached through Result and
        ''' its checks.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' There are no defaults: each argument is required, and the base class keeps its three
        ''' exactly as given.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Cancelled True with Error Nothing makes this throw InvalidOperationException,
                ' which a handler can catch separately from a wrapped service error.
                Me.RaiseExceptionIfNecessary
                ' A Nothing element converts to Nothing instead of throwing, so a null check on
                ' the returned string is still needed.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")> _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class deleteEntrantCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' The array reference is kept without copying, so the reply is read from the array the
        ''' constructor was given.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' The base class takes its arguments in a different order from this constructor:
        ''' exception, cancelled, userState, with results held back for this class.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' The same guard as in every Result getter in this namespace. Without it, a failed
                ' call would go on to read results.
                Me.RaiseExceptionIfNecessary
                ' Only the first element is returned. Extra elements are silently dropped.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")> _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class refreshCompetitionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' The reply slot for this call is laid out the same way: a one-element Object array in the
        ''' success case.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' UserState is the only way to link this completion to the call that started it, so
        ''' callers that make several calls should pass distinct state objects.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' After a cancellation this throws even though nothing failed, so handlers that
                ' treat cancelling as normal should check Cancelled before reading Result.
                Me.RaiseExceptionIfNecessary
                ' Example: results = {""} returns an empty string, which is distinct from the
                ' Nothing returned for results = {Nothing}.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")> _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class setTestModeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Written once in the constructor and read-only after that.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Each argument goes either to the base class or to the field, and nothing is computed
        ''' here.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' This is the only gate between the caller and the raw reply. Removing it would
                ' let a failed call's empty data through.
                Me.RaiseExceptionIfNecessary
                ' The return type is String, so this handler always gets text or Nothing, never
                ' the raw Object.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")> _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class clearEntrantsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' The array reference is shared with whoever built it rather than owned by this object.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' This constructor is Friend like the others, so handlers receive these objects and never
        ''' create them.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' A failure here comes out as TargetInvocationException, so catch blocks written
                ' for the service's own exception type must unwrap it first.
                Me.RaiseExceptionIfNecessary
                ' Index 0 is the whole reply. Any later elements are never exposed.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")> _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class reloadEntrantsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' The reply comes in as Object, and the String cast is put off until Result is read.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Storing happens in two steps, with the base fields first and the reply array second, and
        ''' nothing runs between them.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Error takes precedence, then Cancelled, and only if neither applies is the reply
                ' read.
                Me.RaiseExceptionIfNecessary
                ' Example: Error Nothing, Cancelled False and results = {"3"} return the text "3",
                ' not a number.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")> _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class replaceEntrantsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' The private array keeps the reply out of reach except through Result's checks.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' This constructor has no logic beyond forwarding and storing, so any validation has to
        ''' happen where it is called.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Handlers that read Result without a try block end up with the exception raised
                ' inside the event handler.
                Me.RaiseExceptionIfNecessary
                ' The first element of the reply array is returned as a string. A Nothing element
                ' gives Nothing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")> _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class addUpdateThemeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' The array is reached only through Result, which reads its first slot.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' The three base values are forwarded first, as the base constructor needs, and then the
        ''' reply array is kept.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Reading Result on a cancelled completion throws InvalidOperationException, so
                ' check Cancelled beforehand to avoid it.
                Me.RaiseExceptionIfNecessary
                ' Example: results = {"updated"} returns "updated". An empty array would throw
                ' here once the check above passes.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")> _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class resetReviewCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' This holds the reply in the same one-slot form as the other completion classes.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' The caller's state object is kept by the base class and comes back unchanged through
        ''' UserState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' As in every getter here, a failed or cancelled call throws here before the reply
                ' is read.
                Me.RaiseExceptionIfNecessary
                ' This is the last of the completion classes. Like the others, it returns index 0
                ' cast to String.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")> _
    Public Delegate Sub addUpdateThemeCompletedEventHandler(ByVal sender As Object, ByVal e As addUpdateThemeCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")> _
    Public Delegate Sub checkCompNameCompletedEventHandler(ByVal sender As Object, ByVal e As checkCompNameCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")> _
    Public Delegate Sub clearEntrantsCompletedEventHandler(ByVal sender As Object, ByVal e As clearEntrantsCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")> _
    Public Delegate Sub confirmDownloadCompletedEventHandler(ByVal sender As Object, ByVal e As confirmDownloadCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")> _
    Public Delegate Sub deleteCompCompletedEventHandler(ByVal sender As Object, ByVal e As deleteCompCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")> _
    Public Delegate Sub deleteEntrantCompletedEventHandler(ByVal sender As Object, ByVal e As deleteEntrantCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")> _
    Public Delegate Sub deleteImageCompletedEventHandler(ByVal sender As Object, ByVal e As deleteImageCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")> _
    Public Delegate Sub deletedEntrantsListCompletedEventHandler(ByVal sender As Object, ByVal e As deletedEntrantsListCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")> _
    Public Delegate Sub downloadCompletedEventHandler(ByVal sender As Object, ByVal e As downloadCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")> _
    Public Delegate Sub downloadImageCompletedEventHandler(ByVal sender As Object, ByVal e As downloadImageCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")> _
    Public Delegate Sub getDataCompletedEventHandler(ByVal sender As Object, ByVal e As getDataCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")> _
    Public Delegate Sub getEntrantsCompletedEventHandler(ByVal sender As Object, ByVal e As getEntrantsCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")> _
    Public Delegate Sub refreshCompetitionCompletedEventHandler(ByVal sender As Object, ByVal e As refreshCompetitionCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")> _
    Public Delegate Sub reloadEntrantsCompletedEventHandler(ByVal sender As Object, ByVal e As reloadEntrantsCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")> _
    Public Delegate Sub removeImageFilesCompletedEventHandler(ByVal sender As Object, ByVal e As removeImageFilesCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")> _
    Public Delegate Sub replaceEntrantsCompletedEventHandler(ByVal sender As Object, ByVal e As replaceEntrantsCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")> _
    Public Delegate Sub resetReviewCompletedEventHandler(ByVal sender As Object, ByVal e As resetReviewCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")> _
    Public Delegate Sub setTestModeCompletedEventHandler(ByVal sender As Object, ByVal e As setTestModeCompletedEventArgs)

End Namespace
