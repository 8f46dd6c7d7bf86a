' SOAP client for a member web service with three operations, each reachable two ways. The
' blocking method sends the operation name and arguments through Invoke and returns the first
' response part as a String. The Async method starts the same call through InvokeAsync. When that
' call ends, a callback created once per operation raises that operation's Completed event, and
' its event-args class gives back the string via Result. Url and UseDefaultCredentials are wrapped
' so that default credentials set automatically for a localhost service are dropped when the
' address moves off localhost, unless the caller set them.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WSMember

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")> _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="WSMemberSoap", [Namespace]:="http://soap.example/WebServices/")> _
    Public Class WSMember
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Completion callbacks, each created on the first Async call of its operation and reused
        ''' for later calls.
        ''' </summary>
        Private memberDataByEmailOperationCompleted As System.Threading.SendOrPostCallback

        Private memberDataByEmailIDOperationCompleted As System.Threading.SendOrPostCallback

        Private getMembersAsEntrantsOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' True once the caller has set UseDefaultCredentials, or when the constructor found a
        ''' non-local address. While it is False, the Url setter may clear default credentials.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean

        '''<remarks/>
        Public Sub New()
            ' The service address comes from the application settings. It is assigned through the
            ' shadowed Url setter while the base address is still empty, so the setter's local
            ' check is False and credentials are not touched at that point.
            MyBase.New()
            Me.Url = My.MySettings.Default.PhotoCompEntries_WSMember_WSMember
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Going through the shadowed property marks the credentials explicit, so the next
                ' line must follow it to mark them automatic again. Swapping the two lines would
                ' leave them marked explicit, and a later move off localhost would keep them.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local address, credentials count as explicit from the start, so the
                ' Url setter never clears them.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub

        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Default credentials are cleared only when all three hold: the current address is
                ' local, they were set automatically, and the new address is not local. Example:
                ' moving from localhost on port 8080 to a remote host clears them. Moving from
                ' localhost 8080 to localhost 9090 keeps them, and so does any move after the
                ' caller set them.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property

        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' Any assignment by a caller marks the setting explicit, which stops the Url
                ' setter from overriding it later.
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property

        '''<remarks/>
        Public Event memberDataByEmailCompleted As memberDataByEmailCompletedEventHandler

        '''<remarks/>
        Public Event memberDataByEmailIDCompleted As memberDataByEmailIDCompletedEventHandler

        '''<remarks/>
        Public Event getMembersAsEntrantsCompleted As getMembersAsEntrantsCompletedEventHandler

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://soap.example/WebServices/memberDataByEmail", RequestNamespace:="http://soap.example/WebServices/", ResponseNamespace:="http://soap.example/WebServices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function memberDataByEmail(ByVal email As String) As String
            ' Invoke sends the request and blocks until the reply. It returns the response parts
            ' in order, and this operation's single string is element 0. A SOAP fault or transport
            ' failure comes back as an exception from Invoke.
            Dim results() As Object = Me.Invoke("memberDataByEmail", New Object() {email})
            Return CType(results(0),String)
        End Function

        '''<remarks/>
        Public Overloads Sub memberDataByEmailAsync(ByVal email As String)
            Me.memberDataByEmailAsync(email, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub memberDataByEmailAsync(ByVal email As String, ByVal userState As Object)
            ' The delegate is built on first use only; later calls reuse it.
            If (Me.memberDataByEmailOperationCompleted Is Nothing) Then
                Me.memberDataByEmailOperationCompleted = AddressOf Me.OnmemberDataByEmailOperationCompleted
            End If
            ' Returns at once. The callback runs when the call ends, and userState is handed back
            ' unchanged in the event args so the caller can tell overlapping calls apart.
            Me.InvokeAsync("memberDataByEmail", New Object() {email}, Me.memberDataByEmailOperationCompleted, userState)
        End Sub

        Private Sub OnmemberDataByEmailOperationCompleted(ByVal arg As Object)
            ' The event is raised only if a handler is attached, by checking the event's implicit
            ' backing field. Without a handler, the result or error of the call is dropped.
            If (Not (Me.memberDataByEmailCompletedEvent) Is Nothing) Then
                ' Results, any error and the cancel flag are passed on unchecked; reading Result
                ' on the event args is what throws for a failed or cancelled call.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent memberDataByEmailCompleted(Me, New memberDataByEmailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://soap.example/WebServices/memberDataByEmailID", RequestNamespace:="http://soap.example/WebServices/", ResponseNamespace:="http://soap.example/WebServices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function memberDataByEmailID(ByVal emailID As String) As String
            ' Same pattern as memberDataByEmail, with the single argument emailID.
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
                Me.memberDataByEmailIDOperationCompleted = AddressOf Me.OnmemberDataByEmailIDOperationCompleted
            End If
            Me.InvokeAsync("memberDataByEmailID", New Object() {emailID}, Me.memberDataByEmailIDOperationCompleted, userState)
        End Sub

        Private Sub OnmemberDataByEmailIDOperationCompleted(ByVal arg As Object)
            If (Not (Me.memberDataByEmailIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent memberDataByEmailIDCompleted(Me, New memberDataByEmailIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://soap.example/WebServices/getMembersAsEntrants", RequestNamespace:="http://soap.example/WebServices/", ResponseNamespace:="http://soap.example/WebServices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getMembersAsEntrants() As String
            ' This operation takes no parameters, so an empty argument array is sent.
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
            ' Sent with no arguments; completion goes through
            ' OngetMembersAsEntrantsOperationCompleted in the same way as the other two
            ' operations.
            Me.InvokeAsync("getMembersAsEntrants", New Object(-1) {}, Me.getMembersAsEntrantsOperationCompleted, userState)
        End Sub

        Private Sub OngetMembersAsEntrantsOperationCompleted(ByVal arg As Object)
            If (Not (Me.getMembersAsEntrantsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getMembersAsEntrantsCompleted(Me, New getMembersAsEntrantsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Passes userState to the base class, which cancels the pending Async call started
            ' with that state, if any.
            MyBase.CancelAsync(userState)
        End Sub

        ''' <summary>
        ''' Local means host localhost (in any letter case) on port 1024 or above. Example:
        ''' localhost on port 8080 is local, while localhost on port 80 and any other host are not.
        ''' Nothing or an empty address returns False before parsing, and an address that cannot be
        ''' parsed as an absolute URI makes New Uri throw.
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
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")> _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class memberDataByEmailCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' The response parts as delivered by the completed call; Result reads element 0.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws if the call failed or was cancelled, so element 0 is read only after a
                ' successful call.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")> _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class memberDataByEmailIDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Response parts of a completed memberDataByEmailID call; only element 0 is read.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' As in memberDataByEmailCompletedEventArgs: fails for an error or cancellation
                ' before the string is read.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")> _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class getMembersAsEntrantsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Response parts of a completed getMembersAsEntrants call; only element 0 is read.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' As in the other event-args classes: fails for an error or cancellation before
                ' the string is read.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

End Namespace
