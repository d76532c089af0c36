' A SOAP client proxy for seven web-service operations, each taking no parameters and returning
' one string. Each operation can be called synchronously through Invoke, or asynchronously through
' InvokeAsync, which ends by raising a completion event. In the async path, a public method caches
' a SendOrPostCallback, the base class runs the request and posts that callback, and a private
' handler turns the InvokeCompletedEventArgs into the operation's own event. Url and
' UseDefaultCredentials shadow the base properties and share a flag recording whether credentials
' were chosen by a caller or implied by a localhost endpoint.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.velnemex.www
    
    ''' <summary>
    ''' The binding name and namespace tie these operations to one WSDL binding for the SOAP
    ''' runtime, and DebuggerStepThrough makes the debugger step over these methods instead of into
    ''' them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="gExploreSoap", [Namespace]:="http://www.velnemex.com/webservices/")>  _
    Public Class gExplore
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each of the seven callback fields starts as Nothing and is filled on the first async
        ''' call of its operation, so later calls reuse one delegate instance.
        ''' </summary>
        Private GetCurrentVersionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetHelpAndSupportURLOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetReleaseNotesURLOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetKindleHelpURLOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFaceBookURLOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetgExploreDownloadURLOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetContactUsURLOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False means UseDefaultCredentials is on only because the endpoint is a localhost service
        ''' on port 1024 or higher. True means a caller set it, or the constructor found a non-local
        ''' endpoint, and Url changes then leave credentials alone.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' The endpoint comes from StringResolver.DecodeString and goes through the shadowed
            ' Url setter. The flag is still False here, and the setter only clears credentials
            ' when the old base URL was already local.
            Me.Url = StringResolver.DecodeString(-1514379837)
            ' A URL such as one on localhost at port 8080 counts as local, so default credentials
            ' are turned on.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' This must come after the previous line, because the UseDefaultCredentials setter
                ' has just set the flag to True. Resetting it marks the credentials as implied, so
                ' a later move to a remote Url can turn them off again.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local endpoint the flag is pinned to True, so no later Url change
                ' affects credentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Credentials are cleared only when three things hold: the current URL is local,
                ' the credentials were implied, and the new value is not local. AndAlso
                ' short-circuits, so the new value is parsed only when the first two hold. For
                ' example, moving from localhost:8080 to a remote host while the flag is False
                ' turns UseDefaultCredentials off.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writing to MyBase skips the shadowed setter, so the flag stays False and the
                    ' change still counts as implied.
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
                MyBase.UseDefaultCredentials = value
                ' Any assignment by a caller, including False, marks credentials as explicit and
                ' keeps them fixed across later Url changes.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each event fires once per completed async call of its operation, whether it succeeded,
        ''' failed or was cancelled.
        ''' </summary>
        Public Event GetCurrentVersionCompleted As GetCurrentVersionCompletedEventHandler
        
        Public Event GetHelpAndSupportURLCompleted As GetHelpAndSupportURLCompletedEventHandler
        
        Public Event GetReleaseNotesURLCompleted As GetReleaseNotesURLCompletedEventHandler
        
        Public Event GetKindleHelpURLCompleted As GetKindleHelpURLCompletedEventHandler
        
        Public Event GetFaceBookURLCompleted As GetFaceBookURLCompletedEventHandler
        
        Public Event GetgExploreDownloadURLCompleted As GetgExploreDownloadURLCompletedEventHandler
        
        Public Event GetContactUsURLCompleted As GetContactUsURLCompletedEventHandler
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.velnemex.com/webservices/GetCurrentVersion", RequestNamespace:="http://www.velnemex.com/webservices/", ResponseNamespace:="http://www.velnemex.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCurrentVersion() As String
            ' New Object(-1) {} is a zero-length argument array, since the operation takes no
            ' parameters. Invoke blocks until the response arrives and throws on a SOAP fault or a
            ' transport error.
            Dim results() As Object = Me.Invoke("GetCurrentVersion", New Object(-1) {})
            ' The wrapped response has a single element, the string return value, at index 0.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetCurrentVersionAsync()
            Me.GetCurrentVersionAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetCurrentVersionAsync(ByVal userState As Object)
            If (Me.GetCurrentVersionOperationCompleted Is Nothing) Then
                ' The delegate is created only once, so every call of this operation reuses the
                ' same callback.
                Me.GetCurrentVersionOperationCompleted = AddressOf Me.OnGetCurrentVersionOperationCompleted
            End If
            ' InvokeAsync returns at once. The base class runs the request and later posts the
            ' cached callback, with an InvokeCompletedEventArgs describing the outcome.
            Me.InvokeAsync("GetCurrentVersion", New Object(-1) {}, Me.GetCurrentVersionOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCurrentVersionOperationCompleted(ByVal arg As Object)
            ' GetCurrentVersionCompletedEvent is the hidden delegate field Visual Basic creates
            ' for the event. Checking it skips building event args when no handler is attached.
            If (Not (Me.GetCurrentVersionCompletedEvent) Is Nothing) Then
                ' The base class hands this callback an InvokeCompletedEventArgs boxed as Object,
                ' so the cast recovers the results, error, cancellation flag and user state.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive the same userState object that was passed to the async call,
                ' which lets them match each response to its request.
                RaiseEvent GetCurrentVersionCompleted(Me, New GetCurrentVersionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.velnemex.com/webservices/GetHelpAndSupportURL", RequestNamespace:="http://www.velnemex.com/webservices/", ResponseNamespace:="http://www.velnemex.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetHelpAndSupportURL() As String
            ' The name passed to Invoke must equal this method's own name, because the base class
            ' uses it to find the method's SOAP metadata. Renaming one without the other breaks
            ' the call.
            Dim results() As Object = Me.Invoke("GetHelpAndSupportURL", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetHelpAndSupportURLAsync()
            ' This overload starts the call with Nothing as its user state.
            Me.GetHelpAndSupportURLAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetHelpAndSupportURLAsync(ByVal userState As Object)
            If (Me.GetHelpAndSupportURLOperationCompleted Is Nothing) Then
                Me.GetHelpAndSupportURLOperationCompleted = AddressOf Me.OnGetHelpAndSupportURLOperationCompleted
            End If
            ' As with Invoke, the name given to InvokeAsync must match the synchronous method,
            ' whose attribute supplies the SOAP action and namespaces.
            Me.InvokeAsync("GetHelpAndSupportURL", New Object(-1) {}, Me.GetHelpAndSupportURLOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetHelpAndSupportURLOperationCompleted(ByVal arg As Object)
            ' The callback is posted through the synchronization context captured when the call
            ' started. A call started on a UI thread therefore raises this event on that thread.
            If (Not (Me.GetHelpAndSupportURLCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetHelpAndSupportURLCompleted(Me, New GetHelpAndSupportURLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.velnemex.com/webservices/GetReleaseNotesURL", RequestNamespace:="http://www.velnemex.com/webservices/", ResponseNamespace:="http://www.velnemex.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetReleaseNotesURL() As String
            Dim results() As Object = Me.Invoke("GetReleaseNotesURL", New Object(-1) {})
            ' If the response carries no value, results(0) is Nothing and CType returns Nothing,
            ' so callers must handle a Nothing URL.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetReleaseNotesURLAsync()
            Me.GetReleaseNotesURLAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetReleaseNotesURLAsync(ByVal userState As Object)
            If (Me.GetReleaseNotesURLOperationCompleted Is Nothing) Then
                Me.GetReleaseNotesURLOperationCompleted = AddressOf Me.OnGetReleaseNotesURLOperationCompleted
            End If
            ' Several calls may be in flight at once, and each keeps its own userState for
            ' matching and cancelling.
            Me.InvokeAsync("GetReleaseNotesURL", New Object(-1) {}, Me.GetReleaseNotesURLOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetReleaseNotesURLOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetReleaseNotesURLCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are passed on unchanged, so a failed call still raises the
                ' event instead of throwing here.
                RaiseEvent GetReleaseNotesURLCompleted(Me, New GetReleaseNotesURLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.velnemex.com/webservices/GetKindleHelpURL", RequestNamespace:="http://www.velnemex.com/webservices/", ResponseNamespace:="http://www.velnemex.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetKindleHelpURL() As String
            Dim results() As Object = Me.Invoke("GetKindleHelpURL", New Object(-1) {})
            ' A type mismatch in results(0) would make CType throw InvalidCastException in the
            ' caller's thread.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetKindleHelpURLAsync()
            Me.GetKindleHelpURLAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetKindleHelpURLAsync(ByVal userState As Object)
            If (Me.GetKindleHelpURLOperationCompleted Is Nothing) Then
                Me.GetKindleHelpURLOperationCompleted = AddressOf Me.OnGetKindleHelpURLOperationCompleted
            End If
            ' The cached callback is shared, so concurrent calls of this operation all finish
            ' through the same handler.
            Me.InvokeAsync("GetKindleHelpURL", New Object(-1) {}, Me.GetKindleHelpURLOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetKindleHelpURLOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetKindleHelpURLCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' An event with no subscribers still completes the request, but its outcome,
                ' including any error, is dropped.
                RaiseEvent GetKindleHelpURLCompleted(Me, New GetKindleHelpURLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.velnemex.com/webservices/GetFaceBookURL", RequestNamespace:="http://www.velnemex.com/webservices/", ResponseNamespace:="http://www.velnemex.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFaceBookURL() As String
            Dim results() As Object = Me.Invoke("GetFaceBookURL", New Object(-1) {})
            ' Like the other synchronous methods, this blocks the calling thread for the whole
            ' network round trip.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetFaceBookURLAsync()
            Me.GetFaceBookURLAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetFaceBookURLAsync(ByVal userState As Object)
            If (Me.GetFaceBookURLOperationCompleted Is Nothing) Then
                Me.GetFaceBookURLOperationCompleted = AddressOf Me.OnGetFaceBookURLOperationCompleted
            End If
            ' Completion is reported only through GetFaceBookURLCompleted, so subscribe before
            ' calling to avoid missing the result.
            Me.InvokeAsync("GetFaceBookURL", New Object(-1) {}, Me.GetFaceBookURLOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFaceBookURLOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFaceBookURLCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Each raise builds new event args, so no state is shared between completions.
                RaiseEvent GetFaceBookURLCompleted(Me, New GetFaceBookURLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.velnemex.com/webservices/GetgExploreDownloadURL", RequestNamespace:="http://www.velnemex.com/webservices/", ResponseNamespace:="http://www.velnemex.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetgExploreDownloadURL() As String
            Dim results() As Object = Me.Invoke("GetgExploreDownloadURL", New Object(-1) {})
            ' An empty string and Nothing reach the caller as different values.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetgExploreDownloadURLAsync()
            Me.GetgExploreDownloadURLAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetgExploreDownloadURLAsync(ByVal userState As Object)
            If (Me.GetgExploreDownloadURLOperationCompleted Is Nothing) Then
                Me.GetgExploreDownloadURLOperationCompleted = AddressOf Me.OnGetgExploreDownloadURLOperationCompleted
            End If
            ' Passing userState through lets one handler tell apart several outstanding
            ' download-URL requests.
            Me.InvokeAsync("GetgExploreDownloadURL", New Object(-1) {}, Me.GetgExploreDownloadURLOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetgExploreDownloadURLOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetgExploreDownloadURLCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The cast assumes the callback is only ever invoked by InvokeAsync, which is the
                ' only place this delegate is handed out.
                RaiseEvent GetgExploreDownloadURLCompleted(Me, New GetgExploreDownloadURLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.velnemex.com/webservices/GetContactUsURL", RequestNamespace:="http://www.velnemex.com/webservices/", ResponseNamespace:="http://www.velnemex.com/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetContactUsURL() As String
            Dim results() As Object = Me.Invoke("GetContactUsURL", New Object(-1) {})
            ' Like every synchronous operation here, a fault or transport error surfaces as an
            ' exception from Invoke.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetContactUsURLAsync()
            Me.GetContactUsURLAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetContactUsURLAsync(ByVal userState As Object)
            If (Me.GetContactUsURLOperationCompleted Is Nothing) Then
                Me.GetContactUsURLOperationCompleted = AddressOf Me.OnGetContactUsURLOperationCompleted
            End If
            ' The last operation follows the same lazy-callback and InvokeAsync pattern as the six
            ' before it.
            Me.InvokeAsync("GetContactUsURL", New Object(-1) {}, Me.GetContactUsURLOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetContactUsURLOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetContactUsURLCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler runs only after the base class finishes, so it never overlaps the
                ' request itself.
                RaiseEvent GetContactUsURLCompleted(Me, New GetContactUsURLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The base class cancels the pending call whose userState is this same object. Calls
        ''' started with the parameterless overloads carry Nothing as their state.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A Nothing or empty URL is treated as not local, which also lets the Url setter
            ' handle a base URL that has not been set yet.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' New Uri throws UriFormatException for a relative or malformed URL, so such a value
            ' reaching this check makes the caller throw.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Only a localhost host, compared ignoring case, on port 1024 or higher counts as
            ' local. For example, localhost:8080 gives True. Plain localhost uses the default HTTP
            ' port 80, which is below 1024, so it gives False.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
