' Calls four operations of a SOAP web service over HTTP, each either synchronously, blocking until
' the reply arrives, or asynchronously with the outcome delivered through a completion event. A
' synchronous call passes the operation name and its arguments to the base Invoke and converts
' element 0 of the returned array. An asynchronous call passes the same data plus a cached
' callback to InvokeAsync, and that callback wraps the outcome in a typed event-args object. The
' Url and UseDefaultCredentials properties share one flag: default credentials switched on
' automatically for a local endpoint are switched off again when the address moves elsewhere,
' unless a caller set them explicitly.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WSMember
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="WSMemberSoap", [Namespace]:="http://www.contest-host.example/WebServices/")>  _
    Public Class WSMember
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callbacks, one per asynchronous operation, are created on first use and then
        ''' reused for every later call of that operation. Each points at the matching
        ''' On...OperationCompleted method of this class.
        ''' </summary>
        Private byEmailIDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private memberDataByEmailOperationCompleted As System.Threading.SendOrPostCallback
        
        Private memberDataByEmailIDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getMembersAsEntrantsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only when the constructor itself enabled default credentials for a local endpoint.
        ''' Any assignment through the UseDefaultCredentials property sets it to True, and the Url
        ''' setter reads it to decide whether it may switch default credentials off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' The address comes from the application settings, and assigning through Me.Url runs
            ' the shadowed setter below rather than the base property directly.
            Me.Url = My.MySettings.Default.BelneNia_WSMember_WSMember
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' Must follow the line above: assigning Me.UseDefaultCredentials goes through the
                ' shadowed setter, which sets the flag to True. It is reset here to record that
                ' the credentials were chosen automatically and may be dropped later.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local address the choice counts as explicit, so a later Url change
                ' never touches the credential setting.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that changing the address can undo the automatic credential
        ''' choice made in the constructor.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the explicit flag stays False; going
                    ' through Me.UseDefaultCredentials would set it to True.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The old address has to be tested before it is replaced, which is why this
                ' assignment comes last.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so any assignment by a caller is remembered as explicit, and
        ''' later Url changes leave it alone.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event byEmailIDCompleted As byEmailIDCompletedEventHandler
        
        '''<remarks/>
        Public Event memberDataByEmailCompleted As memberDataByEmailCompletedEventHandler
        
        '''<remarks/>
        Public Event memberDataByEmailIDCompleted As memberDataByEmailIDCompletedEventHandler
        
        '''<remarks/>
        Public Event getMembersAsEntrantsCompleted As getMembersAsEntrantsCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.contest-host.example/WebServices/byEmailID", RequestNamespace:="http://www.contest-host.example/WebServices/", ResponseNamespace:="http://www.contest-host.example/WebServices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function byEmailID(ByVal emailID As String) As Boolean
            ' Invoke serialises the argument into a SOAP request, blocks until the reply arrives,
            ' and returns the reply values as an array. A SOAP fault or a transport failure
            ' surfaces here as an exception instead of a result.
            Dim results() As Object = Me.Invoke("byEmailID", New Object() {emailID})
            ' Element 0 is the operation's return value. With Option Strict Off, CType converts
            ' it, and a Nothing element becomes False.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub byEmailIDAsync(ByVal emailID As String)
            ' Passes Nothing as user state, so the completion event carries no caller token for
            ' telling this call apart.
            Me.byEmailIDAsync(emailID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub byEmailIDAsync(ByVal emailID As String, ByVal userState As Object)
            ' Lazy creation keeps one delegate instance per operation instead of allocating a new
            ' one on every call.
            If (Me.byEmailIDOperationCompleted Is Nothing) Then
                Me.byEmailIDOperationCompleted = AddressOf Me.OnbyEmailIDOperationCompleted
            End If
            ' InvokeAsync returns at once. When the reply or an error arrives, the callback is
            ' posted through the caller's synchronization context, so in a UI application the
            ' event is raised on the thread that started the call. userState comes back unchanged
            ' in the event arguments.
            Me.InvokeAsync("byEmailID", New Object() {emailID}, Me.byEmailIDOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the untyped InvokeCompletedEventArgs into byEmailIDCompletedEventArgs so handlers
        ''' receive a Boolean Result.
        ''' </summary>
        Private Sub OnbyEmailIDOperationCompleted(ByVal arg As Object)
            ' byEmailIDCompletedEvent is the backing field Visual Basic creates for the event.
            ' With no handler attached, the outcome, including any error, is discarded without
            ' building an args object.
            If (Not (Me.byEmailIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The results array, error, cancellation flag and user state pass through as
                ' received; any error is only thrown later, when a handler reads Result.
                RaiseEvent byEmailIDCompleted(Me, New byEmailIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.contest-host.example/WebServices/memberDataByEmail", RequestNamespace:="http://www.contest-host.example/WebServices/", ResponseNamespace:="http://www.contest-host.example/WebServices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function memberDataByEmail(ByVal email As String) As String
            ' The operation name string must match this method's name, because Invoke uses it to
            ' find the SOAP attribute metadata above. Renaming the method alone breaks the call.
            Dim results() As Object = Me.Invoke("memberDataByEmail", New Object() {email})
            ' Unlike the Boolean case, a Nothing reply element stays Nothing here rather than
            ' becoming an empty string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub memberDataByEmailAsync(ByVal email As String)
            Me.memberDataByEmailAsync(email, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub memberDataByEmailAsync(ByVal email As String, ByVal userState As Object)
            ' Same lazy, one-delegate-per-operation caching as byEmailIDAsync, using its own
            ' field.
            If (Me.memberDataByEmailOperationCompleted Is Nothing) Then
                Me.memberDataByEmailOperationCompleted = AddressOf Me.OnmemberDataByEmailOperationCompleted
            End If
            ' The same userState object must be passed to CancelAsync to cancel this particular
            ' call.
            Me.InvokeAsync("memberDataByEmail", New Object() {email}, Me.memberDataByEmailOperationCompleted, userState)
        End Sub
        
        Private Sub OnmemberDataByEmailOperationCompleted(ByVal arg As Object)
            ' Skips building event arguments when no handler is attached to
            ' memberDataByEmailCompleted.
            If (Not (Me.memberDataByEmailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent memberDataByEmailCompleted(Me, New memberDataByEmailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.contest-host.example/WebServices/memberDataByEmailID", RequestNamespace:="http://www.contest-host.example/WebServices/", ResponseNamespace:="http://www.contest-host.example/WebServices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function memberDataByEmailID(ByVal emailID As String) As String
            ' Sends the single emailID argument; the reply is converted to a String the same way
            ' as memberDataByEmail.
            Dim results() As Object = Me.Invoke("memberDataByEmailID", New Object() {emailID})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub memberDataByEmailIDAsync(ByVal emailID As String)
            Me.memberDataByEmailIDAsync(emailID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub memberDataByEmailIDAsync(ByVal emailID As String, ByVal userState As Object)
            If (Me.memberDataByEmailIDOperationCompleted Is Nothing) Then
                ' The delegate is bound to this instance, so completions always report back to the
                ' proxy that started them.
                Me.memberDataByEmailIDOperationCompleted = AddressOf Me.OnmemberDataByEmailIDOperationCompleted
            End If
            Me.InvokeAsync("memberDataByEmailID", New Object() {emailID}, Me.memberDataByEmailIDOperationCompleted, userState)
        End Sub
        
        Private Sub OnmemberDataByEmailIDOperationCompleted(ByVal arg As Object)
            ' Checks the backing field of memberDataByEmailIDCompleted before casting, so a call
            ' with no listener costs no extra allocation.
            If (Not (Me.memberDataByEmailIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent memberDataByEmailIDCompleted(Me, New memberDataByEmailIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.contest-host.example/WebServices/getMembersAsEntrants", RequestNamespace:="http://www.contest-host.example/WebServices/", ResponseNamespace:="http://www.contest-host.example/WebServices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getMembersAsEntrants() As String
            ' New Object(-1) {} is a zero-length array, because -1 is its upper bound; the
            ' operation takes no arguments.
            Dim results() As Object = Me.Invoke("getMembersAsEntrants", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub getMembersAsEntrantsAsync()
            Me.getMembersAsEntrantsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub getMembersAsEntrantsAsync(ByVal userState As Object)
            If (Me.getMembersAsEntrantsOperationCompleted Is Nothing) Then
                Me.getMembersAsEntrantsOperationCompleted = AddressOf Me.OngetMembersAsEntrantsOperationCompleted
            End If
            ' Passes the same empty argument array as the synchronous call, so the request carries
            ' no parameters.
            Me.InvokeAsync("getMembersAsEntrants", New Object(-1) {}, Me.getMembersAsEntrantsOperationCompleted, userState)
        End Sub
        
        Private Sub OngetMembersAsEntrantsOperationCompleted(ByVal arg As Object)
            ' The outcome of a getMembersAsEntrants call is dropped when nothing is subscribed to
            ' its completion event.
            If (Not (Me.getMembersAsEntrantsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getMembersAsEntrantsCompleted(Me, New getMembersAsEntrantsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' userState must be the same object reference given to the matching Async call, since
            ' the base class uses it to find the pending operation.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Treats an address as local only when its host is localhost in any letter case and its
        ''' port is 1024 or higher; Nothing returns False before parsing. An address that is not an
        ''' absolute URI makes the Uri constructor throw UriFormatException, which reaches the
        ''' caller of the Url setter or the constructor.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class byEmailIDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply array as received; element 0 is the operation's return value.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly creates these. The base class keeps the error,
        ''' cancellation flag and user state.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' Throws TargetInvocationException wrapping the error if the call failed, or
                ' InvalidOperationException if it was cancelled, so element 0 is read only after a
                ' successful call.
                Me.RaiseExceptionIfNecessary
                ' Converts the stored reply value to Boolean; a Nothing value yields False.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class memberDataByEmailCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Keeps a reference to the array rather than a copy, so the reply data is shared with
            ' the caller that built these arguments.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Reading Result in a handler for a failed or cancelled call throws; check Error
                ' and Cancelled first to avoid the exception.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class memberDataByEmailIDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored without validation; an empty array would only fail when Result reads element
            ' 0.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Same guard as the other Result properties: an error or cancellation is rethrown
                ' before the reply is touched.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getMembersAsEntrantsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Keeps the reply array for later conversion; nothing is read from it until Result is
            ' accessed.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the single string reply of getMembersAsEntrants; a Nothing reply stays
                ' Nothing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub byEmailIDCompletedEventHandler(ByVal sender As Object, ByVal e As byEmailIDCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub memberDataByEmailCompletedEventHandler(ByVal sender As Object, ByVal e As memberDataByEmailCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub memberDataByEmailIDCompletedEventHandler(ByVal sender As Object, ByVal e As memberDataByEmailIDCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub getMembersAsEntrantsCompletedEventHandler(ByVal sender As Object, ByVal e As getMembersAsEntrantsCompletedEventArgs)
End Namespace
