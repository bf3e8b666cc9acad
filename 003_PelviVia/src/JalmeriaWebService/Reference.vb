' Wraps a SOAP web service in a client proxy. KV3WSHub sends each of its four operations in one of
' two ways: synchronously through Invoke, returning the first element of the result array cast to
' the declared type, or asynchronously through InvokeAsync. In the async case a private callback
' wraps the outcome in an operation-specific AsyncCompletedEventArgs subclass and raises the
' matching Completed event. PatternCategory, Pattern and MachineConditionerLaneType are plain
' property holders that the XML serializer fills from responses. The constructor reads the
' endpoint from application settings and turns on default credentials for a localhost endpoint,
' and the shadowed Url and UseDefaultCredentials properties track whether that choice is still
' automatic so a later move away from localhost can undo it.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace JalmeriaWebService
    
    ''' <summary>
    ''' The proxy gets its HTTP transport, timeout, credential and cancellation handling from
    ''' SoapHttpClientProtocol; the binding attribute ties the SOAP actions declared on the methods
    ''' below to one named binding.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="KV3WSHubSoap", [Namespace]:="http://www.jalmeria.net/")>  _
    Public Class KV3WSHub
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' These four callback delegates start as Nothing and are created on the first async call
        ''' of their operation, so later calls reuse the same SendOrPostCallback instead of building
        ''' a new delegate each time.
        ''' </summary>
        Private PatternCategoriesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private PatternsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetPatternDetailsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetPatternBRADATIXFileOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only while the constructor's automatic localhost credential choice still stands;
        ''' any assignment through the shadowed UseDefaultCredentials, or a non-local starting URL,
        ''' sets it to true, and the Url setter then never touches credentials again.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' This goes through the shadowed Url setter; the base URL is still Nothing here, so
            ' IsLocalFileSystemWebService returns false for the old value and no credential change
            ' happens before the new URL is stored.
            Me.Url = Global.PelviVia.My.MySettings.Default.PelviVia_net_jalmeria_www_KV3WSHub
            ' For example, a localhost address on port 8080 passes (8080 is at least 1024 and the
            ' host matches ignoring case), so default credentials are switched on.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Assigning through Me runs the shadowed setter, which marks the choice explicit;
                ' the next line must come after it to mark the choice as automatic again, or a
                ' later Url change could never switch credentials back off.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' With a non-local endpoint the credential setting is treated as the caller's, so
                ' the Url setter will leave it alone.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Default credentials are switched off only when three conditions all hold: the current
        ''' URL is local, the choice is still automatic, and the new URL is not local. Moving from a
        ''' localhost port-8080 address to a remote host clears them, while moving between two
        ''' localhost addresses keeps them.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' The old URL is tested before the assignment below replaces it; reversing the
                ' order would compare the new URL with itself. Both calls parse their argument as
                ' a Uri, so a malformed or relative non-empty string throws here before anything
                ' is stored.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Setting the base property directly leaves the explicit flag false, so moving
                    ' back to localhost later does not switch credentials on again.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any caller assignment, even one repeating the current value, marks the choice explicit
        ''' and stops the Url setter from overriding it.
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
        
        ''' <summary>
        ''' Each of these events is raised only from its operation's async callback, and only when
        ''' at least one handler is attached.
        ''' </summary>
        Public Event PatternCategoriesCompleted As PatternCategoriesCompletedEventHandler
        
        Public Event PatternsCompleted As PatternsCompletedEventHandler
        
        Public Event GetPatternDetailsCompleted As GetPatternDetailsCompletedEventHandler
        
        Public Event GetPatternBRADATIXFileCompleted As GetPatternBRADATIXFileCompletedEventHandler
        
        ''' <summary>
        ''' Calls the parameterless operation and blocks until the response arrives; a SOAP fault or
        ''' transport error surfaces as an exception from Invoke rather than a return value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.jalmeria.net/PatternCategories", RequestNamespace:="http://www.jalmeria.net/", ResponseNamespace:="http://www.jalmeria.net/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PatternCategories() As PatternCategory()
            ' New Object(-1) {} is a zero-length array (upper bound -1), which tells Invoke the
            ' request carries no parameters.
            Dim results() As Object = Me.Invoke("PatternCategories", New Object(-1) {})
            ' The response's return value sits at index 0 of the results array; the cast fails if
            ' the server returns something other than an array of PatternCategory.
            Return CType(results(0),PatternCategory())
        End Function
        
        Public Overloads Sub PatternCategoriesAsync()
            Me.PatternCategoriesAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' The userState object is handed back in the completion event and is also the key
        ''' CancelAsync uses, so callers running overlapping requests should pass distinct objects.
        ''' </summary>
        Public Overloads Sub PatternCategoriesAsync(ByVal userState As Object)
            If (Me.PatternCategoriesOperationCompleted Is Nothing) Then
                Me.PatternCategoriesOperationCompleted = AddressOf Me.OnPatternCategoriesOperationCompleted
            End If
            ' Returns at once; the cached callback runs when the request finishes, through the
            ' AsyncOperation machinery of the base class, which posts to the synchronization
            ' context that was current when the call started.
            Me.InvokeAsync("PatternCategories", New Object(-1) {}, Me.PatternCategoriesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' PatternCategoriesCompletedEvent is the hidden backing field Visual Basic creates for the
        ''' event; checking it for Nothing skips building event arguments when no one listens.
        ''' Errors and cancellation are passed along, not thrown, so a failed call only surfaces
        ''' when a handler reads Result.
        ''' </summary>
        Private Sub OnPatternCategoriesOperationCompleted(ByVal arg As Object)
            If (Not (Me.PatternCategoriesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent PatternCategoriesCompleted(Me, New PatternCategoriesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The category id is the single request parameter; with the wrapped parameter style its
        ''' element name comes from the method's parameter name, so renaming the parameter changes
        ''' the message.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.jalmeria.net/Patterns", RequestNamespace:="http://www.jalmeria.net/", ResponseNamespace:="http://www.jalmeria.net/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Patterns(ByVal PatternCategoryID As Integer) As Pattern()
            ' The integer is boxed into a one-element array whose order must match the method's
            ' parameter list.
            Dim results() As Object = Me.Invoke("Patterns", New Object() {PatternCategoryID})
            Return CType(results(0),Pattern())
        End Function
        
        ''' <summary>
        ''' Delegates to the two-argument overload with a Nothing user state, which leaves no
        ''' distinct key for CancelAsync.
        ''' </summary>
        Public Overloads Sub PatternsAsync(ByVal PatternCategoryID As Integer)
            Me.PatternsAsync(PatternCategoryID, Nothing)
        End Sub
        
        ''' <summary>
        ''' Follows the same lazy-delegate and InvokeAsync pattern as PatternCategoriesAsync, with
        ''' the category id as the only argument.
        ''' </summary>
        Public Overloads Sub PatternsAsync(ByVal PatternCategoryID As Integer, ByVal userState As Object)
            If (Me.PatternsOperationCompleted Is Nothing) Then
                Me.PatternsOperationCompleted = AddressOf Me.OnPatternsOperationCompleted
            End If
            Me.InvokeAsync("Patterns", New Object() {PatternCategoryID}, Me.PatternsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The arg parameter is typed Object to fit SendOrPostCallback; the cast below assumes the
        ''' base class always passes InvokeCompletedEventArgs.
        ''' </summary>
        Private Sub OnPatternsOperationCompleted(ByVal arg As Object)
            If (Not (Me.PatternsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent PatternsCompleted(Me, New PatternsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike Patterns, this returns a single Pattern rather than an array, so the cast at
        ''' index 0 targets Pattern itself.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.jalmeria.net/GetPatternDetails", RequestNamespace:="http://www.jalmeria.net/", ResponseNamespace:="http://www.jalmeria.net/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPatternDetails(ByVal PatternID As Integer) As Pattern
            Dim results() As Object = Me.Invoke("GetPatternDetails", New Object() {PatternID})
            Return CType(results(0),Pattern)
        End Function
        
        ''' <summary>
        ''' Convenience overload with no user state.
        ''' </summary>
        Public Overloads Sub GetPatternDetailsAsync(ByVal PatternID As Integer)
            Me.GetPatternDetailsAsync(PatternID, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily creates the callback, then starts the request with the pattern id as the only
        ''' argument.
        ''' </summary>
        Public Overloads Sub GetPatternDetailsAsync(ByVal PatternID As Integer, ByVal userState As Object)
            If (Me.GetPatternDetailsOperationCompleted Is Nothing) Then
                Me.GetPatternDetailsOperationCompleted = AddressOf Me.OnGetPatternDetailsOperationCompleted
            End If
            Me.InvokeAsync("GetPatternDetails", New Object() {PatternID}, Me.GetPatternDetailsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetPatternDetailsCompleted with the raw results array; the typed Pattern is only
        ''' extracted when the handler reads Result.
        ''' </summary>
        Private Sub OnGetPatternDetailsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPatternDetailsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetPatternDetailsCompleted(Me, New GetPatternDetailsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The result comes back as a string rather than a structured type; CType on a Nothing
        ''' result yields Nothing rather than throwing.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.jalmeria.net/GetPatternBRADATIXFile", RequestNamespace:="http://www.jalmeria.net/", ResponseNamespace:="http://www.jalmeria.net/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPatternBRADATIXFile(ByVal PatternID As Integer) As String
            Dim results() As Object = Me.Invoke("GetPatternBRADATIXFile", New Object() {PatternID})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as the user state to the full overload.
        ''' </summary>
        Public Overloads Sub GetPatternBRADATIXFileAsync(ByVal PatternID As Integer)
            Me.GetPatternBRADATIXFileAsync(PatternID, Nothing)
        End Sub
        
        Public Overloads Sub GetPatternBRADATIXFileAsync(ByVal PatternID As Integer, ByVal userState As Object)
            If (Me.GetPatternBRADATIXFileOperationCompleted Is Nothing) Then
                Me.GetPatternBRADATIXFileOperationCompleted = AddressOf Me.OnGetPatternBRADATIXFileOperationCompleted
            End If
            ' The pattern id is sent as the only argument, and GetPatternBRADATIXFileCompleted reports
            ' the outcome.
            Me.InvokeAsync("GetPatternBRADATIXFile", New Object() {PatternID}, Me.GetPatternBRADATIXFileOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The same guarded raise as the other callbacks, producing
        ''' GetPatternBRADATIXFileCompletedEventArgs.
        ''' </summary>
        Private Sub OnGetPatternBRADATIXFileOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPatternBRADATIXFileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetPatternBRADATIXFileCompleted(Me, New GetPatternBRADATIXFileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the base class. A pending call started with the same userState object then
        ''' completes with Cancelled set to True, and reading Result on those event arguments
        ''' throws.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Despite its name, this tests the host and port only: the result is true when the host
        ''' equals localhost, ignoring case, and the port is 1024 or higher. Nothing, or the
        ''' String.Empty instance, returns false before any parsing.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' The System.Uri constructor throws UriFormatException for relative or malformed text,
            ' and that exception propagates to the constructor and the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' A localhost address without an explicit port gets the scheme default, for example 80
            ' for http, which fails the port test, so only explicit high ports count.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' The XML serializer creates this type through its implicit public parameterless constructor
    ''' and fills each public read/write property from the response element of the same name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.jalmeria.net/")>  _
    Public Class PatternCategory
        
        Private idField As Integer
        
        Private orderNoField As Integer
        
        Private nameField As String
        
        Private groupLogoFileField As String
        
        ''' <summary>
        ''' Values are stored as received; no property here validates or normalises its input.
        ''' </summary>
        Public Property ID() As Integer
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        Public Property OrderNo() As Integer
            Get
                Return Me.orderNoField
            End Get
            Set
                Me.orderNoField = value
            End Set
        End Property
        
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
        
        Public Property GroupLogoFile() As String
            Get
                Return Me.groupLogoFileField
            End Get
            Set
                Me.groupLogoFileField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds the details of one pattern as the service returns them; GetPatternDetails yields one
    ''' instance and Patterns an array of them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.jalmeria.net/")>  _
    Public Class Pattern
        
        Private idField As Integer
        
        Private nameField As String
        
        Private bradaTixFileNameField As String
        
        Private pDFFileNameField As String
        
        Private excelFileNameField As String
        
        Private wordFileNameField As String
        
        Private notesField As String
        
        Private oilPerBoardField As Integer
        
        ''' <summary>
        ''' Byte fields hold 0 to 255; a response value outside that range makes deserialization
        ''' fail instead of being clipped.
        ''' </summary>
        Private forwardDistanceField As Byte
        
        Private reverseDistanceField As Byte
        
        Private authorField As String
        
        Private statusField As Byte
        
        Private logoFileField As String
        
        Private numberOfDownloadsField As Integer
        
        Private ratioField As Double
        
        ''' <summary>
        ''' Array fields stay Nothing unless the response supplies the corresponding element, so
        ''' callers should check before iterating.
        ''' </summary>
        Private machineConditionerLaneTypesField() As MachineConditionerLaneType
        
        Private groupsField() As Integer
        
        Private totalOilField As Double
        
        Private forwardOilField As Double
        
        Private reverseOilField As Double
        
        Private firstGroupNameField As String
        
        Private dropBrushField As Byte
        
        ''' <summary>
        ''' Identifier passed to GetPatternDetails and GetPatternBRADATIXFile.
        ''' </summary>
        Public Property ID() As Integer
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Holds a file name only; the file text itself comes from GetPatternBRADATIXFile.
        ''' </summary>
        Public Property BRADATIXFileName() As String
            Get
                Return Me.bradaTixFileNameField
            End Get
            Set
                Me.bradaTixFileNameField = value
            End Set
        End Property
        
        Public Property PDFFileName() As String
            Get
                Return Me.pDFFileNameField
            End Get
            Set
                Me.pDFFileNameField = value
            End Set
        End Property
        
        Public Property ExcelFileName() As String
            Get
                Return Me.excelFileNameField
            End Get
            Set
                Me.excelFileNameField = value
            End Set
        End Property
        
        Public Property WordFileName() As String
            Get
                Return Me.wordFileNameField
            End Get
            Set
                Me.wordFileNameField = value
            End Set
        End Property
        
        Public Property Notes() As String
            Get
                Return Me.notesField
            End Get
            Set
                Me.notesField = value
            End Set
        End Property
        
        Public Property OilPerBoard() As Integer
            Get
                Return Me.oilPerBoardField
            End Get
            Set
                Me.oilPerBoardField = value
            End Set
        End Property
        
        Public Property ForwardDistance() As Byte
            Get
                Return Me.forwardDistanceField
            End Get
            Set
                Me.forwardDistanceField = value
            End Set
        End Property
        
        Public Property ReverseDistance() As Byte
            Get
                Return Me.reverseDistanceField
            End Get
            Set
                Me.reverseDistanceField = value
            End Set
        End Property
        
        Public Property Author() As String
            Get
                Return Me.authorField
            End Get
            Set
                Me.authorField = value
            End Set
        End Property
        
        Public Property Status() As Byte
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        Public Property LogoFile() As String
            Get
                Return Me.logoFileField
            End Get
            Set
                Me.logoFileField = value
            End Set
        End Property
        
        Public Property NumberOfDownloads() As Integer
            Get
                Return Me.numberOfDownloadsField
            End Get
            Set
                Me.numberOfDownloadsField = value
            End Set
        End Property
        
        Public Property Ratio() As Double
            Get
                Return Me.ratioField
            End Get
            Set
                Me.ratioField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Each element is a MachineConditionerLaneType, serialized as child items in the order the
        ''' response lists them.
        ''' </summary>
        Public Property MachineConditionerLaneTypes() As MachineConditionerLaneType()
            Get
                Return Me.machineConditionerLaneTypesField
            End Get
            Set
                Me.machineConditionerLaneTypesField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A plain integer array; this class does not tie its values to PatternCategory IDs or to
        ''' FirstGroupName.
        ''' </summary>
        Public Property Groups() As Integer()
            Get
                Return Me.groupsField
            End Get
            Set
                Me.groupsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' TotalOil, ForwardOil and ReverseOil are independent doubles; nothing here computes one
        ''' from the others.
        ''' </summary>
        Public Property TotalOil() As Double
            Get
                Return Me.totalOilField
            End Get
            Set
                Me.totalOilField = value
            End Set
        End Property
        
        Public Property ForwardOil() As Double
            Get
                Return Me.forwardOilField
            End Get
            Set
                Me.forwardOilField = value
            End Set
        End Property
        
        Public Property ReverseOil() As Double
            Get
                Return Me.reverseOilField
            End Get
            Set
                Me.reverseOilField = value
            End Set
        End Property
        
        Public Property FirstGroupName() As String
            Get
                Return Me.firstGroupNameField
            End Get
            Set
                Me.firstGroupNameField = value
            End Set
        End Property
        
        Public Property DropBrush() As Byte
            Get
                Return Me.dropBrushField
            End Get
            Set
                Me.dropBrushField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' A row of four codes used as the element type of Pattern.MachineConditionerLaneTypes; like
    ''' the other data types, it is filled by the XML serializer by property name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.jalmeria.net/")>  _
    Public Class MachineConditionerLaneType
        
        Private kodMachineField As Integer
        
        Private kodConditionerField As Integer
        
        Private kodLaneField As Integer
        
        Private kodTypeField As Byte
        
        Public Property KodMachine() As Integer
            Get
                Return Me.kodMachineField
            End Get
            Set
                Me.kodMachineField = value
            End Set
        End Property
        
        Public Property KodConditioner() As Integer
            Get
                Return Me.kodConditionerField
            End Get
            Set
                Me.kodConditionerField = value
            End Set
        End Property
        
        Public Property KodLane() As Integer
            Get
                Return Me.kodLaneField
            End Get
            Set
                Me.kodLaneField = value
            End Set
        End Property
        
        Public Property KodType() As Byte
            Get
                Return Me.kodTypeField
            End Get
            Set
                Me.kodTypeField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Handlers receive the proxy instance as sender, because the callbacks raise the events with
    ''' Me.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub PatternCategoriesCompletedEventHandler(ByVal sender As Object, ByVal e As PatternCategoriesCompletedEventArgs)
    
    ''' <summary>
    ''' Carries one PatternCategories outcome; the error, cancelled flag and user state live in the
    ''' base class, and the raw results array is kept here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class PatternCategoriesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly builds these arguments; the results array is
        ''' stored as given without copying.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As PatternCategory()
            Get
                ' RaiseExceptionIfNecessary throws if the call was cancelled or failed, wrapping
                ' the stored error, so handlers should test Cancelled and Error before reading
                ' Result.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),PatternCategory())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same shape as the other handlers, specialised to the Patterns operation.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub PatternsCompletedEventHandler(ByVal sender As Object, ByVal e As PatternsCompletedEventArgs)
    
    ''' <summary>
    ''' Wraps a Patterns outcome; Result casts results(0) to a Pattern array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class PatternsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Throws for a cancelled or failed call before attempting the cast, so the cast only runs
        ''' on a successful response.
        ''' </summary>
        Public ReadOnly Property Result() As Pattern()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Pattern())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler signature for GetPatternDetailsCompleted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetPatternDetailsCompletedEventHandler(ByVal sender As Object, ByVal e As GetPatternDetailsCompletedEventArgs)
    
    ''' <summary>
    ''' Wraps a GetPatternDetails outcome, exposing a single Pattern.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetPatternDetailsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' The check-then-cast order matters: after a failure the results array may hold nothing
        ''' usable, so the error check must run first.
        ''' </summary>
        Public ReadOnly Property Result() As Pattern
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Pattern)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler signature for GetPatternBRADATIXFileCompleted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetPatternBRADATIXFileCompletedEventHandler(ByVal sender As Object, ByVal e As GetPatternBRADATIXFileCompletedEventArgs)
    
    ''' <summary>
    ''' Wraps a GetPatternBRADATIXFile outcome, exposing the returned string.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetPatternBRADATIXFileCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Rethrows a stored failure or cancellation, otherwise returns results(0) as a string,
        ''' which is Nothing when the response carried no value.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
End Namespace
