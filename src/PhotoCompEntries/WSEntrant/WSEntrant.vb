' Client proxy for a remote SOAP web service whose operations act on competitions, entrants,
' images and themes. Each operation is addressed by orgID, and most of them also take a compDir
' and pwd. Every operation follows the same path: a blocking function passes its arguments to
' Invoke and casts the first result, while a pair of Async overloads hands the same arguments to
' InvokeAsync along with a cached callback delegate. That private callback unpacks the
' InvokeCompletedEventArgs into the operation's own event-args type and raises the matching
' Completed event, but only when a handler is attached, so callers must subscribe before starting
' an asynchronous call. The constructor and the shadowed Url and UseDefaultCredentials properties
' share one flag that records whether credentials were chosen by a caller or switched on
' automatically for a local endpoint.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WSEntrant
    
    ''' <summary>
    ''' The binding name and namespace here must agree with the namespace used in every method
    ''' attribute below and with the service description, because request elements and SOAP actions
    ''' are built from them. DebuggerStepThrough makes the debugger step over these members, and the
    ''' designer category keeps the class from opening in a visual designer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),    _
     System.Diagnostics.DebuggerStepThroughAttribute(),    _
     System.ComponentModel.DesignerCategoryAttribute("code"),    _
     System.Web.Services.WebServiceBindingAttribute(Name:="WSEntrantSoap", [Namespace]:="http://photocompentries.net.webspaces")>  _
    Public Class WSEntrant
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Callback handed to InvokeAsync for getData. It stays Nothing until the first
        ''' getDataAsync call assigns it and is then reused, so repeated calls do not build new
        ''' delegates.
        ''' </summary>
        Private getDataOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for getEntrants, created on the first getEntrantsAsync call and kept
        ''' for the life of the proxy.
        ''' </summary>
        Private getEntrantsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for download, shared by every downloadAsync call on this instance.
        ''' </summary>
        Private downloadOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for deleteImage, assigned lazily by deleteImageAsync.
        ''' </summary>
        Private deleteImageOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for deletedEntrantsList, assigned lazily by
        ''' deletedEntrantsListAsync.
        ''' </summary>
        Private deletedEntrantsListOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for confirmDownload, assigned lazily by confirmDownloadAsync.
        ''' </summary>
        Private confirmDownloadOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for removeImageFiles, assigned lazily by removeImageFilesAsync.
        ''' </summary>
        Private removeImageFilesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for downloadImage; its event carries the byte-array result.
        ''' </summary>
        Private downloadImageOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for checkCompName, assigned lazily by checkCompNameAsync.
        ''' </summary>
        Private checkCompNameOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for deleteComp, assigned lazily by deleteCompAsync.
        ''' </summary>
        Private deleteCompOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for deleteEntrant, assigned lazily by deleteEntrantAsync.
        ''' </summary>
        Private deleteEntrantOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for refreshCompetition, assigned lazily by refreshCompetitionAsync.
        ''' </summary>
        Private refreshCompetitionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for setTestMode, assigned lazily by setTestModeAsync.
        ''' </summary>
        Private setTestModeOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for clearEntrants, assigned lazily by clearEntrantsAsync.
        ''' </summary>
        Private clearEntrantsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for reloadEntrants, assigned lazily by reloadEntrantsAsync.
        ''' </summary>
        Private reloadEntrantsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for replaceEntrants, assigned lazily by replaceEntrantsAsync.
        ''' </summary>
        Private replaceEntrantsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for addUpdateTheme, assigned lazily by addUpdateThemeAsync.
        ''' </summary>
        Private addUpdateThemeOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for resetReview, assigned lazily by resetReviewAsync.
        ''' </summary>
        Private resetReviewOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False while UseDefaultCredentials is on only because the endpoint is a local high port.
        ''' True once a caller, or the constructor for a non-local endpoint, has fixed the
        ''' credential choice. The Url setter reads it to decide whether it may switch default
        ''' credentials back off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Points the proxy at the endpoint stored in application settings and picks the starting
        ''' credential mode from whether that endpoint is local.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' This goes through the shadowing Url setter below rather than straight to the base
            ' property, so the settings value passes the same local-endpoint check as any later
            ' assignment.
            Me.Url = My.MySettings.Default.BelneNia_wsEntrant_WSEntrant
            ' A local endpoint here means localhost on port 1024 or higher, as decided by
            ' IsLocalFileSystemWebService at the end of the class.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Sends the process's default credentials to the local endpoint without the caller
                ' asking for them.
                Me.UseDefaultCredentials = true
                ' This line must follow the one above. The shadowed UseDefaultCredentials setter
                ' has just set the flag to True, and resetting it to False marks the choice as
                ' automatic, so a later move to a remote Url can undo it.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local endpoint the base default is kept and the flag is raised, so
                ' later Url changes never alter UseDefaultCredentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that moving the proxy away from a local endpoint also withdraws
        ''' credentials that were enabled only because of that endpoint.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the current Url is local, no caller has chosen
                ' credentials, and the new value is not local. For example, with the current URL
                ' on localhost port 8080 and the flag False, assigning a URL on another host
                ' clears default credentials, while assigning localhost port 9000 leaves them on.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the flag stays False; going through the
                    ' shadowed setter would wrongly record the change as a caller's explicit
                    ' choice.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The new URL is stored only after the check, because the check must compare
                ' against the old base value.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that any outside assignment counts as an explicit choice,
        ''' which the Url setter then never overrides.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' From here on the Url setter leaves credentials alone, even when the value
                ' assigned equals the automatic one.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised from OngetDataOperationCompleted when a getDataAsync call finishes; handlers read
        ''' the reply, the error or the cancellation from getDataCompletedEventArgs.
        ''' </summary>
        Public Event getDataCompleted As getDataCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a getEntrantsAsync call finishes, successfully or not.
        ''' </summary>
        Public Event getEntrantsCompleted As getEntrantsCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a downloadAsync call finishes.
        ''' </summary>
        Public Event downloadCompleted As downloadCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a deleteImageAsync call finishes.
        ''' </summary>
        Public Event deleteImageCompleted As deleteImageCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a deletedEntrantsListAsync call finishes.
        ''' </summary>
        Public Event deletedEntrantsListCompleted As deletedEntrantsListCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a confirmDownloadAsync call finishes.
        ''' </summary>
        Public Event confirmDownloadCompleted As confirmDownloadCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a removeImageFilesAsync call finishes.
        ''' </summary>
        Public Event removeImageFilesCompleted As removeImageFilesCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a downloadImageAsync call finishes; its args carry bytes rather than a
        ''' string.
        ''' </summary>
        Public Event downloadImageCompleted As downloadImageCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a checkCompNameAsync call finishes.
        ''' </summary>
        Public Event checkCompNameCompleted As checkCompNameCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a deleteCompAsync call finishes.
        ''' </summary>
        Public Event deleteCompCompleted As deleteCompCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a deleteEntrantAsync call finishes.
        ''' </summary>
        Public Event deleteEntrantCompleted As deleteEntrantCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a refreshCompetitionAsync call finishes.
        ''' </summary>
        Public Event refreshCompetitionCompleted As refreshCompetitionCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a setTestModeAsync call finishes.
        ''' </summary>
        Public Event setTestModeCompleted As setTestModeCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a clearEntrantsAsync call finishes.
        ''' </summary>
        Public Event clearEntrantsCompleted As clearEntrantsCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a reloadEntrantsAsync call finishes.
        ''' </summary>
        Public Event reloadEntrantsCompleted As reloadEntrantsCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a replaceEntrantsAsync call finishes.
        ''' </summary>
        Public Event replaceEntrantsCompleted As replaceEntrantsCompletedEventHandler
        
        ''' <summary>
        ''' Raised when an addUpdateThemeAsync call finishes.
        ''' </summary>
        Public Event addUpdateThemeCompleted As addUpdateThemeCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a resetReviewAsync call finishes.
        ''' </summary>
        Public Event resetReviewCompleted As resetReviewCompletedEventHandler
        
        ''' <summary>
        ''' Document/literal with wrapped parameters: the request is one element named after the
        ''' operation in the service namespace, with one child element per parameter named after the
        ''' VB parameter. Renaming orgID or criterion therefore changes the message the service
        ''' receives. The first argument is the SOAPAction header value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://photocompentries.net.webspaces/getData", RequestNamespace:="http://photocompentries.net.webspaces", ResponseNamespace:="http://photocompentries.net.webspaces", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getData(ByVal orgID As String, ByVal criterion As String) As String
            ' Blocks until the response arrives. A SOAP fault or a transport failure surfaces as
            ' an exception from Invoke, not as a return value.
            Dim results() As Object = Me.Invoke("getData", New Object() {orgID, criterion})
            ' The reply is the first entry of the results array; with no ByRef parameters there
            ' are no other entries.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Short form that passes no userState; the outcome is visible only through
        ''' getDataCompleted.
        ''' </summary>
        Public Overloads Sub getDataAsync(ByVal orgID As String, ByVal criterion As String)
            Me.getDataAsync(orgID, criterion, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState comes back unchanged in the event args, which lets one handler tell
        ''' overlapping calls apart. It is also the key that CancelAsync uses to find this call.
        ''' </summary>
        Public Overloads Sub getDataAsync(ByVal orgID As String, ByVal criterion As String, ByVal userState As Object)
            ' The delegate is built on first use and kept in the field for later calls.
            If (Me.getDataOperationCompleted Is Nothing) Then
                Me.getDataOperationCompleted = AddressOf Me.OngetDataOperationCompleted
            End If
            ' Returns at once. The base class sends the request and later calls the delegate with
            ' an InvokeCompletedEventArgs.
            Me.InvokeAsync("getData", New Object() {orgID, criterion}, Me.getDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' arg is typed Object because SendOrPostCallback is; the base class passes an
        ''' InvokeCompletedEventArgs, which the cast below relies on.
        ''' </summary>
        Private Sub OngetDataOperationCompleted(ByVal arg As Object)
            ' getDataCompletedEvent is the hidden backing field that VB creates for the
            ' getDataCompleted event. Nothing means no handler is attached, and the finished
            ' result is simply dropped.
            If (Not (Me.getDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied across so handlers receive a
                ' typed args object instead of the generic one.
                RaiseEvent getDataCompleted(Me, New getDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same literal, wrapped style; orgID, compDir and pwd travel as child elements of a
        ''' getEntrants element, in that order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://photocompentries.net.webspaces/getEntrants", RequestNamespace:="http://photocompentries.net.webspaces", ResponseNamespace:="http://photocompentries.net.webspaces", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getEntrants(ByVal orgID As String, ByVal compDir As String, ByVal pwd As String) As String
            ' Synchronous call that waits for the service and returns its string reply; any fault
            ' is raised as an exception.
            Dim results() As Object = Me.Invoke("getEntrants", New Object() {orgID, compDir, pwd})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub getEntrantsAsync(ByVal orgID As String, ByVal compDir As String, ByVal pwd As String)
            Me.getEntrantsAsync(orgID, compDir, pwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same dispatch as getDataAsync, but with its own cached delegate, so the result reaches
        ''' getEntrantsCompleted and no other operation's event.
        ''' </summary>
        Public Overloads Sub getEntrantsAsync(ByVal orgID As String, ByVal compDir As String, ByVal pwd As String, ByVal userState As Object)
            If (Me.getEntrantsOperationCompleted Is Nothing) Then
                Me.getEntrantsOperationCompleted = AddressOf Me.OngetEntrantsOperationCompleted
            End If
            Me.InvokeAsync("getEntrants", New Object() {orgID, compDir, pwd}, Me.getEntrantsOperationCompleted, userState)
        End Sub
        
        Private Sub OngetEntrantsOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the finished getEntrants result is discarded.
            If (Not (Me.getEntrantsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getEntrantsCompleted(Me, New getEntrantsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Wrapped download request carrying the shared three arguments.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://photocompentries.net.webspaces/download", RequestNamespace:="http://photocompentries.net.webspaces", ResponseNamespace:="http://photocompentries.net.webspaces", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function download(ByVal orgID As String, ByVal compDir As String, ByVal pwd As String) As String
            ' The reply here is a string, unlike downloadImage, which returns decoded bytes.
            Dim results() As Object = Me.Invoke("download", New Object() {orgID, compDir, pwd})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub downloadAsync(ByVal orgID As String, ByVal compDir As String, ByVal pwd As String)
            Me.downloadAsync(orgID, compDir, pwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Queues the download request; the call is matched to its result only through userState.
        ''' </summary>
        Public Overloads Sub downloadAsync(ByVal orgID As String, ByVal compDir As String, ByVal pwd As String, ByVal userState As Object)
            If (Me.downloadOperationCompleted Is Nothing) Then
                Me.downloadOperationCompleted = AddressOf Me.OndownloadOperationCompleted
            End If
            Me.InvokeAsync("download", New Object() {orgID, compDir, pwd}, Me.downloadOperationCompleted, userState)
        End Sub
        
        Private Sub OndownloadOperationCompleted(ByVal arg As Object)
            ' The download result reaches callers only if they subscribed before the call
            ' completed.
            If (Not (Me.downloadCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent downloadCompleted(Me, New downloadCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Adds imageFileName as a fourth wrapped element after orgID, compDir and pwd.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://photocompentries.net.webspaces/deleteImage", RequestNamespace:="http://photocompentries.net.webspaces", ResponseNamespace:="http://photocompentries.net.webspaces", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function deleteImage(ByVal orgID As String, ByVal compDir As String, ByVal pwd As String, ByVal imageFileName As String) As String
            ' The argument order in the array must match the parameter order declared in the
            ' signature above.
            Dim results() As Object = Me.Invoke("deleteImage", New Object() {orgID, compDir, pwd, imageFileName})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub deleteImageAsync(ByVal orgID As String, ByVal compDir As String, ByVal pwd As String, ByVal imageFileName As String)
            Me.deleteImageAsync(orgID, compDir, pwd, imageFileName, Nothing)
        End Sub
        
        ''' <summary>
        ''' Queues deleteImage with the same four arguments as the synchronous form.
        ''' </summary>
        Public Overloads Sub deleteImageAsync(ByVal orgID As String, ByVal compDir As String, ByVal pwd As String, ByVal imageFileName As String, ByVal userState As Object)
            If (Me.deleteImageOperationCompleted Is Nothing) Then
                Me.deleteImageOperationCompleted = AddressOf Me.OndeleteImageOperationCompleted
            End If
            Me.InvokeAsync("deleteImage", New Object() {orgID, compDir, pwd, imageFileName}, Me.deleteImageOperationCompleted, userState)
        End Sub
        
        Private Sub OndeleteImageOperationCompleted(ByVal arg As Object)
            If (Not (Me.deleteImageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent deleteImageCompleted(Me, New deleteImageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Wrapped deletedEntrantsList request with the shared three arguments.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://photocompentries.net.webspaces/deletedEntrantsList", RequestNamespace:="http://photocompentries.net.webspaces", ResponseNamespace:="http://photocompentries.net.webspaces", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function deletedEntrantsList(ByVal orgID As String, ByVal compDir As String, ByVal pwd As String) As String
            Dim results() As Object = Me.Invoke("deletedEntrantsList", New Object() {orgID, compDir, pwd})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub deletedEntrantsListAsync(ByVal orgID As String, ByVal compDir As String, ByVal pwd As String)
            Me.deletedEntrantsListAsync(orgID, compDir, pwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Queues deletedEntrantsList; the reply string arrives in
        ''' deletedEntrantsListCompletedEventArgs.
        ''' </summary>
        Public Overloads Sub deletedEntrantsListAsync(ByVal orgID As String, ByVal compDir As String, ByVal pwd As String, ByVal userState As Object)
            If (Me.deletedEntrantsListOperationCompleted Is Nothing) Then
                Me.deletedEntrantsListOperationCompleted = AddressOf Me.OndeletedEntrantsListOperationCompleted
            End If
            Me.InvokeAsync("deletedEntrantsList", New Object() {orgID, compDir, pwd}, Me.deletedEntrantsListOperationCompleted, userState)
        End Sub
        
        Private Sub OndeletedEntrantsListOperationCompleted(ByVal arg As Object)
            ' Skips building the event args when no one listens.
            If (Not (Me.deletedEntrantsListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent deletedEntrantsListCompleted(Me, New deletedEntrantsListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' deleteImages is a Boolean, so it is serialized as an XML Schema boolean element rather
        ''' than as text chosen by the caller.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://photocompentries.net.webspaces/confirmDownload", RequestNamespace:="http://photocompentries.net.webspaces", ResponseNamespace:="http://photocompentries.net.webspaces", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function confirmDownload(ByVal orgID As String, ByVal compDir As String, ByVal pwd As String, ByVal deleteImages As Boolean) As String
            ' The Boolean is boxed into the Object array; Invoke serializes each entry by the
            ' declared type of its parameter.
            Dim results() As Object = Me.Invoke("confirmDownload", New Object() {orgID, compDir, pwd, deleteImages})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub confirmDownloadAsync(ByVal orgID As String, ByVal compDir As String, ByVal pwd As String, ByVal deleteImages As Boolean)
            Me.confirmDownloadAsync(orgID, compDir, pwd, deleteImages, Nothing)
        End Sub
        
        Public Overloads Sub confirmDownloadAsync(ByVal orgID As String, ByVal compDir As String, ByVal pwd As String, ByVal deleteImages As Boolean, ByVal userState As Object)
            If (Me.confirmDownloadOperationCompleted Is Nothing) Then
                Me.confirmDownloadOperationCompleted = AddressOf Me.OnconfirmDownloadOperationCompleted
            End If
            ' Queues confirmDownload with the Boolean flag included.
            Me.InvokeAsync("confirmDownload", New Object() {orgID, compDir, pwd, deleteImages}, Me.confirmDownloadOperationCompleted, userState)
        End Sub
        
        Private Sub OnconfirmDownloadOperationCompleted(ByVal arg As Object)
            If (Not (Me.confirmDownloadCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent confirmDownloadCompleted(Me, New confirmDownloadCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Wrapped removeImageFiles request with the shared three arguments.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://photocompentries.net.webspaces/removeImageFiles", RequestNamespace:="http://photocompentries.net.webspaces", ResponseNamespace:="http://photocompentries.net.webspaces", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function removeImageFiles(ByVal orgID As String, ByVal compDir As String, ByVal pwd As String) As String
            Dim results() As Object = Me.Invoke("removeImageFiles", New Object() {orgID, compDir, pwd})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub removeImageFilesAsync(ByVal orgID As String, ByVal compDir As String, ByVal pwd As String)
            Me.removeImageFilesAsync(orgID, compDir, pwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Queues removeImageFiles; completion is reported through removeImageFilesCompleted.
        ''' </summary>
        Public Overloads Sub removeImageFilesAsync(ByVal orgID As String, ByVal compDir As String, ByVal pwd As String, ByVal userState As Object)
            If (Me.removeImageFilesOperationCompleted Is Nothing) Then
                Me.removeImageFilesOperationCompleted = AddressOf Me.OnremoveImageFilesOperationCompleted
            End If
            Me.InvokeAsync("removeImageFiles", New Object() {orgID, compDir, pwd}, Me.removeImageFilesOperationCompleted, userState)
        End Sub
        
        Private Sub OnremoveImageFilesOperationCompleted(ByVal arg As Object)
            ' Without a handler the removeImageFiles outcome, including any error, goes unseen.
            If (Not (Me.removeImageFilesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent removeImageFilesCompleted(Me, New removeImageFilesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The return value is declared base64Binary, so the serializer decodes the base64 text of
        ''' the response element into a byte array; callers receive raw bytes, not a string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://photocompentries.net.webspaces/downloadImage", RequestNamespace:="http://photocompentries.net.webspaces", ResponseNamespace:="http://photocompentries.net.webspaces", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function downloadImage(ByVal orgID As String, ByVal compDir As String, ByVal pwd As String, ByVal imageFileName As String) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            Dim results() As Object = Me.Invoke("downloadImage", New Object() {orgID, compDir, pwd, imageFileName})
            ' The cast is to Byte(), matching the return type declared above.
            Return CType(results(0),Byte())
        End Function
        
        Public Overloads Sub downloadImageAsync(ByVal orgID As String, ByVal compDir As String, ByVal pwd As String, ByVal imageFileName As String)
            Me.downloadImageAsync(orgID, compDir, pwd, imageFileName, Nothing)
        End Sub
        
        ''' <summary>
        ''' Queues downloadImage; the decoded bytes arrive through downloadImageCompletedEventArgs.
        ''' </summary>
        Public Overloads Sub downloadImageAsync(ByVal orgID As String, ByVal compDir As String, ByVal pwd As String, ByVal imageFileName As String, ByVal userState As Object)
            If (Me.downloadImageOperationCompleted Is Nothing) Then
                Me.downloadImageOperationCompleted = AddressOf Me.OndownloadImageOperationCompleted
            End If
            Me.InvokeAsync("downloadImage", New Object() {orgID, compDir, pwd, imageFileName}, Me.downloadImageOperationCompleted, userState)
        End Sub
        
        Private Sub OndownloadImageOperationCompleted(ByVal arg As Object)
            ' Hands the byte result on only when a handler is attached.
            If (Not (Me.downloadImageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent downloadImageCompleted(Me, New downloadImageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Only orgID and name are sent; like getData, this operation needs neither compDir nor
        ''' pwd.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://photocompentries.net.webspaces/checkCompName", RequestNamespace:="http://photocompentries.net.webspaces", ResponseNamespace:="http://photocompentries.net.webspaces", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function checkCompName(ByVal orgID As String, ByVal name As String) As String
            Dim results() As Object = Me.Invoke("checkCompName", New Object() {orgID, name})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub checkCompNameAsync(ByVal orgID As String, ByVal name As String)
            Me.checkCompNameAsync(orgID, name, Nothing)
        End Sub
        
        ''' <summary>
        ''' Queues checkCompName with its two arguments.
        ''' </summary>
        Public Overloads Sub checkCompNameAsync(ByVal orgID As String, ByVal name As String, ByVal userState As Object)
            If (Me.checkCompNameOperationCompleted Is Nothing) Then
                Me.checkCompNameOperationCompleted = AddressOf Me.OncheckCompNameOperationCompleted
            End If
            Me.InvokeAsync("checkCompName", New Object() {orgID, name}, Me.checkCompNameOperationCompleted, userState)
        End Sub
        
        Private Sub OncheckCompNameOperationCompleted(ByVal arg As Object)
            ' Raises checkCompNameCompleted only when a handler is attached.
            If (Not (Me.checkCompNameCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent checkCompNameCompleted(Me, New checkCompNameCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Wrapped deleteComp request with the shared three arguments.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://photocompentries.net.webspaces/deleteComp", RequestNamespace:="http://photocompentries.net.webspaces", ResponseNamespace:="http://photocompentries.net.webspaces", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function deleteComp(ByVal orgID As String, ByVal compDir As String, ByVal pwd As String) As String
            Dim results() As Object = Me.Invoke("deleteComp", New Object() {orgID, compDir, pwd})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub deleteCompAsync(ByVal orgID As String, ByVal compDir As String, ByVal pwd As String)
            Me.deleteCompAsync(orgID, compDir, pwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Queues deleteComp; the reply string arrives in deleteCompCompletedEventArgs.
        ''' </summary>
        Public Overloads Sub deleteCompAsync(ByVal orgID As String, ByVal compDir As String, ByVal pwd As String, ByVal userState As Object)
            If (Me.deleteCompOperationCompleted Is Nothing) Then
                Me.deleteCompOperationCompleted = AddressOf Me.OndeleteCompOperationCompleted
            End If
            Me.InvokeAsync("deleteComp", New Object() {orgID, compDir, pwd}, Me.deleteCompOperationCompleted, userState)
        End Sub
        
        Private Sub OndeleteCompOperationCompleted(ByVal arg As Object)
            ' Without a handler the deleteComp reply is dropped.
            If (Not (Me.deleteCompCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent deleteCompCompleted(Me, New deleteCompCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' entID is the fourth wrapped element, after the shared three.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://photocompentries.net.webspaces/deleteEntrant", RequestNamespace:="http://photocompentries.net.webspaces", ResponseNamespace:="http://photocompentries.net.webspaces", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function deleteEntrant(ByVal orgID As String, ByVal compDir As String, ByVal pwd As String, ByVal entID As String) As String
            Dim results() As Object = Me.Invoke("deleteEntrant", New Object() {orgID, compDir, pwd, entID})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub deleteEntrantAsync(ByVal orgID As String, ByVal compDir As String, ByVal pwd As String, ByVal entID As String)
            Me.deleteEntrantAsync(orgID, compDir, pwd, entID, Nothing)
        End Sub
        
        ''' <summary>
        ''' Queues deleteEntrant with all four arguments.
        ''' </summary>
        Public Overloads Sub deleteEntrantAsync(ByVal orgID As String, ByVal compDir As String, ByVal pwd As String, ByVal entID As String, ByVal userState As Object)
            If (Me.deleteEntrantOperationCompleted Is Nothing) Then
                Me.deleteEntrantOperationCompleted = AddressOf Me.OndeleteEntrantOperationCompleted
            End If
            Me.InvokeAsync("deleteEntrant", New Object() {orgID, compDir, pwd, entID}, Me.deleteEntrantOperationCompleted, userState)
        End Sub
        
        Private Sub OndeleteEntrantOperationCompleted(ByVal arg As Object)
            ' Raises deleteEntrantCompleted only when a handler is attached.
            If (Not (Me.deleteEntrantCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent deleteEntrantCompleted(Me, New deleteEntrantCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Wrapped refreshCompetition request with the shared three arguments.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://photocompentries.net.webspaces/refreshCompetition", RequestNamespace:="http://photocompentries.net.webspaces", ResponseNamespace:="http://photocompentries.net.webspaces", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function refreshCompetition(ByVal orgID As String, ByVal compDir As String, ByVal pwd As String) As String
            Dim results() As Object = Me.Invoke("refreshCompetition", New Object() {orgID, compDir, pwd})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub refreshCompetitionAsync(ByVal orgID As String, ByVal compDir As String, ByVal pwd As String)
            Me.refreshCompetitionAsync(orgID, compDir, pwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Queues refreshCompetition; the result is routed through its own cached delegate.
        ''' </summary>
        Public Overloads Sub refreshCompetitionAsync(ByVal orgID As String, ByVal compDir As String, ByVal pwd As String, ByVal userState As Object)
            If (Me.refreshCompetitionOperationCompleted Is Nothing) Then
                Me.refreshCompetitionOperationCompleted = AddressOf Me.OnrefreshCompetitionOperationCompleted
            End If
            Me.InvokeAsync("refreshCompetition", New Object() {orgID, compDir, pwd}, Me.refreshCompetitionOperationCompleted, userState)
        End Sub
        
        Private Sub OnrefreshCompetitionOperationCompleted(ByVal arg As Object)
            ' Without a handler the refreshCompetition result is dropped.
            If (Not (Me.refreshCompetitionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent refreshCompetitionCompleted(Me, New refreshCompetitionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' tf is sent as a boolean element after pwd.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://photocompentries.net.webspaces/setTestMode", RequestNamespace:="http://photocompentries.net.webspaces", ResponseNamespace:="http://photocompentries.net.webspaces", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function setTestMode(ByVal orgID As String, ByVal compDir As String, ByVal pwd As String, ByVal tf As Boolean) As String
            Dim results() As Object = Me.Invoke("setTestMode", New Object() {orgID, compDir, pwd, tf})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub setTestModeAsync(ByVal orgID As String, ByVal compDir As String, ByVal pwd As String, ByVal tf As Boolean)
            Me.setTestModeAsync(orgID, compDir, pwd, tf, Nothing)
        End Sub
        
        ''' <summary>
        ''' Queues setTestMode, with tf boxed into the argument array.
        ''' </summary>
        Public Overloads Sub setTestModeAsync(ByVal orgID As String, ByVal compDir As String, ByVal pwd As String, ByVal tf As Boolean, ByVal userState As Object)
            If (Me.setTestModeOperationCompleted Is Nothing) Then
                Me.setTestModeOperationCompleted = AddressOf Me.OnsetTestModeOperationCompleted
            End If
            Me.InvokeAsync("setTestMode", New Object() {orgID, compDir, pwd, tf}, Me.setTestModeOperationCompleted, userState)
        End Sub
        
        Private Sub OnsetTestModeOperationCompleted(ByVal arg As Object)
            ' Raises setTestModeCompleted only when a handler is attached.
            If (Not (Me.setTestModeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent setTestModeCompleted(Me, New setTestModeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Wrapped clearEntrants request with the shared three arguments.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://photocompentries.net.webspaces/clearEntrants", RequestNamespace:="http://photocompentries.net.webspaces", ResponseNamespace:="http://photocompentries.net.webspaces", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function clearEntrants(ByVal orgID As String, ByVal compDir As String, ByVal pwd As String) As String
            Dim results() As Object = Me.Invoke("clearEntrants", New Object() {orgID, compDir, pwd})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub clearEntrantsAsync(ByVal orgID As String, ByVal compDir As String, ByVal pwd As String)
            Me.clearEntrantsAsync(orgID, compDir, pwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Queues clearEntrants; the reply arrives in clearEntrantsCompletedEventArgs.
        ''' </summary>
        Public Overloads Sub clearEntrantsAsync(ByVal orgID As String, ByVal compDir As String, ByVal pwd As String, ByVal userState As Object)
            If (Me.clearEntrantsOperationCompleted Is Nothing) Then
                Me.clearEntrantsOperationCompleted = AddressOf Me.OnclearEntrantsOperationCompleted
            End If
            Me.InvokeAsync("clearEntrants", New Object() {orgID, compDir, pwd}, Me.clearEntrantsOperationCompleted, userState)
        End Sub
        
        Private Sub OnclearEntrantsOperationCompleted(ByVal arg As Object)
            ' Without a handler the clearEntrants result is dropped.
            If (Not (Me.clearEntrantsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent clearEntrantsCompleted(Me, New clearEntrantsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Wrapped reloadEntrants request with the shared three arguments.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://photocompentries.net.webspaces/reloadEntrants", RequestNamespace:="http://photocompentries.net.webspaces", ResponseNamespace:="http://photocompentries.net.webspaces", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function reloadEntrants(ByVal orgID As String, ByVal compDir As String, ByVal pwd As String) As String
            Dim results() As Object = Me.Invoke("reloadEntrants", New Object() {orgID, compDir, pwd})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub reloadEntrantsAsync(ByVal orgID As String, ByVal compDir As String, ByVal pwd As String)
            Me.reloadEntrantsAsync(orgID, compDir, pwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Queues reloadEntrants through its own cached delegate.
        ''' </summary>
        Public Overloads Sub reloadEntrantsAsync(ByVal orgID As String, ByVal compDir As String, ByVal pwd As String, ByVal userState As Object)
            If (Me.reloadEntrantsOperationCompleted Is Nothing) Then
                Me.reloadEntrantsOperationCompleted = AddressOf Me.OnreloadEntrantsOperationCompleted
            End If
            Me.InvokeAsync("reloadEntrants", New Object() {orgID, compDir, pwd}, Me.reloadEntrantsOperationCompleted, userState)
        End Sub
        
        Private Sub OnreloadEntrantsOperationCompleted(ByVal arg As Object)
            ' Raises reloadEntrantsCompleted only when a handler is attached.
            If (Not (Me.reloadEntrantsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent reloadEntrantsCompleted(Me, New reloadEntrantsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' xml is sent as an ordinary string element, so the serializer escapes any markup in it
        ''' instead of embedding it as XML nodes.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://photocompentries.net.webspaces/replaceEntrants", RequestNamespace:="http://photocompentries.net.webspaces", ResponseNamespace:="http://photocompentries.net.webspaces", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function replaceEntrants(ByVal orgID As String, ByVal compDir As String, ByVal pwd As String, ByVal xml As String) As String
            Dim results() As Object = Me.Invoke("replaceEntrants", New Object() {orgID, compDir, pwd, xml})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub replaceEntrantsAsync(ByVal orgID As String, ByVal compDir As String, ByVal pwd As String, ByVal xml As String)
            Me.replaceEntrantsAsync(orgID, compDir, pwd, xml, Nothing)
        End Sub
        
        ''' <summary>
        ''' Queues replaceEntrants with the xml text as the fourth argument.
        ''' </summary>
        Public Overloads Sub replaceEntrantsAsync(ByVal orgID As String, ByVal compDir As String, ByVal pwd As String, ByVal xml As String, ByVal userState As Object)
            If (Me.replaceEntrantsOperationCompleted Is Nothing) Then
                Me.replaceEntrantsOperationCompleted = AddressOf Me.OnreplaceEntrantsOperationCompleted
            End If
            Me.InvokeAsync("replaceEntrants", New Object() {orgID, compDir, pwd, xml}, Me.replaceEntrantsOperationCompleted, userState)
        End Sub
        
        Private Sub OnreplaceEntrantsOperationCompleted(ByVal arg As Object)
            ' Without a handler the replaceEntrants reply is dropped.
            If (Not (Me.replaceEntrantsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent replaceEntrantsCompleted(Me, New replaceEntrantsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The largest request: after the shared three come themeName and then themeData, both as
        ''' string elements.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://photocompentries.net.webspaces/addUpdateTheme", RequestNamespace:="http://photocompentries.net.webspaces", ResponseNamespace:="http://photocompentries.net.webspaces", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function addUpdateTheme(ByVal orgID As String, ByVal compDir As String, ByVal pwd As String, ByVal themeName As String, ByVal themeData As String) As String
            Dim results() As Object = Me.Invoke("addUpdateTheme", New Object() {orgID, compDir, pwd, themeName, themeData})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub addUpdateThemeAsync(ByVal orgID As String, ByVal compDir As String, ByVal pwd As String, ByVal themeName As String, ByVal themeData As String)
            Me.addUpdateThemeAsync(orgID, compDir, pwd, themeName, themeData, Nothing)
        End Sub
        
        ''' <summary>
        ''' Queues addUpdateTheme with all five arguments, in the same order as the synchronous
        ''' form.
        ''' </summary>
        Public Overloads Sub addUpdateThemeAsync(ByVal orgID As String, ByVal compDir As String, ByVal pwd As String, ByVal themeName As String, ByVal themeData As String, ByVal userState As Object)
            If (Me.addUpdateThemeOperationCompleted Is Nothing) Then
                Me.addUpdateThemeOperationCompleted = AddressOf Me.OnaddUpdateThemeOperationCompleted
            End If
            Me.InvokeAsync("addUpdateTheme", New Object() {orgID, compDir, pwd, themeName, themeData}, Me.addUpdateThemeOperationCompleted, userState)
        End Sub
        
        Private Sub OnaddUpdateThemeOperationCompleted(ByVal arg As Object)
            ' Raises addUpdateThemeCompleted only when a handler is attached.
            If (Not (Me.addUpdateThemeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent addUpdateThemeCompleted(Me, New addUpdateThemeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Wrapped resetReview request with the shared three arguments.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://photocompentries.net.webspaces/resetReview", RequestNamespace:="http://photocompentries.net.webspaces", ResponseNamespace:="http://photocompentries.net.webspaces", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function resetReview(ByVal orgID As String, ByVal compDir As String, ByVal pwd As String) As String
            Dim results() As Object = Me.Invoke("resetReview", New Object() {orgID, compDir, pwd})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub resetReviewAsync(ByVal orgID As String, ByVal compDir As String, ByVal pwd As String)
            Me.resetReviewAsync(orgID, compDir, pwd, Nothing)
        End Sub
        
        ''' <summary>
        ''' Queues resetReview; the reply arrives in resetReviewCompletedEventArgs.
        ''' </summary>
        Public Overloads Sub resetReviewAsync(ByVal orgID As String, ByVal compDir As String, ByVal pwd As String, ByVal userState As Object)
            If (Me.resetReviewOperationCompleted Is Nothing) Then
                Me.resetReviewOperationCompleted = AddressOf Me.OnresetReviewOperationCompleted
            End If
            Me.InvokeAsync("resetReview", New Object() {orgID, compDir, pwd}, Me.resetReviewOperationCompleted, userState)
        End Sub
        
        Private Sub OnresetReviewOperationCompleted(ByVal arg As Object)
            ' Without a handler the resetReview result is dropped.
            If (Not (Me.resetReviewCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent resetReviewCompleted(Me, New resetReviewCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels the pending asynchronous call that was started with this same userState object;
        ''' the matching Completed event then reports the call as cancelled instead of carrying a
        ''' result.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Counts a URL as a local endpoint only when its host is localhost, in any letter case,
        ''' and its port is 1024 or higher. The constructor and the Url setter use the answer to
        ''' decide on default credentials.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A missing URL counts as not local instead of reaching the Uri constructor.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed string makes the Uri constructor throw UriFormatException,
            ' which propagates to the constructor or the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' For example, localhost on port 8080 gives 8080 >= 1024 and a host match, so the
            ' result is True. Localhost with no port uses the scheme default, 80 for http, so the
            ' result is False. A numeric loopback address fails the host comparison and also gives
            ' False.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
