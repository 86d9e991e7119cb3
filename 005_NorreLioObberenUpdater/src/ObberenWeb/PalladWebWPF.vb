Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ObberenWeb
    
    ''' <summary>
    ''' The binding name and namespace identify the SOAP port type on the server. They must agree
    ''' with the service description for the request to be routed.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="PalladWebWPFSoap", [Namespace]:="http://web.updates.example/")>  _
    Public Class PalladWebWPF
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each operation owns one completion delegate. It stays Nothing until that operation's
        ''' Async method is first called.
        ''' </summary>
        Private ReturnIndividualInstallKeyOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' RegisterAsync sets this field on its first call. No method in this class clears it, so
        ''' every later RegisterAsync call on the same proxy reuses the same delegate to
        ''' OnRegisterOperationCompleted.
        ''' </summary>
        Private RegisterOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' RegisterManualAsync fills this field on first use. Completions of RegisterManual never
        ''' pass through the Register delegate above, even though both operations return clRegister.
        ''' </summary>
        Private RegisterManualOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This delegate only points at OnActivateOnlyOperationCompleted. Which caller a completion
        ''' belongs to is decided by the userState in the completion arguments, not by this field.
        ''' </summary>
        Private ActivateOnlyOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ActivateOnlyManualOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' ReActivation and DeActivation keep separate delegates, here and in the next field. Their
        ''' completions stay apart even though the two requests carry identical parameter lists.
        ''' </summary>
        Private ReActivationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeActivationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ChangeActPasswordOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Its handler raises plain AsyncCompletedEventArgs, not a result-bearing args type,
        ''' because the matching synchronous ErrorReport2 returns nothing.
        ''' </summary>
        Private ErrorReport2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private ErrorReportOperationCompleted As System.Threading.SendOrPostCallback
        
        Private FindDealersOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The two dealer lookups, FindDealers and FindDealers2012, each have their own delegate,
        ''' here and two fields below. A handler on one event never receives the other's DataSet.
        ''' </summary>
        Private FindAccountantsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private FindDealers2012OperationCompleted As System.Threading.SendOrPostCallback
        
        Private FindAccountants2012OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The two update checks keep separate delegates, UpdatesCheck here and UpdatesCheck2023 in
        ''' the next field. Each raises only its own Completed event, although both return clUpdate.
        ''' </summary>
        Private UpdatesCheckOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdatesCheck2023OperationCompleted As System.Threading.SendOrPostCallback
        
        Private RegisterUsingPrevReleaseOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' ReturnProductActiveFlagAsync sets this field once. Its handler passes a boxed Boolean on
        ''' in Results.
        ''' </summary>
        Private ReturnProductActiveFlagOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetUsersCount, GetRegisteredUserDetails and GetActivatedUserDetails each keep a
        ''' delegate, here and in the next two fields. Completions of the three DataTable operations
        ''' never share an event.
        ''' </summary>
        Private GetUsersCountOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetRegisteredUserDetailsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This is the last of the per-operation delegate fields. A new operation would need a
        ''' field like this, an event, a synchronous method, two Async overloads and a handler, all
        ''' tied to the same operation name string.
        ''' </summary>
        Private GetActivatedUserDetailsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This is False only while UseDefaultCredentials holds the value the constructor picked
        ''' for a local address. In that state the Url setter may still turn default credentials
        ''' off. Any explicit assignment through the property sets it to True for the life of the
        ''' object.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' The endpoint address is read from application settings, so the target can change without
        ''' rebuilding. The credential default then depends on whether that address is local.
        ''' </summary>
        Public Sub New()
            ' The base constructor runs before any setting is read. The Url setter below therefore
            ' starts from the base class's own initial address and credential values.
            MyBase.New
            ' This assignment goes through the shadowing Url setter. At this point MyBase.Url has
            ' not been set yet, so the local check in the setter sees no address, returns False,
            ' and the credential reset cannot fire during construction.
            Me.Url = My.MySettings.Default.ObberenUpdater_ObberenWeb_PalladWebV10
            ' Me.Url reads back the settings value just stored. If that value is not an absolute
            ' URI, New System.Uri inside the check throws UriFormatException, construction fails,
            ' and no proxy is returned.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Assigning through the shadowing property also sets
                ' useDefaultCredentialsSetExplicitly to True. The flag has to be cleared after
                ' this line, not before. Otherwise the setter would undo the clearing, and the
                ' automatic choice would count as the caller's.
                Me.UseDefaultCredentials = true
                ' Marking the choice as automatic lets a later move to a non-local address drop
                ' the Windows credentials again. It is a local address on port 1024 or above that
                ' causes default credentials to be sent here.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local address the flag is set as if chosen explicitly, so the Url
                ' setter never touches credentials. UseDefaultCredentials keeps the base class
                ' value until a caller sets it.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Url and UseDefaultCredentials are declared Shadows, not Overrides. The bookkeeping above
        ''' runs only when the object is used through a PalladWebWPF reference. Setting either
        ''' property through a SoapHttpClientProtocol reference goes straight to the base class and
        ''' skips it.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' The getter adds no logic. The address seen here and through a base-class
                ' reference is the same string.
                Return MyBase.Url
            End Get
            Set
                ' The credential reset applies only when three things hold. The address being left
                ' is local, the credential choice so far was automatic, and the new address is not
                ' local. If the caller ever set UseDefaultCredentials, or the client never started
                ' local, the setting is left alone. This check reads MyBase.Url before the
                ' assignment below replaces it. Reversed, it would compare the new address with
                ' itself and never reset anything.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes to MyBase directly rather than through the shadowing property.
                    ' The property would set useDefaultCredentialsSetExplicitly to True, and later
                    ' address changes would then stop adjusting credentials.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Example: a proxy built on a localhost address at port 8080 sends default
                ' credentials. Setting Url to a remote host turns them off. Setting Url back to
                ' localhost does not turn them on again, because the old address is then not local
                ' and only the constructor ever sets them to True.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Getting the value reads the base class directly. Only setting it has side effects.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' Reading the value never changes useDefaultCredentialsSetExplicitly. Checking it
                ' does not freeze the automatic choice the constructor made.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' The base value changes first and the flag follows. The constructor's local
                ' branch also passes through this setter, which is why it clears the flag right
                ' afterwards.
                MyBase.UseDefaultCredentials = value
                ' Any assignment by a caller, True or False, counts as explicit. From then on,
                ' changing Url never overrides the caller's choice.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Only OnReturnIndividualInstallKeyOperationCompleted raises this event, for calls started
        ''' through an Async overload. The synchronous ReturnIndividualInstallKey returns its string
        ''' directly and never raises it.
        ''' </summary>
        Public Event ReturnIndividualInstallKeyCompleted As ReturnIndividualInstallKeyCompletedEventHandler
        
        ''' <summary>
        ''' Handlers run once for each finished RegisterAsync call, including calls that failed or
        ''' were cancelled. They should check Error and Cancelled before using any result.
        ''' </summary>
        Public Event RegisterCompleted As RegisterCompletedEventHandler
        
        ''' <summary>
        ''' This event is raised only for RegisterManualAsync calls. Completions of RegisterAsync go
        ''' to RegisterCompleted instead.
        ''' </summary>
        Public Event RegisterManualCompleted As RegisterManualCompletedEventHandler
        
        ''' <summary>
        ''' Attach handlers before calling ActivateOnlyAsync. OnActivateOnlyOperationCompleted looks
        ''' for subscribers only at the moment the call finishes.
        ''' </summary>
        Public Event ActivateOnlyCompleted As ActivateOnlyCompletedEventHandler
        
        Public Event ActivateOnlyManualCompleted As ActivateOnlyManualCompletedEventHandler
        
        ''' <summary>
        ''' ReActivation and DeActivation share a parameter list but raise separate events. A
        ''' handler on one never sees completions of the other.
        ''' </summary>
        Public Event ReActivationCompleted As ReActivationCompletedEventHandler
        
        Public Event DeActivationCompleted As DeActivationCompletedEventHandler
        
        ''' <summary>
        ''' Raised for ChangeActPasswordAsync calls. The clRegister result travels inside the event
        ''' arguments.
        ''' </summary>
        Public Event ChangeActPasswordCompleted As ChangeActPasswordCompletedEventHandler
        
        ''' <summary>
        ''' The event has its own handler type, but the arguments raised are plain
        ''' AsyncCompletedEventArgs. Handlers can read only Error, Cancelled and UserState.
        ''' </summary>
        Public Event ErrorReport2Completed As ErrorReport2CompletedEventHandler
        
        ''' <summary>
        ''' This event has the same shape as ErrorReport2Completed. No result is delivered, only the
        ''' outcome of the call.
        ''' </summary>
        Public Event ErrorReportCompleted As ErrorReportCompletedEventHandler
        
        Public Event FindDealersCompleted As FindDealersCompletedEventHandler
        
        Public Event FindAccountantsCompleted As FindAccountantsCompletedEventHandler
        
        ''' <summary>
        ''' FindDealersCompleted and FindDealers2012Completed are separate. Code that moves from one
        ''' operation to the other must also move its handler.
        ''' </summary>
        Public Event FindDealers2012Completed As FindDealers2012CompletedEventHandler
        
        Public Event FindAccountants2012Completed As FindAccountants2012CompletedEventHandler
        
        ''' <summary>
        ''' UpdatesCheckCompleted and UpdatesCheck2023Completed are separate events. A caller that
        ''' switches between the two operations has to attach to the matching one.
        ''' </summary>
        Public Event UpdatesCheckCompleted As UpdatesCheckCompletedEventHandler
        
        Public Event UpdatesCheck2023Completed As UpdatesCheck2023CompletedEventHandler
        
        Public Event RegisterUsingPrevReleaseCompleted As RegisterUsingPrevReleaseCompletedEventHandler
        
        Public Event ReturnProductActiveFlagCompleted As ReturnProductActiveFlagCompletedEventHandler
        
        ''' <summary>
        ''' This is one of three events fed by the DataTable operations. Each is raised only by its
        ''' own handler method further down.
        ''' </summary>
        Public Event GetUsersCountCompleted As GetUsersCountCompletedEventHandler
        
        Public Event GetRegisteredUserDetailsCompleted As GetRegisteredUserDetailsCompletedEventHandler
        
        ''' <summary>
        ''' This is the last completion event. Each event pairs one to one with a delegate field
        ''' above and a private handler below that raises it.
        ''' </summary>
        Public Event GetActivatedUserDetailsCompleted As GetActivatedUserDetailsCompletedEventHandler
        
        ''' <summary>
        ''' Wrapped parameters with literal use send the two strings as child elements of a
        ''' ReturnIndividualInstallKey element in the request namespace. The elements are named
        ''' after the parameters uidVal and uidVal2.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.updates.example/ReturnIndividualInstallKey", RequestNamespace:="http://web.updates.example/", ResponseNamespace:="http://web.updates.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReturnIndividualInstallKey(ByVal uidVal As String, ByVal uidVal2 As String) As String
            ' Invoke finds the SOAP attributes by looking up the method of this name in the class,
            ' so the string must equal the Visual Basic method name exactly. The call blocks until
            ' a response arrives or the proxy's Timeout expires.
            Dim results() As Object = Me.Invoke("ReturnIndividualInstallKey", New Object() {uidVal, uidVal2})
            ' Invoke returns the response parts as an array. For these operations index 0 is the
            ' single return value. With Option Strict Off, CType converts at run time. If the
            ' server sends a different type, the conversion fails here with InvalidCastException
            ' instead of at compile time. Server faults surface from Invoke as SoapException and
            ' transport failures as WebException. None is caught in this class.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' This overload starts the call and returns at once. The string result arrives only
        ''' through ReturnIndividualInstallKeyCompleted.
        ''' </summary>
        Public Overloads Sub ReturnIndividualInstallKeyAsync(ByVal uidVal As String, ByVal uidVal2 As String)
            ' This overload passes Nothing as userState, so the completion cannot be matched to a
            ' particular call.
            Me.ReturnIndividualInstallKeyAsync(uidVal, uidVal2, Nothing)
        End Sub
        
        Public Overloads Sub ReturnIndividualInstallKeyAsync(ByVal uidVal As String, ByVal uidVal2 As String, ByVal userState As Object)
            ' The completion delegate is created on first asynchronous use and then reused for
            ' every later call of this operation. All pending calls of one operation share it and
            ' are told apart only by their userState.
            If (Me.ReturnIndividualInstallKeyOperationCompleted Is Nothing) Then
                ' The delegate is bound to this instance. A completion therefore always comes back
                ' to the proxy object that started the call, and its event is raised there.
                Me.ReturnIndividualInstallKeyOperationCompleted = AddressOf Me.OnReturnIndividualInstallKeyOperationCompleted
            End If
            ' userState is returned unchanged in the completion args and is the key that
            ' CancelAsync uses. Give each outstanding call its own object if calls must be matched
            ' to results or cancelled one by one.
            Me.InvokeAsync("ReturnIndividualInstallKey", New Object() {uidVal, uidVal2}, Me.ReturnIndividualInstallKeyOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' arg is the InvokeCompletedEventArgs the base class builds when the call ends, whether it
        ''' returned, failed or was cancelled. This handler runs for each of those outcomes.
        ''' </summary>
        Private Sub OnReturnIndividualInstallKeyOperationCompleted(ByVal arg As Object)
            ' If no handler is attached to the Completed event when the call finishes, the outcome
            ' is dropped. That includes any exception held in invokeArgs.Error, so a failed
            ' asynchronous call with no subscriber leaves no trace. Attach handlers before calling
            ' the Async method.
            If (Not (Me.ReturnIndividualInstallKeyCompletedEvent) Is Nothing) Then
                ' The cast holds because this method is wired only as the callback given to
                ' InvokeAsync, and that path passes InvokeCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw Results array, the error, the cancel flag and the caller's userState are
                ' passed on unchanged. Reading the typed result is left to the event args class.
                ' The event is raised through the completion callback InvokeAsync was given.
                ' InvokeAsync captures the caller's synchronization context, so a call started on
                ' a Windows Forms UI thread completes back on that thread.
                RaiseEvent ReturnIndividualInstallKeyCompleted(Me, New ReturnIndividualInstallKeyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The SOAP action, request namespace and response namespace must match the service
        ''' description exactly. A mismatch is rejected by the server or leaves the response
        ''' unreadable. The same rule holds for every operation in this class.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.updates.example/Register", RequestNamespace:="http://web.updates.example/", ResponseNamespace:="http://web.updates.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Register(ByVal InstallKey As String, ByVal HDDSerial As String, ByVal ProductID As String, ByVal uidVal As String, ByVal uidVal2 As String, ByVal CoName As String, ByVal Contact As String, ByVal Address As String, ByVal City As String, ByVal Prov As String, ByVal Postal As String, ByVal Country As String, ByVal Phone As String, ByVal Fax As String, ByVal Email As String, ByVal MachineName As String, ByVal OSv As String, ByVal SoftV As String, ByVal ProductNumber As Integer, ByVal SEDAClient As Boolean, ByVal MajorDivision As String, ByVal MajorGroup As String) As clRegister
            ' In wrapped document/literal style, each Visual Basic parameter name becomes the XML
            ' element name sent to the server. Renaming a parameter, even only in letter case,
            ' changes the request the service receives. The object array must list the values in
            ' the same order as the method's parameters. Invoke pairs them by position, so
            ' swapping two String values compiles but sends each under the other's element name.
            Dim results() As Object = Me.Invoke("Register", New Object() {InstallKey, HDDSerial, ProductID, uidVal, uidVal2, CoName, Contact, Address, City, Prov, Postal, Country, Phone, Fax, Email, MachineName, OSv, SoftV, ProductNumber, SEDAClient, MajorDivision, MajorGroup})
            ' All registration and activation operations return clRegister. Whether the request
            ' succeeded is reported inside that object, not by an exception, unless the server
            ' raises a SOAP fault.
            Return CType(results(0),clRegister)
        End Function
        
        ''' <summary>
        ''' All 22 request values are forwarded unchanged, with Nothing added as userState.
        ''' </summary>
        Public Overloads Sub RegisterAsync(ByVal InstallKey As String, ByVal HDDSerial As String, ByVal ProductID As String, ByVal uidVal As String, ByVal uidVal2 As String, ByVal CoName As String, ByVal Contact As String, ByVal Address As String, ByVal City As String, ByVal Prov As String, ByVal Postal As String, ByVal Country As String, ByVal Phone As String, ByVal Fax As String, ByVal Email As String, ByVal MachineName As String, ByVal OSv As String, ByVal SoftV As String, ByVal ProductNumber As Integer, ByVal SEDAClient As Boolean, ByVal MajorDivision As String, ByVal MajorGroup As String)
            Me.RegisterAsync(InstallKey, HDDSerial, ProductID, uidVal, uidVal2, CoName, Contact, Address, City, Prov, Postal, Country, Phone, Fax, Email, MachineName, OSv, SoftV, ProductNumber, SEDAClient, MajorDivision, MajorGroup, Nothing)
        End Sub
        
        ''' <summary>
        ''' This overload mirrors Register but returns at once. The clRegister result reaches
        ''' callers only through RegisterCompleted.
        ''' </summary>
        Public Overloads Sub RegisterAsync(ByVal InstallKey As String, ByVal HDDSerial As String, ByVal ProductID As String, ByVal uidVal As String, ByVal uidVal2 As String, ByVal CoName As String, ByVal Contact As String, ByVal Address As String, ByVal City As String, ByVal Prov As String, ByVal Postal As String, ByVal Country As String, ByVal Phone As String, ByVal Fax As String, ByVal Email As String, ByVal MachineName As String, ByVal OSv As String, ByVal SoftV As String, ByVal ProductNumber As Integer, ByVal SEDAClient As Boolean, ByVal MajorDivision As String, ByVal MajorGroup As String, ByVal userState As Object)
            If (Me.RegisterOperationCompleted Is Nothing) Then
                Me.RegisterOperationCompleted = AddressOf Me.OnRegisterOperationCompleted
            End If
            ' This array must list the same values in the same order as the one in Register. The
            ' two arrays are written out separately, so a parameter added to one and not the other
            ' makes the synchronous and asynchronous requests differ.
            Me.InvokeAsync("Register", New Object() {InstallKey, HDDSerial, ProductID, uidVal, uidVal2, CoName, Contact, Address, City, Prov, Postal, Country, Phone, Fax, Email, MachineName, OSv, SoftV, ProductNumber, SEDAClient, MajorDivision, MajorGroup}, Me.RegisterOperationCompleted, userState)
        End Sub
        
        Private Sub OnRegisterOperationCompleted(ByVal arg As Object)
            ' RegisterCompletedEvent is the hidden field Visual Basic creates behind the
            ' RegisterCompleted event. It is Nothing while no handler is attached, which is what
            ' this test checks.
            If (Not (Me.RegisterCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The whole Results array is passed on. The clRegister value is its first element,
                ' the same element Register reads synchronously.
                RaiseEvent RegisterCompleted(Me, New RegisterCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' RegisterManual has its own SOAP action. The request and response namespaces are the same
        ''' for every operation in this class; only the last segment of the action and the method
        ''' name change.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.updates.example/RegisterManual", RequestNamespace:="http://web.updates.example/", ResponseNamespace:="http://web.updates.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RegisterManual(ByVal InstallKey As String, ByVal HDDSerial As String, ByVal ProductID As String, ByVal uidVal As String, ByVal uidVal2 As String, ByVal CoName As String, ByVal Contact As String, ByVal Address As String, ByVal City As String, ByVal Prov As String, ByVal Postal As String, ByVal Country As String, ByVal Phone As String, ByVal Fax As String, ByVal Email As String, ByVal MachineName As String, ByVal ActKey As String, ByVal ProductNumber As Integer) As clRegister
            ' Compared with Register, this request sends ActKey where Register sends OSv and
            ' SoftV. It leaves out SEDAClient, MajorDivision and MajorGroup, giving 18 values.
            Dim results() As Object = Me.Invoke("RegisterManual", New Object() {InstallKey, HDDSerial, ProductID, uidVal, uidVal2, CoName, Contact, Address, City, Prov, Postal, Country, Phone, Fax, Email, MachineName, ActKey, ProductNumber})
            Return CType(results(0),clRegister)
        End Function
        
        Public Overloads Sub RegisterManualAsync(ByVal InstallKey As String, ByVal HDDSerial As String, ByVal ProductID As String, ByVal uidVal As String, ByVal uidVal2 As String, ByVal CoName As String, ByVal Contact As String, ByVal Address As String, ByVal City As String, ByVal Prov As String, ByVal Postal As String, ByVal Country As String, ByVal Phone As String, ByVal Fax As String, ByVal Email As String, ByVal MachineName As String, ByVal ActKey As String, ByVal ProductNumber As Integer)
            ' The 18 request values pass through unchanged, with userState Nothing.
            Me.RegisterManualAsync(InstallKey, HDDSerial, ProductID, uidVal, uidVal2, CoName, Contact, Address, City, Prov, Postal, Country, Phone, Fax, Email, MachineName, ActKey, ProductNumber, Nothing)
        End Sub
        
        Public Overloads Sub RegisterManualAsync(ByVal InstallKey As String, ByVal HDDSerial As String, ByVal ProductID As String, ByVal uidVal As String, ByVal uidVal2 As String, ByVal CoName As String, ByVal Contact As String, ByVal Address As String, ByVal City As String, ByVal Prov As String, ByVal Postal As String, ByVal Country As String, ByVal Phone As String, ByVal Fax As String, ByVal Email As String, ByVal MachineName As String, ByVal ActKey As String, ByVal ProductNumber As Integer, ByVal userState As Object)
            If (Me.RegisterManualOperationCompleted Is Nothing) Then
                Me.RegisterManualOperationCompleted = AddressOf Me.OnRegisterManualOperationCompleted
            End If
            ' Keep this array in the same order as the one in RegisterManual. ActKey sits between
            ' MachineName and ProductNumber in both.
            Me.InvokeAsync("RegisterManual", New Object() {InstallKey, HDDSerial, ProductID, uidVal, uidVal2, CoName, Contact, Address, City, Prov, Postal, Country, Phone, Fax, Email, MachineName, ActKey, ProductNumber}, Me.RegisterManualOperationCompleted, userState)
        End Sub
        
        Private Sub OnRegisterManualOperationCompleted(ByVal arg As Object)
            If (Not (Me.RegisterManualCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' RegisterManualCompletedEventArgs gets the raw Results array, with the clRegister
                ' value at index 0.
                RaiseEvent RegisterManualCompleted(Me, New RegisterManualCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.updates.example/ActivateOnly", RequestNamespace:="http://web.updates.example/", ResponseNamespace:="http://web.updates.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ActivateOnly(ByVal InstallKey As String, ByVal HDDSerial As String, ByVal ProductID As String, ByVal uidVal As String, ByVal uidVal2 As String, ByVal MachineName As String, ByVal OSv As String, ByVal SoftV As String, ByVal Pwd As String, ByVal ProductNumber As Integer) As clRegister
            ' This request has no company or contact fields. After the five identifiers it sends
            ' MachineName, OSv, SoftV, Pwd and ProductNumber, ten values in all, with Pwd as a
            ' plain element value.
            Dim results() As Object = Me.Invoke("ActivateOnly", New Object() {InstallKey, HDDSerial, ProductID, uidVal, uidVal2, MachineName, OSv, SoftV, Pwd, ProductNumber})
            Return CType(results(0),clRegister)
        End Function
        
        Public Overloads Sub ActivateOnlyAsync(ByVal InstallKey As String, ByVal HDDSerial As String, ByVal ProductID As String, ByVal uidVal As String, ByVal uidVal2 As String, ByVal MachineName As String, ByVal OSv As String, ByVal SoftV As String, ByVal Pwd As String, ByVal ProductNumber As Integer)
            ' The ten values are forwarded with a Nothing userState.
            Me.ActivateOnlyAsync(InstallKey, HDDSerial, ProductID, uidVal, uidVal2, MachineName, OSv, SoftV, Pwd, ProductNumber, Nothing)
        End Sub
        
        Public Overloads Sub ActivateOnlyAsync(ByVal InstallKey As String, ByVal HDDSerial As String, ByVal ProductID As String, ByVal uidVal As String, ByVal uidVal2 As String, ByVal MachineName As String, ByVal OSv As String, ByVal SoftV As String, ByVal Pwd As String, ByVal ProductNumber As Integer, ByVal userState As Object)
            If (Me.ActivateOnlyOperationCompleted Is Nothing) Then
                Me.ActivateOnlyOperationCompleted = AddressOf Me.OnActivateOnlyOperationCompleted
            End If
            ' Pwd sits ninth, just before ProductNumber, as in ActivateOnly. A different order
            ' here would send values under the wrong element names.
            Me.InvokeAsync("ActivateOnly", New Object() {InstallKey, HDDSerial, ProductID, uidVal, uidVal2, MachineName, OSv, SoftV, Pwd, ProductNumber}, Me.ActivateOnlyOperationCompleted, userState)
        End Sub
        
        Private Sub OnActivateOnlyOperationCompleted(ByVal arg As Object)
            If (Not (Me.ActivateOnlyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ActivateOnlyCompleted(Me, New ActivateOnlyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.updates.example/ActivateOnlyManual", RequestNamespace:="http://web.updates.example/", ResponseNamespace:="http://web.updates.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ActivateOnlyManual(ByVal InstallKey As String, ByVal HDDSerial As String, ByVal ProductID As String, ByVal uidVal As String, ByVal uidVal2 As String, ByVal MachineName As String, ByVal ActKey As String, ByVal Pwd As String, ByVal ProductNumber As Integer) As clRegister
            ' This is like ActivateOnly, but with ActKey in place of OSv and SoftV, so nine values
            ' are sent.
            Dim results() As Object = Me.Invoke("ActivateOnlyManual", New Object() {InstallKey, HDDSerial, ProductID, uidVal, uidVal2, MachineName, ActKey, Pwd, ProductNumber})
            Return CType(results(0),clRegister)
        End Function
        
        Public Overloads Sub ActivateOnlyManualAsync(ByVal InstallKey As String, ByVal HDDSerial As String, ByVal ProductID As String, ByVal uidVal As String, ByVal uidVal2 As String, ByVal MachineName As String, ByVal ActKey As String, ByVal Pwd As String, ByVal ProductNumber As Integer)
            ' The nine values are forwarded with a Nothing userState.
            Me.ActivateOnlyManualAsync(InstallKey, HDDSerial, ProductID, uidVal, uidVal2, MachineName, ActKey, Pwd, ProductNumber, Nothing)
        End Sub
        
        Public Overloads Sub ActivateOnlyManualAsync(ByVal InstallKey As String, ByVal HDDSerial As String, ByVal ProductID As String, ByVal uidVal As String, ByVal uidVal2 As String, ByVal MachineName As String, ByVal ActKey As String, ByVal Pwd As String, ByVal ProductNumber As Integer, ByVal userState As Object)
            If (Me.ActivateOnlyManualOperationCompleted Is Nothing) Then
                Me.ActivateOnlyManualOperationCompleted = AddressOf Me.OnActivateOnlyManualOperationCompleted
            End If
            ' Same nine values, in the same order, as ActivateOnlyManual.
            Me.InvokeAsync("ActivateOnlyManual", New Object() {InstallKey, HDDSerial, ProductID, uidVal, uidVal2, MachineName, ActKey, Pwd, ProductNumber}, Me.ActivateOnlyManualOperationCompleted, userState)
        End Sub
        
        Private Sub OnActivateOnlyManualOperationCompleted(ByVal arg As Object)
            If (Not (Me.ActivateOnlyManualCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ActivateOnlyManualCompleted(Me, New ActivateOnlyManualCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' ReActivation and DeActivation take identical parameter lists. Only the method name
        ''' string and the SOAP action decide which server operation runs, so deriving one from the
        ''' other means changing both.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.updates.example/ReActivation", RequestNamespace:="http://web.updates.example/", ResponseNamespace:="http://web.updates.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReActivation(ByVal InstallKey As String, ByVal HDDSerial As String, ByVal ProductID As String, ByVal uidVal As String, ByVal uidVal2 As String, ByVal MachineName As String, ByVal OSv As String, ByVal SoftV As String) As clRegister
            ' Eight values are sent: the five identifiers, then MachineName, OSv and SoftV. Unlike
            ' ActivateOnly, no password is included.
            Dim results() As Object = Me.Invoke("ReActivation", New Object() {InstallKey, HDDSerial, ProductID, uidVal, uidVal2, MachineName, OSv, SoftV})
            Return CType(results(0),clRegister)
        End Function
        
        Public Overloads Sub ReActivationAsync(ByVal InstallKey As String, ByVal HDDSerial As String, ByVal ProductID As String, ByVal uidVal As String, ByVal uidVal2 As String, ByVal MachineName As String, ByVal OSv As String, ByVal SoftV As String)
            Me.ReActivationAsync(InstallKey, HDDSerial, ProductID, uidVal, uidVal2, MachineName, OSv, SoftV, Nothing)
        End Sub
        
        Public Overloads Sub ReActivationAsync(ByVal InstallKey As String, ByVal HDDSerial As String, ByVal ProductID As String, ByVal uidVal As String, ByVal uidVal2 As String, ByVal MachineName As String, ByVal OSv As String, ByVal SoftV As String, ByVal userState As Object)
            If (Me.ReActivationOperationCompleted Is Nothing) Then
                Me.ReActivationOperationCompleted = AddressOf Me.OnReActivationOperationCompleted
            End If
            ' Same eight values as ReActivation. Only the name string keeps this call apart from
            ' DeActivationAsync.
            Me.InvokeAsync("ReActivation", New Object() {InstallKey, HDDSerial, ProductID, uidVal, uidVal2, MachineName, OSv, SoftV}, Me.ReActivationOperationCompleted, userState)
        End Sub
        
        Private Sub OnReActivationOperationCompleted(ByVal arg As Object)
            If (Not (Me.ReActivationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ReActivationCompleted(Me, New ReActivationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.updates.example/DeActivation", RequestNamespace:="http://web.updates.example/", ResponseNamespace:="http://web.updates.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeActivation(ByVal InstallKey As String, ByVal HDDSerial As String, ByVal ProductID As String, ByVal uidVal As String, ByVal uidVal2 As String, ByVal MachineName As String, ByVal OSv As String, ByVal SoftV As String) As clRegister
            ' The array is identical to the one in ReActivation. The name passed to Invoke is what
            ' selects the deactivation attributes.
            Dim results() As Object = Me.Invoke("DeActivation", New Object() {InstallKey, HDDSerial, ProductID, uidVal, uidVal2, MachineName, OSv, SoftV})
            Return CType(results(0),clRegister)
        End Function
        
        Public Overloads Sub DeActivationAsync(ByVal InstallKey As String, ByVal HDDSerial As String, ByVal ProductID As String, ByVal uidVal As String, ByVal uidVal2 As String, ByVal MachineName As String, ByVal OSv As String, ByVal SoftV As String)
            Me.DeActivationAsync(InstallKey, HDDSerial, ProductID, uidVal, uidVal2, MachineName, OSv, SoftV, Nothing)
        End Sub
        
        Public Overloads Sub DeActivationAsync(ByVal InstallKey As String, ByVal HDDSerial As String, ByVal ProductID As String, ByVal uidVal As String, ByVal uidVal2 As String, ByVal MachineName As String, ByVal OSv As String, ByVal SoftV As String, ByVal userState As Object)
            If (Me.DeActivationOperationCompleted Is Nothing) Then
                Me.DeActivationOperationCompleted = AddressOf Me.OnDeActivationOperationCompleted
            End If
            ' Same array as DeActivation. Because the parameters match exactly, the name string
            ' alone decides that deactivation, not reactivation, is requested.
            Me.InvokeAsync("DeActivation", New Object() {InstallKey, HDDSerial, ProductID, uidVal, uidVal2, MachineName, OSv, SoftV}, Me.DeActivationOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeActivationOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeActivationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The clRegister result of deactivation arrives in Results at index 0, as with the
                ' other registration operations.
                RaiseEvent DeActivationCompleted(Me, New DeActivationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.updates.example/ChangeActPassword", RequestNamespace:="http://web.updates.example/", ResponseNamespace:="http://web.updates.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ChangeActPassword(ByVal InstallKey As String, ByVal uidVal As String, ByVal uidVal2 As String, ByVal OldPwd As String, ByVal NewPwd As String) As clRegister
            ' Both the old and new password are sent in the request body as plain element values.
            Dim results() As Object = Me.Invoke("ChangeActPassword", New Object() {InstallKey, uidVal, uidVal2, OldPwd, NewPwd})
            Return CType(results(0),clRegister)
        End Function
        
        Public Overloads Sub ChangeActPasswordAsync(ByVal InstallKey As String, ByVal uidVal As String, ByVal uidVal2 As String, ByVal OldPwd As String, ByVal NewPwd As String)
            Me.ChangeActPasswordAsync(InstallKey, uidVal, uidVal2, OldPwd, NewPwd, Nothing)
        End Sub
        
        Public Overloads Sub ChangeActPasswordAsync(ByVal InstallKey As String, ByVal uidVal As String, ByVal uidVal2 As String, ByVal OldPwd As String, ByVal NewPwd As String, ByVal userState As Object)
            If (Me.ChangeActPasswordOperationCompleted Is Nothing) Then
                Me.ChangeActPasswordOperationCompleted = AddressOf Me.OnChangeActPasswordOperationCompleted
            End If
            ' OldPwd and NewPwd are fourth and fifth. Swapping them here would compile and send
            ' the new password as the old one.
            Me.InvokeAsync("ChangeActPassword", New Object() {InstallKey, uidVal, uidVal2, OldPwd, NewPwd}, Me.ChangeActPasswordOperationCompleted, userState)
        End Sub
        
        Private Sub OnChangeActPasswordOperationCompleted(ByVal arg As Object)
            If (Not (Me.ChangeActPasswordCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' ChangeActPasswordCompletedEventArgs receives Results with the clRegister value
                ' first.
                RaiseEvent ChangeActPasswordCompleted(Me, New ChangeActPasswordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.updates.example/ErrorReport2", RequestNamespace:="http://web.updates.example/", ResponseNamespace:="http://web.updates.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub ErrorReport2(ByVal uidVal As String, ByVal uidVal2 As String, ByVal EmailAddress As String, ByVal vMessage As String, ByVal vStack As String)
            ' The return array is ignored because the operation has no result. A fault from the
            ' server still throws from Invoke.
            Me.Invoke("ErrorReport2", New Object() {uidVal, uidVal2, EmailAddress, vMessage, vStack})
        End Sub
        
        ''' <summary>
        ''' Five values are forwarded with a Nothing userState.
        ''' </summary>
        Public Overloads Sub ErrorReport2Async(ByVal uidVal As String, ByVal uidVal2 As String, ByVal EmailAddress As String, ByVal vMessage As String, ByVal vStack As String)
            Me.ErrorReport2Async(uidVal, uidVal2, EmailAddress, vMessage, vStack, Nothing)
        End Sub
        
        Public Overloads Sub ErrorReport2Async(ByVal uidVal As String, ByVal uidVal2 As String, ByVal EmailAddress As String, ByVal vMessage As String, ByVal vStack As String, ByVal userState As Object)
            If (Me.ErrorReport2OperationCompleted Is Nothing) Then
                Me.ErrorReport2OperationCompleted = AddressOf Me.OnErrorReport2OperationCompleted
            End If
            ' Same five values as ErrorReport2, with EmailAddress third, between the identifiers
            ' and vMessage.
            Me.InvokeAsync("ErrorReport2", New Object() {uidVal, uidVal2, EmailAddress, vMessage, vStack}, Me.ErrorReport2OperationCompleted, userState)
        End Sub
        
        Private Sub OnErrorReport2OperationCompleted(ByVal arg As Object)
            If (Not (Me.ErrorReport2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' ErrorReport2 has no return value, so the completion carries only error, cancel
                ' flag and userState in a plain AsyncCompletedEventArgs.
                RaiseEvent ErrorReport2Completed(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' vMessage and vStack are sent as given, with no length limit on the client. A long stack
        ''' trace makes the request body correspondingly large.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.updates.example/ErrorReport", RequestNamespace:="http://web.updates.example/", ResponseNamespace:="http://web.updates.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub ErrorReport(ByVal uidVal As String, ByVal uidVal2 As String, ByVal vMessage As String, ByVal vStack As String)
            ' Unlike ErrorReport2, this variant sends no e-mail address. The two are separate
            ' server operations and are not interchangeable.
            Me.Invoke("ErrorReport", New Object() {uidVal, uidVal2, vMessage, vStack})
        End Sub
        
        ''' <summary>
        ''' The four values are forwarded with a Nothing userState.
        ''' </summary>
        Public Overloads Sub ErrorReportAsync(ByVal uidVal As String, ByVal uidVal2 As String, ByVal vMessage As String, ByVal vStack As String)
            Me.ErrorReportAsync(uidVal, uidVal2, vMessage, vStack, Nothing)
        End Sub
        
        Public Overloads Sub ErrorReportAsync(ByVal uidVal As String, ByVal uidVal2 As String, ByVal vMessage As String, ByVal vStack As String, ByVal userState As Object)
            If (Me.ErrorReportOperationCompleted Is Nothing) Then
                Me.ErrorReportOperationCompleted = AddressOf Me.OnErrorReportOperationCompleted
            End If
            ' Four values in the order of ErrorReport: the two identifiers, then vMessage and
            ' vStack.
            Me.InvokeAsync("ErrorReport", New Object() {uidVal, uidVal2, vMessage, vStack}, Me.ErrorReportOperationCompleted, userState)
        End Sub
        
        Private Sub OnErrorReportOperationCompleted(ByVal arg As Object)
            If (Not (Me.ErrorReportCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Like ErrorReport2, this operation returns nothing, so no typed result args are
                ' built.
                RaiseEvent ErrorReportCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' FindDealers and FindAccountants take no arguments, while their 2012 variants take
        ''' intCountryType. All four return a DataSet.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.updates.example/FindDealers", RequestNamespace:="http://web.updates.example/", ResponseNamespace:="http://web.updates.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FindDealers() As System.Data.DataSet
            ' An upper bound of -1 makes a zero-length array. The operation takes no parameters,
            ' so the request body carries only the wrapper element.
            Dim results() As Object = Me.Invoke("FindDealers", New Object(-1) {})
            ' The DataSet schema travels with the response, so callers must not assume fixed table
            ' or column names beyond what the service returns.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' This is the same as calling FindDealersAsync(Nothing), since Nothing binds to the Object
        ''' overload below.
        ''' </summary>
        Public Overloads Sub FindDealersAsync()
            Me.FindDealersAsync(Nothing)
        End Sub
        
        Public Overloads Sub FindDealersAsync(ByVal userState As Object)
            If (Me.FindDealersOperationCompleted Is Nothing) Then
                Me.FindDealersOperationCompleted = AddressOf Me.OnFindDealersOperationCompleted
            End If
            ' The array is empty, as in FindDealers. Invoke still builds the wrapper element from
            ' this method name and its attributes.
            Me.InvokeAsync("FindDealers", New Object(-1) {}, Me.FindDealersOperationCompleted, userState)
        End Sub
        
        Private Sub OnFindDealersOperationCompleted(ByVal arg As Object)
            If (Not (Me.FindDealersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The DataSet result sits in Results at index 0 for FindDealersCompletedEventArgs.
                RaiseEvent FindDealersCompleted(Me, New FindDealersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.updates.example/FindAccountants", RequestNamespace:="http://web.updates.example/", ResponseNamespace:="http://web.updates.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FindAccountants() As System.Data.DataSet
            ' Same argument-free call as FindDealers; only the operation name differs. The DataSet
            ' holds whatever tables the server sends.
            Dim results() As Object = Me.Invoke("FindAccountants", New Object(-1) {})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub FindAccountantsAsync()
            Me.FindAccountantsAsync(Nothing)
        End Sub
        
        Public Overloads Sub FindAccountantsAsync(ByVal userState As Object)
            If (Me.FindAccountantsOperationCompleted Is Nothing) Then
                Me.FindAccountantsOperationCompleted = AddressOf Me.OnFindAccountantsOperationCompleted
            End If
            ' No values are sent, matching FindAccountants.
            Me.InvokeAsync("FindAccountants", New Object(-1) {}, Me.FindAccountantsOperationCompleted, userState)
        End Sub
        
        Private Sub OnFindAccountantsOperationCompleted(ByVal arg As Object)
            If (Not (Me.FindAccountantsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FindAccountantsCompleted(Me, New FindAccountantsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.updates.example/FindDealers2012", RequestNamespace:="http://web.updates.example/", ResponseNamespace:="http://web.updates.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FindDealers2012(ByVal intCountryType As Integer) As System.Data.DataSet
            ' intCountryType is boxed into the Object array and sent as an integer element.
            ' Nothing here checks its range, so any Integer value reaches the server.
            Dim results() As Object = Me.Invoke("FindDealers2012", New Object() {intCountryType})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub FindDealers2012Async(ByVal intCountryType As Integer)
            Me.FindDealers2012Async(intCountryType, Nothing)
        End Sub
        
        Public Overloads Sub FindDealers2012Async(ByVal intCountryType As Integer, ByVal userState As Object)
            If (Me.FindDealers2012OperationCompleted Is Nothing) Then
                Me.FindDealers2012OperationCompleted = AddressOf Me.OnFindDealers2012OperationCompleted
            End If
            ' One integer is sent, as in FindDealers2012.
            Me.InvokeAsync("FindDealers2012", New Object() {intCountryType}, Me.FindDealers2012OperationCompleted, userState)
        End Sub
        
        Private Sub OnFindDealers2012OperationCompleted(ByVal arg As Object)
            If (Not (Me.FindDealers2012CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FindDealers2012Completed(Me, New FindDealers2012CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.updates.example/FindAccountants2012", RequestNamespace:="http://web.updates.example/", ResponseNamespace:="http://web.updates.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FindAccountants2012(ByVal intCountryType As Integer) As System.Data.DataSet
            ' Same single intCountryType as FindDealers2012. The two calls differ only in the
            ' operation name.
            Dim results() As Object = Me.Invoke("FindAccountants2012", New Object() {intCountryType})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub FindAccountants2012Async(ByVal intCountryType As Integer)
            Me.FindAccountants2012Async(intCountryType, Nothing)
        End Sub
        
        Public Overloads Sub FindAccountants2012Async(ByVal intCountryType As Integer, ByVal userState As Object)
            If (Me.FindAccountants2012OperationCompleted Is Nothing) Then
                Me.FindAccountants2012OperationCompleted = AddressOf Me.OnFindAccountants2012OperationCompleted
            End If
            ' One integer is sent, matching FindAccountants2012.
            Me.InvokeAsync("FindAccountants2012", New Object() {intCountryType}, Me.FindAccountants2012OperationCompleted, userState)
        End Sub
        
        Private Sub OnFindAccountants2012OperationCompleted(ByVal arg As Object)
            If (Not (Me.FindAccountants2012CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FindAccountants2012Completed(Me, New FindAccountants2012CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.updates.example/UpdatesCheck", RequestNamespace:="http://web.updates.example/", ResponseNamespace:="http://web.updates.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdatesCheck(ByVal uidVal As String, ByVal uidVal2 As String, ByVal YearRelease As Integer, ByVal Product As Integer, ByVal BuildOn As Integer) As clUpdate
            ' The two identifier strings come first, then YearRelease, Product and BuildOn as
            ' integer elements in that order. The client does not check their ranges.
            Dim results() As Object = Me.Invoke("UpdatesCheck", New Object() {uidVal, uidVal2, YearRelease, Product, BuildOn})
            ' clUpdate is deserialized from the response. A Nothing return converts to Nothing, so
            ' callers must test for it before reading members.
            Return CType(results(0),clUpdate)
        End Function
        
        Public Overloads Sub UpdatesCheckAsync(ByVal uidVal As String, ByVal uidVal2 As String, ByVal YearRelease As Integer, ByVal Product As Integer, ByVal BuildOn As Integer)
            Me.UpdatesCheckAsync(uidVal, uidVal2, YearRelease, Product, BuildOn, Nothing)
        End Sub
        
        Public Overloads Sub UpdatesCheckAsync(ByVal uidVal As String, ByVal uidVal2 As String, ByVal YearRelease As Integer, ByVal Product As Integer, ByVal BuildOn As Integer, ByVal userState As Object)
            If (Me.UpdatesCheckOperationCompleted Is Nothing) Then
                Me.UpdatesCheckOperationCompleted = AddressOf Me.OnUpdatesCheckOperationCompleted
            End If
            ' Same five values, in the same order, as UpdatesCheck.
            Me.InvokeAsync("UpdatesCheck", New Object() {uidVal, uidVal2, YearRelease, Product, BuildOn}, Me.UpdatesCheckOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdatesCheckOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdatesCheckCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UpdatesCheckCompletedEventArgs receives Results, whose first element is the
                ' clUpdate or Nothing.
                RaiseEvent UpdatesCheckCompleted(Me, New UpdatesCheckCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.updates.example/UpdatesCheck2023", RequestNamespace:="http://web.updates.example/", ResponseNamespace:="http://web.updates.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdatesCheck2023(ByVal uidVal As String, ByVal uidVal2 As String, ByVal YearRelease As Integer, ByVal Product As Integer, ByVal BuildOn As Integer, ByVal CountryType As Integer) As clUpdate
            ' This is UpdatesCheck plus CountryType as the sixth element. Both return clUpdate,
            ' but they are separate server operations with separate actions.
            Dim results() As Object = Me.Invoke("UpdatesCheck2023", New Object() {uidVal, uidVal2, YearRelease, Product, BuildOn, CountryType})
            Return CType(results(0),clUpdate)
        End Function
        
        Public Overloads Sub UpdatesCheck2023Async(ByVal uidVal As String, ByVal uidVal2 As String, ByVal YearRelease As Integer, ByVal Product As Integer, ByVal BuildOn As Integer, ByVal CountryType As Integer)
            Me.UpdatesCheck2023Async(uidVal, uidVal2, YearRelease, Product, BuildOn, CountryType, Nothing)
        End Sub
        
        Public Overloads Sub UpdatesCheck2023Async(ByVal uidVal As String, ByVal uidVal2 As String, ByVal YearRelease As Integer, ByVal Product As Integer, ByVal BuildOn As Integer, ByVal CountryType As Integer, ByVal userState As Object)
            If (Me.UpdatesCheck2023OperationCompleted Is Nothing) Then
                Me.UpdatesCheck2023OperationCompleted = AddressOf Me.OnUpdatesCheck2023OperationCompleted
            End If
            ' Six values are sent, with CountryType last, as in UpdatesCheck2023.
            Me.InvokeAsync("UpdatesCheck2023", New Object() {uidVal, uidVal2, YearRelease, Product, BuildOn, CountryType}, Me.UpdatesCheck2023OperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdatesCheck2023OperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdatesCheck2023CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdatesCheck2023Completed(Me, New UpdatesCheck2023CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.updates.example/RegisterUsingPrevRelease", RequestNamespace:="http://web.updates.example/", ResponseNamespace:="http://web.updates.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RegisterUsingPrevRelease(ByVal InstallKeyPrev As String, ByVal InstallKey As String, ByVal HDDSerial As String, ByVal ProductID As String, ByVal uidVal As String, ByVal uidVal2 As String, ByVal CoName As String, ByVal Contact As String, ByVal Address As String, ByVal City As String, ByVal Prov As String, ByVal Postal As String, ByVal Country As String, ByVal Phone As String, ByVal Fax As String, ByVal Email As String, ByVal MachineName As String, ByVal OSv As String, ByVal SoftV As String, ByVal ProductNumber As Integer) As clRegister
            ' InstallKeyPrev comes first, then the same values as Register up to ProductNumber,
            ' without SEDAClient, MajorDivision and MajorGroup: 20 in all. InstallKeyPrev and
            ' InstallKey are both String, so swapping them at a call site compiles without
            ' warning.
            Dim results() As Object = Me.Invoke("RegisterUsingPrevRelease", New Object() {InstallKeyPrev, InstallKey, HDDSerial, ProductID, uidVal, uidVal2, CoName, Contact, Address, City, Prov, Postal, Country, Phone, Fax, Email, MachineName, OSv, SoftV, ProductNumber})
            Return CType(results(0),clRegister)
        End Function
        
        Public Overloads Sub RegisterUsingPrevReleaseAsync(ByVal InstallKeyPrev As String, ByVal InstallKey As String, ByVal HDDSerial As String, ByVal ProductID As String, ByVal uidVal As String, ByVal uidVal2 As String, ByVal CoName As String, ByVal Contact As String, ByVal Address As String, ByVal City As String, ByVal Prov As String, ByVal Postal As String, ByVal Country As String, ByVal Phone As String, ByVal Fax As String, ByVal Email As String, ByVal MachineName As String, ByVal OSv As String, ByVal SoftV As String, ByVal ProductNumber As Integer)
            Me.RegisterUsingPrevReleaseAsync(InstallKeyPrev, InstallKey, HDDSerial, ProductID, uidVal, uidVal2, CoName, Contact, Address, City, Prov, Postal, Country, Phone, Fax, Email, MachineName, OSv, SoftV, ProductNumber, Nothing)
        End Sub
        
        Public Overloads Sub RegisterUsingPrevReleaseAsync(ByVal InstallKeyPrev As String, ByVal InstallKey As String, ByVal HDDSerial As String, ByVal ProductID As String, ByVal uidVal As String, ByVal uidVal2 As String, ByVal CoName As String, ByVal Contact As String, ByVal Address As String, ByVal City As String, ByVal Prov As String, ByVal Postal As String, ByVal Country As String, ByVal Phone As String, ByVal Fax As String, ByVal Email As String, ByVal MachineName As String, ByVal OSv As String, ByVal SoftV As String, ByVal ProductNumber As Integer, ByVal userState As Object)
            If (Me.RegisterUsingPrevReleaseOperationCompleted Is Nothing) Then
                Me.RegisterUsingPrevReleaseOperationCompleted = AddressOf Me.OnRegisterUsingPrevReleaseOperationCompleted
            End If
            ' Twenty values are sent, in the same order as RegisterUsingPrevRelease.
            Me.InvokeAsync("RegisterUsingPrevRelease", New Object() {InstallKeyPrev, InstallKey, HDDSerial, ProductID, uidVal, uidVal2, CoName, Contact, Address, City, Prov, Postal, Country, Phone, Fax, Email, MachineName, OSv, SoftV, ProductNumber}, Me.RegisterUsingPrevReleaseOperationCompleted, userState)
        End Sub
        
        Private Sub OnRegisterUsingPrevReleaseOperationCompleted(ByVal arg As Object)
            If (Not (Me.RegisterUsingPrevReleaseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The clRegister result arrives in Results at index 0, as for Register.
                RaiseEvent RegisterUsingPrevReleaseCompleted(Me, New RegisterUsingPrevReleaseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.updates.example/ReturnProductActiveFlag", RequestNamespace:="http://web.updates.example/", ResponseNamespace:="http://web.updates.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReturnProductActiveFlag(ByVal InstallKey As String) As Boolean
            ' The install key is the only value sent.
            Dim results() As Object = Me.Invoke("ReturnProductActiveFlag", New Object() {InstallKey})
            ' CType of Nothing to Boolean yields False. An empty return value therefore reads the
            ' same as a product the service reports as inactive.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub ReturnProductActiveFlagAsync(ByVal InstallKey As String)
            Me.ReturnProductActiveFlagAsync(InstallKey, Nothing)
        End Sub
        
        Public Overloads Sub ReturnProductActiveFlagAsync(ByVal InstallKey As String, ByVal userState As Object)
            If (Me.ReturnProductActiveFlagOperationCompleted Is Nothing) Then
                Me.ReturnProductActiveFlagOperationCompleted = AddressOf Me.OnReturnProductActiveFlagOperationCompleted
            End If
            Me.InvokeAsync("ReturnProductActiveFlag", New Object() {InstallKey}, Me.ReturnProductActiveFlagOperationCompleted, userState)
        End Sub
        
        Private Sub OnReturnProductActiveFlagOperationCompleted(ByVal arg As Object)
            If (Not (Me.ReturnProductActiveFlagCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Boolean result is boxed in Results at index 0 and passed on unchanged.
                RaiseEvent ReturnProductActiveFlagCompleted(Me, New ReturnProductActiveFlagCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.updates.example/GetUsersCount", RequestNamespace:="http://web.updates.example/", ResponseNamespace:="http://web.updates.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUsersCount(ByVal stryKeyCode As String) As System.Data.DataTable
            ' The key code string is the only value sent.
            Dim results() As Object = Me.Invoke("GetUsersCount", New Object() {stryKeyCode})
            ' The DataTable is rebuilt from the XML in the response. Its columns come from the
            ' server, not from this client.
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        Public Overloads Sub GetUsersCountAsync(ByVal stryKeyCode As String)
            Me.GetUsersCountAsync(stryKeyCode, Nothing)
        End Sub
        
        Public Overloads Sub GetUsersCountAsync(ByVal stryKeyCode As String, ByVal userState As Object)
            If (Me.GetUsersCountOperationCompleted Is Nothing) Then
                Me.GetUsersCountOperationCompleted = AddressOf Me.OnGetUsersCountOperationCompleted
            End If
            ' One string is sent, as in GetUsersCount.
            Me.InvokeAsync("GetUsersCount", New Object() {stryKeyCode}, Me.GetUsersCountOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetUsersCountOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetUsersCountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetUsersCountCompleted(Me, New GetUsersCountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.updates.example/GetRegisteredUserDetails", RequestNamespace:="http://web.updates.example/", ResponseNamespace:="http://web.updates.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetRegisteredUserDetails(ByVal stryKeyCode As String) As System.Data.DataTable
            ' GetUsersCount, GetRegisteredUserDetails and GetActivatedUserDetails each send only
            ' stryKeyCode and return a DataTable. The name string alone selects which server
            ' operation runs.
            Dim results() As Object = Me.Invoke("GetRegisteredUserDetails", New Object() {stryKeyCode})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        Public Overloads Sub GetRegisteredUserDetailsAsync(ByVal stryKeyCode As String)
            Me.GetRegisteredUserDetailsAsync(stryKeyCode, Nothing)
        End Sub
        
        Public Overloads Sub GetRegisteredUserDetailsAsync(ByVal stryKeyCode As String, ByVal userState As Object)
            If (Me.GetRegisteredUserDetailsOperationCompleted Is Nothing) Then
                Me.GetRegisteredUserDetailsOperationCompleted = AddressOf Me.OnGetRegisteredUserDetailsOperationCompleted
            End If
            ' One string is sent, matching GetRegisteredUserDetails.
            Me.InvokeAsync("GetRegisteredUserDetails", New Object() {stryKeyCode}, Me.GetRegisteredUserDetailsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetRegisteredUserDetailsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetRegisteredUserDetailsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetRegisteredUserDetailsCompleted(Me, New GetRegisteredUserDetailsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://web.updates.example/GetActivatedUserDetails", RequestNamespace:="http://web.updates.example/", ResponseNamespace:="http://web.updates.example/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetActivatedUserDetails(ByVal stryKeyCode As String) As System.Data.DataTable
            ' Same single-string request as GetRegisteredUserDetails, under a different operation
            ' name.
            Dim results() As Object = Me.Invoke("GetActivatedUserDetails", New Object() {stryKeyCode})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        Public Overloads Sub GetActivatedUserDetailsAsync(ByVal stryKeyCode As String)
            Me.GetActivatedUserDetailsAsync(stryKeyCode, Nothing)
        End Sub
        
        Public Overloads Sub GetActivatedUserDetailsAsync(ByVal stryKeyCode As String, ByVal userState As Object)
            If (Me.GetActivatedUserDetailsOperationCompleted Is Nothing) Then
                Me.GetActivatedUserDetailsOperationCompleted = AddressOf Me.OnGetActivatedUserDetailsOperationCompleted
            End If
            ' One string is sent, matching GetActivatedUserDetails.
            Me.InvokeAsync("GetActivatedUserDetails", New Object() {stryKeyCode}, Me.GetActivatedUserDetailsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetActivatedUserDetailsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetActivatedUserDetailsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetActivatedUserDetailsCompleted(Me, New GetActivatedUserDetailsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This cancels the pending asynchronous call started with the same userState. The
        ''' Completed event still fires for that call, with Cancelled set to True. A synchronous
        ''' call already in progress is not affected.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Shadows only hides the base method, and this body forwards unchanged. A call through
            ' a base-class reference therefore behaves the same.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Returns True only when the host text is localhost, in any letter case, and the port is
        ''' 1024 or above. Example: localhost on port 8080 gives True. Localhost over http with no
        ''' port uses 80 and gives False. A numeric loopback host on 8080 also gives False, because
        ''' the host is compared as text and not resolved.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A Nothing address returns False here before any parsing, so a proxy with no address
            ' is never treated as local.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' New System.Uri needs an absolute URI. A relative or malformed string throws
            ' UriFormatException, which passes uncaught up through the Url setter or the
            ' constructor.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Port holds the explicit port or, when none is written, the scheme's default. An
            ' https localhost address without a port therefore reports 443 and fails the test
            ' against 1024.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                ' Both tests passed: the address is localhost on a port of 1024 or more.
                Return true
            End If
            ' Any other host, or localhost on a port below 1024, ends here.
            Return false
        End Function
    End Class
    
End Namespace
