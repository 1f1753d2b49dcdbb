' Turns a remote SOAP service into an ordinary class. Each remote operation gets a blocking method
' that sends its arguments and casts the first returned value, two asynchronous starters, and a
' private handler that turns the base class's completion data into a typed event. The
' SoapHttpClientProtocol base does the serialization and transport through Invoke and InvokeAsync,
' guided by the SOAP attribute on each blocking method. The constructor reads the endpoint from
' settings, and the shadowed Url and UseDefaultCredentials properties share one flag that decides
' whether moving off a local host switches default credentials back off. Asynchronous results
' arrive only through the events, so callers subscribe before starting a call and cancel it with
' CancelAsync using the same state object.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace au.edu.norritec.saltbush
    
    ''' <summary>
    ''' The binding attribute names the SOAP binding and namespace that every operation below
    ''' belongs to. The step-through attribute makes the debugger pass over these members instead of
    ''' stepping into them, and the designer category opens the class as code rather than as a
    ''' design surface.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.4016"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="HMS4WSSoap", [Namespace]:="http://tempuri.org/"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class HMS4WS
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each operation has one callback field like this. Its asynchronous method fills the field
        ''' on first use with a delegate to the matching On...OperationCompleted handler, and later
        ''' calls reuse that delegate. The base class invokes the delegate when the call finishes,
        ''' fails or is cancelled.
        ''' </summary>
        Private HelloWorldOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ReturnLatestNewsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ReturnLatestVersionNoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ReturnLatestVersionLinkOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ReturnLatestBGCFilesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ReturnLatestBGCFilesTestOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ReturnLatestPocketSyncFullLinkOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ReturnLatestPocketSyncUpdateLinkOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ReturnLatestPatchLinkOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AuthenticateUserOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ReturnLatestVersionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ReturnLicenceAvailablityOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ReturnLicenceFileOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ReturnLatestLicenceFilesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ReturnLatestLicenceFilesTestOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ReturnLicenceFileSpecifyNoDBsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ReturnLicenceFileTestOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ErrorSubmissionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Like every other cached callback above, this stays Nothing until its asynchronous method
        ''' runs for the first time on this instance.
        ''' </summary>
        Private CheckForUpdatedHMS4CoreLicenceOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only when the constructor itself switched on default credentials for a local
        ''' address. The UseDefaultCredentials setter and the non-local constructor path both make
        ''' it True. Once it is True, the Url setter never changes credentials again.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Sets the endpoint and then decides how default credentials are handled. For a local
        ''' address (localhost on port 1024 or above), credentials are switched on but marked as
        ''' automatic, so a later move to a remote address turns them off again. Any other address
        ''' is treated as an explicit choice.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' The address is read from application settings, so it can be changed in configuration
            ' without touching this code. The assignment goes through the shadowed Url setter
            ' below.
            Me.Url = My.MySettings.Default.SeltaLor_au_edu_norritec_saltbush_HMS4WS
            ' The configured value is parsed here as an absolute URI. A relative or malformed
            ' setting therefore raises UriFormatException and construction fails.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This goes through the shadowed setter, which also sets
                ' useDefaultCredentialsSetExplicitly to True as a side effect.
                Me.UseDefaultCredentials = true
                ' Must come after the line above: it clears the flag that the setter just raised,
                ' so the Url setter may later revoke these automatic credentials.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local starting address counts as a deliberate choice, so credentials stay
                ' as the caller leaves them whatever Url later becomes.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Hides the base Url so that an address change can also undo automatically enabled
        ''' credentials. Example: built with a localhost address on port 8080, credentials are on
        ''' and the flag is False. Assigning an address on another host meets all three tests below,
        ''' so credentials go off. Assigning localhost on port 9000 fails the third test and leaves
        ''' them on.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three must hold: the current address is local, credentials were turned on
                ' automatically rather than by a caller, and the new address is not local. AndAlso
                ' short-circuits, so the incoming value is parsed only when the first two tests
                ' pass.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the explicit flag stays False. Going
                    ' through the shadowed setter would record this as a caller's choice.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Stored only after the check, because the check compares the old base address
                ' with the incoming one. Swapping the order would compare the new address with
                ' itself.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Hides the base property so that any assignment by a caller, True or False, is recorded
        ''' as deliberate.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' From here on the Url setter's reset cannot apply to this instance, because its
                ' second test needs this flag to be False.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each Completed event fires at most once per finished asynchronous call of its operation,
        ''' and only when a handler is attached. Its args object carries the base class's Results,
        ''' Error, Cancelled and UserState values for that call.
        ''' </summary>
        Public Event HelloWorldCompleted As HelloWorldCompletedEventHandler
        
        Public Event ReturnLatestNewsCompleted As ReturnLatestNewsCompletedEventHandler
        
        Public Event ReturnLatestVersionNoCompleted As ReturnLatestVersionNoCompletedEventHandler
        
        Public Event ReturnLatestVersionLinkCompleted As ReturnLatestVersionLinkCompletedEventHandler
        
        Public Event ReturnLatestBGCFilesCompleted As ReturnLatestBGCFilesCompletedEventHandler
        
        Public Event ReturnLatestBGCFilesTestCompleted As ReturnLatestBGCFilesTestCompletedEventHandler
        
        Public Event ReturnLatestPocketSyncFullLinkCompleted As ReturnLatestPocketSyncFullLinkCompletedEventHandler
        
        Public Event ReturnLatestPocketSyncUpdateLinkCompleted As ReturnLatestPocketSyncUpdateLinkCompletedEventHandler
        
        Public Event ReturnLatestPatchLinkCompleted As ReturnLatestPatchLinkCompletedEventHandler
        
        Public Event AuthenticateUserCompleted As AuthenticateUserCompletedEventHandler
        
        Public Event ReturnLatestVersionCompleted As ReturnLatestVersionCompletedEventHandler
        
        Public Event ReturnLicenceAvailablityCompleted As ReturnLicenceAvailablityCompletedEventHandler
        
        Public Event ReturnLicenceFileCompleted As ReturnLicenceFileCompletedEventHandler
        
        Public Event ReturnLatestLicenceFilesCompleted As ReturnLatestLicenceFilesCompletedEventHandler
        
        Public Event ReturnLatestLicenceFilesTestCompleted As ReturnLatestLicenceFilesTestCompletedEventHandler
        
        Public Event ReturnLicenceFileSpecifyNoDBsCompleted As ReturnLicenceFileSpecifyNoDBsCompletedEventHandler
        
        Public Event ReturnLicenceFileTestCompleted As ReturnLicenceFileTestCompletedEventHandler
        
        Public Event ErrorSubmissionCompleted As ErrorSubmissionCompletedEventHandler
        
        Public Event CheckForUpdatedHMS4CoreLicenceCompleted As CheckForUpdatedHMS4CoreLicenceCompletedEventHandler
        
        ''' <summary>
        ''' The action and both namespaces must match what the service expects. Document/literal
        ''' with wrapped parameters puts all arguments inside one element named after the operation,
        ''' and the response value inside a matching wrapper.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/HelloWorld", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function HelloWorld() As String
            ' The argument array has zero length because this operation takes no parameters.
            ' Invoke finds the operation by this name, serializes the arguments, sends the request
            ' and returns the decoded output values. A SOAP fault from the server is thrown as
            ' SoapException instead of being returned.
            Dim results() As Object = Me.Invoke("HelloWorld", New Object(-1) {})
            ' The first element is the return value. If the response carries no value, it is
            ' Nothing and the caller receives Nothing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as the user state, so the completion event cannot tell this call apart
        ''' from other calls started the same way.
        ''' </summary>
        Public Overloads Sub HelloWorldAsync()
            Me.HelloWorldAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns without waiting for the response. userState travels with the call, comes back in
        ''' the event args, and is the key CancelAsync uses to find this particular call.
        ''' </summary>
        Public Overloads Sub HelloWorldAsync(ByVal userState As Object)
            ' The delegate is created only once per instance, on the first asynchronous call, and
            ' reused afterwards.
            If (Me.HelloWorldOperationCompleted Is Nothing) Then
                Me.HelloWorldOperationCompleted = AddressOf Me.OnHelloWorldOperationCompleted
            End If
            ' InvokeAsync returns at once. The base class later calls the cached delegate through
            ' the synchronization context captured at this point, so a call started on a UI thread
            ' raises its event on that thread.
            Me.InvokeAsync("HelloWorld", New Object(-1) {}, Me.HelloWorldOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the base class's InvokeCompletedEventArgs boxed as Object and re-raises the
        ''' data as the typed HelloWorldCompleted event.
        ''' </summary>
        Private Sub OnHelloWorldOperationCompleted(ByVal arg As Object)
            ' HelloWorldCompletedEvent is the hidden backing field that Visual Basic creates for
            ' the event. It is Nothing when no handler is attached, and then the result is dropped
            ' without building an args object.
            If (Not (Me.HelloWorldCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands this callback an InvokeCompletedEventArgs, so the cast matches
                ' what the base class passes for calls started above.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results holds the decoded return values. When Error is set or Cancelled is True,
                ' the Results array cannot be relied on.
                RaiseEvent HelloWorldCompleted(Me, New HelloWorldCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The base64Binary data type on the return value tells the XML serializer to decode the
        ''' element's base64 text into a Byte array, so the bytes need no further decoding here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ReturnLatestNews", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReturnLatestNews() As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' No arguments are sent, which is why the array is created with an upper bound of -1,
            ' giving zero elements.
            Dim results() As Object = Me.Invoke("ReturnLatestNews", New Object(-1) {})
            ' If the response omits the value, the array comes back as Nothing, so callers should
            ' test for Nothing before reading its length.
            Return CType(results(0),Byte())
        End Function
        
        ''' <summary>
        ''' Shorthand that passes Nothing as the state. Calls started this way share that state and
        ''' cannot be singled out by it.
        ''' </summary>
        Public Overloads Sub ReturnLatestNewsAsync()
            Me.ReturnLatestNewsAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Same pattern as the blocking ReturnLatestNews, but the Byte array arrives later inside
        ''' the event args instead of being returned.
        ''' </summary>
        Public Overloads Sub ReturnLatestNewsAsync(ByVal userState As Object)
            If (Me.ReturnLatestNewsOperationCompleted Is Nothing) Then
                Me.ReturnLatestNewsOperationCompleted = AddressOf Me.OnReturnLatestNewsOperationCompleted
            End If
            ' The empty argument array must stay in step with the blocking method's, since both
            ' describe the same operation.
            Me.InvokeAsync("ReturnLatestNews", New Object(-1) {}, Me.ReturnLatestNewsOperationCompleted, userState)
        End Sub
        
        Private Sub OnReturnLatestNewsOperationCompleted(ByVal arg As Object)
            ' Without subscribers the finished call's data is discarded here.
            If (Not (Me.ReturnLatestNewsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The args object is built from the four completion values in a fixed order:
                ' results, error, cancelled flag, then user state.
                RaiseEvent ReturnLatestNewsCompleted(Me, New ReturnLatestNewsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes one string and returns one string. The request wraps ProductCode in an element
        ''' named after the parameter.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ReturnLatestVersionNo", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReturnLatestVersionNo(ByVal ProductCode As String) As String
            ' Arguments are matched to parameters by position, so this array's order must follow
            ' the method signature.
            Dim results() As Object = Me.Invoke("ReturnLatestVersionNo", New Object() {ProductCode})
            ' The string is returned as received; this method does not parse or validate it.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards ProductCode with a Nothing state to the full overload.
        ''' </summary>
        Public Overloads Sub ReturnLatestVersionNoAsync(ByVal ProductCode As String)
            Me.ReturnLatestVersionNoAsync(ProductCode, Nothing)
        End Sub
        
        ''' <summary>
        ''' ProductCode is captured into the argument array at call time, so a later change to the
        ''' caller's variable does not alter the request.
        ''' </summary>
        Public Overloads Sub ReturnLatestVersionNoAsync(ByVal ProductCode As String, ByVal userState As Object)
            If (Me.ReturnLatestVersionNoOperationCompleted Is Nothing) Then
                Me.ReturnLatestVersionNoOperationCompleted = AddressOf Me.OnReturnLatestVersionNoOperationCompleted
            End If
            ' Uses the same operation name as the blocking call, so the base class finds the same
            ' SOAP attribute for the request.
            Me.InvokeAsync("ReturnLatestVersionNo", New Object() {ProductCode}, Me.ReturnLatestVersionNoOperationCompleted, userState)
        End Sub
        
        Private Sub OnReturnLatestVersionNoOperationCompleted(ByVal arg As Object)
            ' The check and raise happen on the context captured when the call started.
            If (Not (Me.ReturnLatestVersionNoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A failed call still raises this event, with the exception in the error slot,
                ' rather than throwing from here.
                RaiseEvent ReturnLatestVersionNoCompleted(Me, New ReturnLatestVersionNoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Two string inputs: the product code comes first and the file name second, in both the
        ''' signature and the request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ReturnLatestVersionLink", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReturnLatestVersionLink(ByVal ProductCode As String, ByVal UpdateFileName As String) As String
            ' Swapping ProductCode and UpdateFileName here would send each value under the other
            ' parameter's name.
            Dim results() As Object = Me.Invoke("ReturnLatestVersionLink", New Object() {ProductCode, UpdateFileName})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Convenience overload that supplies Nothing as the state.
        ''' </summary>
        Public Overloads Sub ReturnLatestVersionLinkAsync(ByVal ProductCode As String, ByVal UpdateFileName As String)
            Me.ReturnLatestVersionLinkAsync(ProductCode, UpdateFileName, Nothing)
        End Sub
        
        ''' <summary>
        ''' Mirrors the blocking call's two arguments, followed by the optional state object.
        ''' </summary>
        Public Overloads Sub ReturnLatestVersionLinkAsync(ByVal ProductCode As String, ByVal UpdateFileName As String, ByVal userState As Object)
            If (Me.ReturnLatestVersionLinkOperationCompleted Is Nothing) Then
                Me.ReturnLatestVersionLinkOperationCompleted = AddressOf Me.OnReturnLatestVersionLinkOperationCompleted
            End If
            ' Same two-element array as the blocking method; keep both in step if parameters
            ' change.
            Me.InvokeAsync("ReturnLatestVersionLink", New Object() {ProductCode, UpdateFileName}, Me.ReturnLatestVersionLinkOperationCompleted, userState)
        End Sub
        
        Private Sub OnReturnLatestVersionLinkOperationCompleted(ByVal arg As Object)
            ' Nothing is raised when there are no subscribers, so a caller must attach a handler
            ' before starting the call to see the link.
            If (Not (Me.ReturnLatestVersionLinkCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ReturnLatestVersionLinkCompleted(Me, New ReturnLatestVersionLinkCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The Date argument is boxed into the array and written as an XML dateTime value, and the
        ''' reply is decoded from base64 into bytes.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ReturnLatestBGCFiles", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReturnLatestBGCFiles(ByVal LocalDate As Date) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' LocalDate is a value type, so it is boxed when placed in the Object array.
            Dim results() As Object = Me.Invoke("ReturnLatestBGCFiles", New Object() {LocalDate})
            ' As with the other byte results, Nothing comes back if the response has no value.
            Return CType(results(0),Byte())
        End Function
        
        ''' <summary>
        ''' Shorthand that passes Nothing as the state.
        ''' </summary>
        Public Overloads Sub ReturnLatestBGCFilesAsync(ByVal LocalDate As Date)
            Me.ReturnLatestBGCFilesAsync(LocalDate, Nothing)
        End Sub
        
        ''' <summary>
        ''' The date is boxed into the argument array immediately, so the call uses the value passed
        ''' at this moment.
        ''' </summary>
        Public Overloads Sub ReturnLatestBGCFilesAsync(ByVal LocalDate As Date, ByVal userState As Object)
            If (Me.ReturnLatestBGCFilesOperationCompleted Is Nothing) Then
                Me.ReturnLatestBGCFilesOperationCompleted = AddressOf Me.OnReturnLatestBGCFilesOperationCompleted
            End If
            Me.InvokeAsync("ReturnLatestBGCFiles", New Object() {LocalDate}, Me.ReturnLatestBGCFilesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Re-raises the finished byte download as the typed event.
        ''' </summary>
        Private Sub OnReturnLatestBGCFilesOperationCompleted(ByVal arg As Object)
            If (Not (Me.ReturnLatestBGCFilesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A cancelled call still reaches this line when handlers are attached, with the
                ' cancelled flag set.
                RaiseEvent ReturnLatestBGCFilesCompleted(Me, New ReturnLatestBGCFilesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same date argument as ReturnLatestBGCFiles but returns a String instead of
        ''' bytes.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ReturnLatestBGCFilesTest", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReturnLatestBGCFilesTest(ByVal LocalDate As Date) As String
            ' Same one-element date array as ReturnLatestBGCFiles; only the operation name and the
            ' result type differ.
            Dim results() As Object = Me.Invoke("ReturnLatestBGCFilesTest", New Object() {LocalDate})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as the state.
        ''' </summary>
        Public Overloads Sub ReturnLatestBGCFilesTestAsync(ByVal LocalDate As Date)
            Me.ReturnLatestBGCFilesTestAsync(LocalDate, Nothing)
        End Sub
        
        ''' <summary>
        ''' The asynchronous form of the String-returning date operation.
        ''' </summary>
        Public Overloads Sub ReturnLatestBGCFilesTestAsync(ByVal LocalDate As Date, ByVal userState As Object)
            If (Me.ReturnLatestBGCFilesTestOperationCompleted Is Nothing) Then
                Me.ReturnLatestBGCFilesTestOperationCompleted = AddressOf Me.OnReturnLatestBGCFilesTestOperationCompleted
            End If
            Me.InvokeAsync("ReturnLatestBGCFilesTest", New Object() {LocalDate}, Me.ReturnLatestBGCFilesTestOperationCompleted, userState)
        End Sub
        
        Private Sub OnReturnLatestBGCFilesTestOperationCompleted(ByVal arg As Object)
            ' Drops the result when nobody listens.
            If (Not (Me.ReturnLatestBGCFilesTestCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ReturnLatestBGCFilesTestCompleted(Me, New ReturnLatestBGCFilesTestCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' One string in, one string out. Version is sent under its own parameter name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ReturnLatestPocketSyncFullLink", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReturnLatestPocketSyncFullLink(ByVal Version As String) As String
            ' The single Version value is the only element of the request array.
            Dim results() As Object = Me.Invoke("ReturnLatestPocketSyncFullLink", New Object() {Version})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards Version with a Nothing state.
        ''' </summary>
        Public Overloads Sub ReturnLatestPocketSyncFullLinkAsync(ByVal Version As String)
            Me.ReturnLatestPocketSyncFullLinkAsync(Version, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the full-link request without blocking; the link arrives later in the event args.
        ''' </summary>
        Public Overloads Sub ReturnLatestPocketSyncFullLinkAsync(ByVal Version As String, ByVal userState As Object)
            If (Me.ReturnLatestPocketSyncFullLinkOperationCompleted Is Nothing) Then
                Me.ReturnLatestPocketSyncFullLinkOperationCompleted = AddressOf Me.OnReturnLatestPocketSyncFullLinkOperationCompleted
            End If
            Me.InvokeAsync("ReturnLatestPocketSyncFullLink", New Object() {Version}, Me.ReturnLatestPocketSyncFullLinkOperationCompleted, userState)
        End Sub
        
        Private Sub OnReturnLatestPocketSyncFullLinkOperationCompleted(ByVal arg As Object)
            ' Raises the event only when a handler is attached.
            If (Not (Me.ReturnLatestPocketSyncFullLinkCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ReturnLatestPocketSyncFullLinkCompleted(Me, New ReturnLatestPocketSyncFullLinkCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same signature as ReturnLatestPocketSyncFullLink; only the operation name and SOAP
        ''' action differ.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ReturnLatestPocketSyncUpdateLink", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReturnLatestPocketSyncUpdateLink(ByVal Version As String) As String
            ' Differs from the full-link call only in the operation name passed to Invoke.
            Dim results() As Object = Me.Invoke("ReturnLatestPocketSyncUpdateLink", New Object() {Version})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards Version with a Nothing state.
        ''' </summary>
        Public Overloads Sub ReturnLatestPocketSyncUpdateLinkAsync(ByVal Version As String)
            Me.ReturnLatestPocketSyncUpdateLinkAsync(Version, Nothing)
        End Sub
        
        ''' <summary>
        ''' The asynchronous form of the update-link request.
        ''' </summary>
        Public Overloads Sub ReturnLatestPocketSyncUpdateLinkAsync(ByVal Version As String, ByVal userState As Object)
            If (Me.ReturnLatestPocketSyncUpdateLinkOperationCompleted Is Nothing) Then
                Me.ReturnLatestPocketSyncUpdateLinkOperationCompleted = AddressOf Me.OnReturnLatestPocketSyncUpdateLinkOperationCompleted
            End If
            Me.InvokeAsync("ReturnLatestPocketSyncUpdateLink", New Object() {Version}, Me.ReturnLatestPocketSyncUpdateLinkOperationCompleted, userState)
        End Sub
        
        Private Sub OnReturnLatestPocketSyncUpdateLinkOperationCompleted(ByVal arg As Object)
            ' Raises the event only when a handler is attached.
            If (Not (Me.ReturnLatestPocketSyncUpdateLinkCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ReturnLatestPocketSyncUpdateLinkCompleted(Me, New ReturnLatestPocketSyncUpdateLinkCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The parameter is lower-case patchname, and the request element is named exactly that, so
        ''' the server must expect the same spelling.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ReturnLatestPatchLink", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReturnLatestPatchLink(ByVal patchname As String) As String
            ' The single patchname value is placed in a one-element array.
            Dim results() As Object = Me.Invoke("ReturnLatestPatchLink", New Object() {patchname})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards patchname with a Nothing state.
        ''' </summary>
        Public Overloads Sub ReturnLatestPatchLinkAsync(ByVal patchname As String)
            Me.ReturnLatestPatchLinkAsync(patchname, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the patch-link request without blocking.
        ''' </summary>
        Public Overloads Sub ReturnLatestPatchLinkAsync(ByVal patchname As String, ByVal userState As Object)
            If (Me.ReturnLatestPatchLinkOperationCompleted Is Nothing) Then
                Me.ReturnLatestPatchLinkOperationCompleted = AddressOf Me.OnReturnLatestPatchLinkOperationCompleted
            End If
            Me.InvokeAsync("ReturnLatestPatchLink", New Object() {patchname}, Me.ReturnLatestPatchLinkOperationCompleted, userState)
        End Sub
        
        Private Sub OnReturnLatestPatchLinkOperationCompleted(ByVal arg As Object)
            ' Raises the event only when a handler is attached.
            If (Not (Me.ReturnLatestPatchLinkCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ReturnLatestPatchLinkCompleted(Me, New ReturnLatestPatchLinkCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends two strings and returns a Boolean decoded from the response.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/AuthenticateUser", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AuthenticateUser(ByVal ProductCode As String, ByVal CRN As String) As Boolean
            ' ProductCode comes before CRN; the order must match the signature.
            Dim results() As Object = Me.Invoke("AuthenticateUser", New Object() {ProductCode, CRN})
            ' If the response value were missing, the Visual Basic conversion of Nothing to
            ' Boolean yields False, so a missing value reads as False rather than throwing.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Shorthand with a Nothing state.
        ''' </summary>
        Public Overloads Sub AuthenticateUserAsync(ByVal ProductCode As String, ByVal CRN As String)
            Me.AuthenticateUserAsync(ProductCode, CRN, Nothing)
        End Sub
        
        ''' <summary>
        ''' The Boolean outcome is delivered only through AuthenticateUserCompleted.
        ''' </summary>
        Public Overloads Sub AuthenticateUserAsync(ByVal ProductCode As String, ByVal CRN As String, ByVal userState As Object)
            If (Me.AuthenticateUserOperationCompleted Is Nothing) Then
                Me.AuthenticateUserOperationCompleted = AddressOf Me.OnAuthenticateUserOperationCompleted
            End If
            ' Two-element array in the same order as the blocking call.
            Me.InvokeAsync("AuthenticateUser", New Object() {ProductCode, CRN}, Me.AuthenticateUserOperationCompleted, userState)
        End Sub
        
        Private Sub OnAuthenticateUserOperationCompleted(ByVal arg As Object)
            ' Raises the event only when a handler is attached.
            If (Not (Me.AuthenticateUserCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AuthenticateUserCompleted(Me, New AuthenticateUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Two strings in, bytes out; the base64Binary type decodes the reply into a Byte array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ReturnLatestVersion", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReturnLatestVersion(ByVal ProductCode As String, ByVal FileName As String) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' ProductCode first, FileName second, matching the signature.
            Dim results() As Object = Me.Invoke("ReturnLatestVersion", New Object() {ProductCode, FileName})
            Return CType(results(0),Byte())
        End Function
        
        ''' <summary>
        ''' Forwards both strings with a Nothing state.
        ''' </summary>
        Public Overloads Sub ReturnLatestVersionAsync(ByVal ProductCode As String, ByVal FileName As String)
            Me.ReturnLatestVersionAsync(ProductCode, FileName, Nothing)
        End Sub
        
        ''' <summary>
        ''' The byte result arrives later through ReturnLatestVersionCompleted.
        ''' </summary>
        Public Overloads Sub ReturnLatestVersionAsync(ByVal ProductCode As String, ByVal FileName As String, ByVal userState As Object)
            If (Me.ReturnLatestVersionOperationCompleted Is Nothing) Then
                Me.ReturnLatestVersionOperationCompleted = AddressOf Me.OnReturnLatestVersionOperationCompleted
            End If
            Me.InvokeAsync("ReturnLatestVersion", New Object() {ProductCode, FileName}, Me.ReturnLatestVersionOperationCompleted, userState)
        End Sub
        
        Private Sub OnReturnLatestVersionOperationCompleted(ByVal arg As Object)
            ' Raises the event only when a handler is attached.
            If (Not (Me.ReturnLatestVersionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ReturnLatestVersionCompleted(Me, New ReturnLatestVersionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Three string inputs and a string result. The operation name is spelled as it stands, and
        ''' it must match the server's spelling for the call to be routed.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ReturnLicenceAvailablity", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReturnLicenceAvailablity(ByVal ProductCode As String, ByVal CRN As String, ByVal CompName As String) As String
            ' Three-element array: product code, CRN, then computer name.
            Dim results() As Object = Me.Invoke("ReturnLicenceAvailablity", New Object() {ProductCode, CRN, CompName})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards all three strings with a Nothing state.
        ''' </summary>
        Public Overloads Sub ReturnLicenceAvailablityAsync(ByVal ProductCode As String, ByVal CRN As String, ByVal CompName As String)
            Me.ReturnLicenceAvailablityAsync(ProductCode, CRN, CompName, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the availability check without blocking.
        ''' </summary>
        Public Overloads Sub ReturnLicenceAvailablityAsync(ByVal ProductCode As String, ByVal CRN As String, ByVal CompName As String, ByVal userState As Object)
            If (Me.ReturnLicenceAvailablityOperationCompleted Is Nothing) Then
                Me.ReturnLicenceAvailablityOperationCompleted = AddressOf Me.OnReturnLicenceAvailablityOperationCompleted
            End If
            Me.InvokeAsync("ReturnLicenceAvailablity", New Object() {ProductCode, CRN, CompName}, Me.ReturnLicenceAvailablityOperationCompleted, userState)
        End Sub
        
        Private Sub OnReturnLicenceAvailablityOperationCompleted(ByVal arg As Object)
            ' Raises the event only when a handler is attached.
            If (Not (Me.ReturnLicenceAvailablityCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ReturnLicenceAvailablityCompleted(Me, New ReturnLicenceAvailablityCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes nine inputs, eight strings followed by the Integer ExtraTrialDays, and returns
        ''' bytes. Each value is written under its parameter name, in signature order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ReturnLicenceFile", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReturnLicenceFile(ByVal ProductCode As String, ByVal CRN As String, ByVal UsersName As String, ByVal Version As String, ByVal PCName As String, ByVal IPAddress As String, ByVal HDDCode As String, ByVal Message As String, ByVal ExtraTrialDays As Integer) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' Nine elements in signature order. ExtraTrialDays is boxed as an Integer and
            ' serialized as an XML int, so a value outside the Integer range cannot be passed.
            Dim results() As Object = Me.Invoke("ReturnLicenceFile", New Object() {ProductCode, CRN, UsersName, Version, PCName, IPAddress, HDDCode, Message, ExtraTrialDays})
            ' Nothing if the response has no value; otherwise the bytes decoded from base64.
            Return CType(results(0),Byte())
        End Function
        
        ''' <summary>
        ''' Forwards the nine values with a Nothing state.
        ''' </summary>
        Public Overloads Sub ReturnLicenceFileAsync(ByVal ProductCode As String, ByVal CRN As String, ByVal UsersName As String, ByVal Version As String, ByVal PCName As String, ByVal IPAddress As String, ByVal HDDCode As String, ByVal Message As String, ByVal ExtraTrialDays As Integer)
            Me.ReturnLicenceFileAsync(ProductCode, CRN, UsersName, Version, PCName, IPAddress, HDDCode, Message, ExtraTrialDays, Nothing)
        End Sub
        
        ''' <summary>
        ''' The state object is the tenth argument here and is not sent to the server.
        ''' </summary>
        Public Overloads Sub ReturnLicenceFileAsync(ByVal ProductCode As String, ByVal CRN As String, ByVal UsersName As String, ByVal Version As String, ByVal PCName As String, ByVal IPAddress As String, ByVal HDDCode As String, ByVal Message As String, ByVal ExtraTrialDays As Integer, ByVal userState As Object)
            If (Me.ReturnLicenceFileOperationCompleted Is Nothing) Then
                Me.ReturnLicenceFileOperationCompleted = AddressOf Me.OnReturnLicenceFileOperationCompleted
            End If
            ' Same nine-element array as the blocking call; userState stays on the client side.
            Me.InvokeAsync("ReturnLicenceFile", New Object() {ProductCode, CRN, UsersName, Version, PCName, IPAddress, HDDCode, Message, ExtraTrialDays}, Me.ReturnLicenceFileOperationCompleted, userState)
        End Sub
        
        Private Sub OnReturnLicenceFileOperationCompleted(ByVal arg As Object)
            ' Raises the event only when a handler is attached.
            If (Not (Me.ReturnLicenceFileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ReturnLicenceFileCompleted(Me, New ReturnLicenceFileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Six strings starting with CRN and no product code, returning bytes.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ReturnLatestLicenceFiles", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReturnLatestLicenceFiles(ByVal CRN As String, ByVal UsersName As String, ByVal Version As String, ByVal PCName As String, ByVal IPAddress As String, ByVal HDDCode As String) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' The order CRN, UsersName, Version, PCName, IPAddress, HDDCode must match the
            ' signature.
            Dim results() As Object = Me.Invoke("ReturnLatestLicenceFiles", New Object() {CRN, UsersName, Version, PCName, IPAddress, HDDCode})
            Return CType(results(0),Byte())
        End Function
        
        ''' <summary>
        ''' Forwards the six strings with a Nothing state.
        ''' </summary>
        Public Overloads Sub ReturnLatestLicenceFilesAsync(ByVal CRN As String, ByVal UsersName As String, ByVal Version As String, ByVal PCName As String, ByVal IPAddress As String, ByVal HDDCode As String)
            Me.ReturnLatestLicenceFilesAsync(CRN, UsersName, Version, PCName, IPAddress, HDDCode, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the six-argument request without blocking.
        ''' </summary>
        Public Overloads Sub ReturnLatestLicenceFilesAsync(ByVal CRN As String, ByVal UsersName As String, ByVal Version As String, ByVal PCName As String, ByVal IPAddress As String, ByVal HDDCode As String, ByVal userState As Object)
            If (Me.ReturnLatestLicenceFilesOperationCompleted Is Nothing) Then
                Me.ReturnLatestLicenceFilesOperationCompleted = AddressOf Me.OnReturnLatestLicenceFilesOperationCompleted
            End If
            Me.InvokeAsync("ReturnLatestLicenceFiles", New Object() {CRN, UsersName, Version, PCName, IPAddress, HDDCode}, Me.ReturnLatestLicenceFilesOperationCompleted, userState)
        End Sub
        
        Private Sub OnReturnLatestLicenceFilesOperationCompleted(ByVal arg As Object)
            ' Raises the event only when a handler is attached.
            If (Not (Me.ReturnLatestLicenceFilesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ReturnLatestLicenceFilesCompleted(Me, New ReturnLatestLicenceFilesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same six inputs as ReturnLatestLicenceFiles, but the result is a String instead of
        ''' bytes.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ReturnLatestLicenceFilesTest", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReturnLatestLicenceFilesTest(ByVal CRN As String, ByVal UsersName As String, ByVal Version As String, ByVal PCName As String, ByVal IPAddress As String, ByVal HDDCode As String) As String
            ' The argument array is identical to ReturnLatestLicenceFiles; only the operation name
            ' differs.
            Dim results() As Object = Me.Invoke("ReturnLatestLicenceFilesTest", New Object() {CRN, UsersName, Version, PCName, IPAddress, HDDCode})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards the six strings with a Nothing state.
        ''' </summary>
        Public Overloads Sub ReturnLatestLicenceFilesTestAsync(ByVal CRN As String, ByVal UsersName As String, ByVal Version As String, ByVal PCName As String, ByVal IPAddress As String, ByVal HDDCode As String)
            Me.ReturnLatestLicenceFilesTestAsync(CRN, UsersName, Version, PCName, IPAddress, HDDCode, Nothing)
        End Sub
        
        ''' <summary>
        ''' The asynchronous form of the string-returning variant.
        ''' </summary>
        Public Overloads Sub ReturnLatestLicenceFilesTestAsync(ByVal CRN As String, ByVal UsersName As String, ByVal Version As String, ByVal PCName As String, ByVal IPAddress As String, ByVal HDDCode As String, ByVal userState As Object)
            If (Me.ReturnLatestLicenceFilesTestOperationCompleted Is Nothing) Then
                Me.ReturnLatestLicenceFilesTestOperationCompleted = AddressOf Me.OnReturnLatestLicenceFilesTestOperationCompleted
            End If
            Me.InvokeAsync("ReturnLatestLicenceFilesTest", New Object() {CRN, UsersName, Version, PCName, IPAddress, HDDCode}, Me.ReturnLatestLicenceFilesTestOperationCompleted, userState)
        End Sub
        
        Private Sub OnReturnLatestLicenceFilesTestOperationCompleted(ByVal arg As Object)
            ' Raises the event only when a handler is attached.
            If (Not (Me.ReturnLatestLicenceFilesTestCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ReturnLatestLicenceFilesTestCompleted(Me, New ReturnLatestLicenceFilesTestCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same as ReturnLicenceFile with one more Integer, NoDBs, placed last, giving ten inputs
        ''' and a byte result.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ReturnLicenceFileSpecifyNoDBs", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReturnLicenceFileSpecifyNoDBs(ByVal ProductCode As String, ByVal CRN As String, ByVal UsersName As String, ByVal Version As String, ByVal PCName As String, ByVal IPAddress As String, ByVal HDDCode As String, ByVal Message As String, ByVal ExtraTrialDays As Integer, ByVal NoDBs As Integer) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' Ten elements: the nine ReturnLicenceFile values in the same order, then NoDBs.
            Dim results() As Object = Me.Invoke("ReturnLicenceFileSpecifyNoDBs", New Object() {ProductCode, CRN, UsersName, Version, PCName, IPAddress, HDDCode, Message, ExtraTrialDays, NoDBs})
            Return CType(results(0),Byte())
        End Function
        
        ''' <summary>
        ''' Forwards the ten values with a Nothing state.
        ''' </summary>
        Public Overloads Sub ReturnLicenceFileSpecifyNoDBsAsync(ByVal ProductCode As String, ByVal CRN As String, ByVal UsersName As String, ByVal Version As String, ByVal PCName As String, ByVal IPAddress As String, ByVal HDDCode As String, ByVal Message As String, ByVal ExtraTrialDays As Integer, ByVal NoDBs As Integer)
            Me.ReturnLicenceFileSpecifyNoDBsAsync(ProductCode, CRN, UsersName, Version, PCName, IPAddress, HDDCode, Message, ExtraTrialDays, NoDBs, Nothing)
        End Sub
        
        ''' <summary>
        ''' The state object is the eleventh argument and is not transmitted.
        ''' </summary>
        Public Overloads Sub ReturnLicenceFileSpecifyNoDBsAsync(ByVal ProductCode As String, ByVal CRN As String, ByVal UsersName As String, ByVal Version As String, ByVal PCName As String, ByVal IPAddress As String, ByVal HDDCode As String, ByVal Message As String, ByVal ExtraTrialDays As Integer, ByVal NoDBs As Integer, ByVal userState As Object)
            If (Me.ReturnLicenceFileSpecifyNoDBsOperationCompleted Is Nothing) Then
                Me.ReturnLicenceFileSpecifyNoDBsOperationCompleted = AddressOf Me.OnReturnLicenceFileSpecifyNoDBsOperationCompleted
            End If
            ' Keep this array identical to the blocking call's if a parameter is added or
            ' reordered.
            Me.InvokeAsync("ReturnLicenceFileSpecifyNoDBs", New Object() {ProductCode, CRN, UsersName, Version, PCName, IPAddress, HDDCode, Message, ExtraTrialDays, NoDBs}, Me.ReturnLicenceFileSpecifyNoDBsOperationCompleted, userState)
        End Sub
        
        Private Sub OnReturnLicenceFileSpecifyNoDBsOperationCompleted(ByVal arg As Object)
            ' Raises the event only when a handler is attached.
            If (Not (Me.ReturnLicenceFileSpecifyNoDBsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ReturnLicenceFileSpecifyNoDBsCompleted(Me, New ReturnLicenceFileSpecifyNoDBsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same nine inputs as ReturnLicenceFile, but the result is a String rather than bytes.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ReturnLicenceFileTest", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReturnLicenceFileTest(ByVal ProductCode As String, ByVal CRN As String, ByVal UsersName As String, ByVal Version As String, ByVal PCName As String, ByVal IPAddress As String, ByVal HDDCode As String, ByVal Message As String, ByVal ExtraTrialDays As Integer) As String
            ' Nine elements, matching ReturnLicenceFile in the same order.
            Dim results() As Object = Me.Invoke("ReturnLicenceFileTest", New Object() {ProductCode, CRN, UsersName, Version, PCName, IPAddress, HDDCode, Message, ExtraTrialDays})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards the nine values with a Nothing state.
        ''' </summary>
        Public Overloads Sub ReturnLicenceFileTestAsync(ByVal ProductCode As String, ByVal CRN As String, ByVal UsersName As String, ByVal Version As String, ByVal PCName As String, ByVal IPAddress As String, ByVal HDDCode As String, ByVal Message As String, ByVal ExtraTrialDays As Integer)
            Me.ReturnLicenceFileTestAsync(ProductCode, CRN, UsersName, Version, PCName, IPAddress, HDDCode, Message, ExtraTrialDays, Nothing)
        End Sub
        
        ''' <summary>
        ''' The asynchronous form of the string-returning licence call.
        ''' </summary>
        Public Overloads Sub ReturnLicenceFileTestAsync(ByVal ProductCode As String, ByVal CRN As String, ByVal UsersName As String, ByVal Version As String, ByVal PCName As String, ByVal IPAddress As String, ByVal HDDCode As String, ByVal Message As String, ByVal ExtraTrialDays As Integer, ByVal userState As Object)
            If (Me.ReturnLicenceFileTestOperationCompleted Is Nothing) Then
                Me.ReturnLicenceFileTestOperationCompleted = AddressOf Me.OnReturnLicenceFileTestOperationCompleted
            End If
            Me.InvokeAsync("ReturnLicenceFileTest", New Object() {ProductCode, CRN, UsersName, Version, PCName, IPAddress, HDDCode, Message, ExtraTrialDays}, Me.ReturnLicenceFileTestOperationCompleted, userState)
        End Sub
        
        Private Sub OnReturnLicenceFileTestOperationCompleted(ByVal arg As Object)
            ' Raises the event only when a handler is attached.
            If (Not (Me.ReturnLicenceFileTestCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ReturnLicenceFileTestCompleted(Me, New ReturnLicenceFileTestCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Both inputs are strings, so ex must already be text; an Exception object would have to
        ''' be converted by the caller before sending. Returns a Boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ErrorSubmission", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ErrorSubmission(ByVal CRN As String, ByVal ex As String) As Boolean
            ' CRN comes first and ex second, matching the signature.
            Dim results() As Object = Me.Invoke("ErrorSubmission", New Object() {CRN, ex})
            ' As with AuthenticateUser, a missing value converts to False.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards both strings with a Nothing state.
        ''' </summary>
        Public Overloads Sub ErrorSubmissionAsync(ByVal CRN As String, ByVal ex As String)
            Me.ErrorSubmissionAsync(CRN, ex, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the submission without blocking; the Boolean outcome arrives with
        ''' ErrorSubmissionCompleted.
        ''' </summary>
        Public Overloads Sub ErrorSubmissionAsync(ByVal CRN As String, ByVal ex As String, ByVal userState As Object)
            If (Me.ErrorSubmissionOperationCompleted Is Nothing) Then
                Me.ErrorSubmissionOperationCompleted = AddressOf Me.OnErrorSubmissionOperationCompleted
            End If
            Me.InvokeAsync("ErrorSubmission", New Object() {CRN, ex}, Me.ErrorSubmissionOperationCompleted, userState)
        End Sub
        
        Private Sub OnErrorSubmissionOperationCompleted(ByVal arg As Object)
            ' Raises the event only when a handler is attached.
            If (Not (Me.ErrorSubmissionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ErrorSubmissionCompleted(Me, New ErrorSubmissionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends a CRN and a Date and returns a Boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CheckForUpdatedHMS4CoreLicence", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckForUpdatedHMS4CoreLicence(ByVal CRN As String, ByVal CurrentExpDate As Date) As Boolean
            ' The Date is boxed into the array and written as an XML dateTime value after the CRN
            ' string.
            Dim results() As Object = Me.Invoke("CheckForUpdatedHMS4CoreLicence", New Object() {CRN, CurrentExpDate})
            ' A missing value converts to False.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards both values with a Nothing state.
        ''' </summary>
        Public Overloads Sub CheckForUpdatedHMS4CoreLicenceAsync(ByVal CRN As String, ByVal CurrentExpDate As Date)
            Me.CheckForUpdatedHMS4CoreLicenceAsync(CRN, CurrentExpDate, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the check without blocking; the answer arrives through
        ''' CheckForUpdatedHMS4CoreLicenceCompleted.
        ''' </summary>
        Public Overloads Sub CheckForUpdatedHMS4CoreLicenceAsync(ByVal CRN As String, ByVal CurrentExpDate As Date, ByVal userState As Object)
            If (Me.CheckForUpdatedHMS4CoreLicenceOperationCompleted Is Nothing) Then
                Me.CheckForUpdatedHMS4CoreLicenceOperationCompleted = AddressOf Me.OnCheckForUpdatedHMS4CoreLicenceOperationCompleted
            End If
            Me.InvokeAsync("CheckForUpdatedHMS4CoreLicence", New Object() {CRN, CurrentExpDate}, Me.CheckForUpdatedHMS4CoreLicenceOperationCompleted, userState)
        End Sub
        
        Private Sub OnCheckForUpdatedHMS4CoreLicenceOperationCompleted(ByVal arg As Object)
            ' Raises the event only when a handler is attached, and, like the other handlers, runs
            ' on the context captured when the call started.
            If (Not (Me.CheckForUpdatedHMS4CoreLicenceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CheckForUpdatedHMS4CoreLicenceCompleted(Me, New CheckForUpdatedHMS4CoreLicenceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the base class, which looks up the pending call started with this same
        ''' userState object and aborts it. Concurrent calls that must be cancelled separately
        ''' therefore need distinct state objects.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Treats an address as local only when its host is localhost, compared without regard to
        ''' case, and its port is 1024 or above. Example: localhost on port 8080 gives True;
        ''' localhost on default port 80 gives False, and so does a numeric loopback host, because
        ''' its host text is not localhost.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' An absent address counts as non-local and skips parsing.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed address throws UriFormatException, which propagates to the
            ' constructor or Url setter that called this.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' With no explicit port, Uri reports the scheme's default port, 80 for http or 443 for
            ' https, so both fall below the 1024 bound and return False.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
