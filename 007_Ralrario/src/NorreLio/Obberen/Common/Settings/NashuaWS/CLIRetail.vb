Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace NorreLio.Obberen.Common.Settings.NashuaWS
    
    ''' <summary>
    ''' This is a SOAP-over-HTTP client for the CLIRetailSoap binding. Each operation has a blocking
    ''' method, two Async overloads, a private completion handler and a Completed event. Apart from
    ''' the cached callbacks and the credentials flag, it keeps no state between calls. Any
    ''' reference, session or order number a later call needs must be held by the caller.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="CLIRetailSoap", [Namespace]:="TSS.CLIRetail/")>  _
    Public Class CLIRetail
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each of these is one completion callback per operation. It stays Nothing until that
        ''' operation's first Async call.
        ''' </summary>
        Private LoginOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Holds the delegate for OnLogoutOperationCompleted. LogoutAsync(userState) creates it on
        ''' the first async logout, and every later logout reuses it.
        ''' </summary>
        Private LogoutOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' ReconciliationAsync(userState) sets this on first use. InvokeAsync then returns each
        ''' reconciliation completion through it.
        ''' </summary>
        Private ReconciliationOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Once bound to OnGetMerchantDetailsOperationCompleted, it stays bound, because nothing in
        ''' the class sets it back to Nothing.
        ''' </summary>
        Private GetMerchantDetailsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This is kept apart from the GetMerchantDetails field, so a finished update raises only
        ''' UpdateMerchantDetailsCompleted and never the read event.
        ''' </summary>
        Private UpdateMerchantDetailsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Only MerchantBalanceAsync(userState) reads or writes this field.
        ''' </summary>
        Private MerchantBalanceOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' VoucherOrder and VoucherOrderWithDelivery read the same response type, but each has its
        ''' own callback field, so their completions reach different events.
        ''' </summary>
        Private VoucherOrderOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Bound the first time the three-argument VoucherOrderWithDeliveryAsync overload runs,
        ''' whichever overload the caller used.
        ''' </summary>
        Private VoucherOrderWithDeliveryOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Resend completions travel through this field to VoucherOrderResendCompleted, separate
        ''' from the plain order callback, even though both responses are read as
        ''' VoucherOrderResponseData.
        ''' </summary>
        Private VoucherOrderResendOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Bound on the first VoucherOrderReversalAsync call. Every later reversal started on this
        ''' instance reuses the same delegate.
        ''' </summary>
        Private VoucherOrderReversalOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Set lazily by VoucherStockLevelsAsync(levelType, userState) and used only for
        ''' stock-level completions.
        ''' </summary>
        Private VoucherStockLevelsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The callback for AirtimeVendorsAsync, created when that method first runs.
        ''' </summary>
        Private AirtimeVendorsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Kept separate from the AirtimeVendors field, even though both operations take no
        ''' arguments, so each one's completion reaches its own event.
        ''' </summary>
        Private AirtimeVoucherCodesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Each validate operation has its own field, so a VodacomPinlessValidate completion never
        ''' reaches MTNPinlessValidateCompleted or _8taPinlessValidateCompleted.
        ''' </summary>
        Private VodacomPinlessValidateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Uses the lower-case "_8ta" spelling, matching _8taPinlessValidateAsync and
        ''' On_8taPinlessValidateOperationCompleted. The recharge field further down uses "_8TA"
        ''' instead.
        ''' </summary>
        Private _8taPinlessValidateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Bound by MTNPinlessValidateAsync on its first call and reused afterwards.
        ''' </summary>
        Private MTNPinlessValidateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The callback for VodacomPinlessRechargeAsync. VodacomPinlessRechargePushAsync keeps its
        ''' own field, even though both read the same response type.
        ''' </summary>
        Private VodacomPinlessRechargeOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Bound by the four-argument CellCPinlessRechargeAsync overload.
        ''' </summary>
        Private CellCPinlessRechargeOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Status checks complete through this field, apart from the recharge callback above, so a
        ''' status result raises only CellCPinlessRechargeStatusCompleted.
        ''' </summary>
        Private CellCPinlessRechargeStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The callback for VodacomPinlessRechargePushAsync, created on first use.
        ''' </summary>
        Private VodacomPinlessRechargePushOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The "_8TA" spelling here must stay in step with _8TAPinlessRechargeAsync, which assigns
        ''' it, and with its handler.
        ''' </summary>
        Private _8TAPinlessRechargeOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Bound by MTNPinlessRechargeAsync. Bundle recharges use the next field.
        ''' </summary>
        Private MTNPinlessRechargeOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The callback for MTNPinlessBundleRechargeAsync, kept separate from plain recharges
        ''' although both read MTNPinlessRechargeResponseData.
        ''' </summary>
        Private MTNPinlessBundleRechargeOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Bound by GetProductResponseDataBundlesAsync. GetAllDataBundlesAsync keeps its own field.
        ''' </summary>
        Private GetProductResponseDataBundlesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The callback for GetAllDataBundlesAsync, created on first use.
        ''' </summary>
        Private GetAllDataBundlesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Bound by ElectricityStartTransactionAsync on its first call.
        ''' </summary>
        Private ElectricityStartTransactionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Prevend, Vend, VendConfirm and Reprint each keep a separate callback, although all four
        ''' read ElectricityVendResponseData, so the event that fires tells which step finished.
        ''' </summary>
        Private ElectricityPrevendOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Bound by the six-argument ElectricityVendAsync overload.
        ''' </summary>
        Private ElectricityVendOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The callback for ElectricityVendConfirmAsync, created on first use.
        ''' </summary>
        Private ElectricityVendConfirmOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Bound by ElectricityReprintAsync on its first call.
        ''' </summary>
        Private ElectricityReprintOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Keeps the "Muncipality" spelling used by the matching Async method and handler. Renaming
        ''' one of them means renaming all three.
        ''' </summary>
        Private MuncipalityValidateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The callback for MuncipalityConfirmAsync, created on first use.
        ''' </summary>
        Private MuncipalityConfirmOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Bound by MuncipalityReprintByRecipetNoAsync. The field name follows that operation's
        ''' spelling exactly.
        ''' </summary>
        Private MuncipalityReprintByRecipetNoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The callback for GetMunicipalityListAsync. This is the one municipality operation whose
        ''' name is spelled "Municipality".
        ''' </summary>
        Private GetMunicipalityListOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' While this is False, the Url setter may switch default credentials off. It becomes True
        ''' once the caller assigns UseDefaultCredentials, or at construction when the URL is not
        ''' local.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' The constructor reads the endpoint from settings and decides the initial
        ''' UseDefaultCredentials from whether that URL is local.
        ''' </summary>
        Public Sub New()
            ' The base constructor runs first, so the base Url and UseDefaultCredentials already
            ' hold their defaults when the settings value is assigned below.
            MyBase.New
            ' The endpoint comes from application settings. It is assigned through the shadowed
            ' Url property, so it goes through the same credential check as any later change.
            Me.Url = My.MySettings.Default.RentaNo_NashuaWS_CLIRetail
            ' Default credentials are turned on only for a local-host URL on a port of 1024 or
            ' above, as decided by IsLocalFileSystemWebService.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' With this on, requests authenticate with the default credentials of the identity
                ' the process runs under.
                Me.UseDefaultCredentials = true
                ' This line must stay after the one above. Assigning through the shadowed
                ' UseDefaultCredentials property also sets useDefaultCredentialsSetExplicitly to
                ' True, and this line sets it back to False. That keeps the Url setter free to
                ' turn the default credentials off when the URL later moves away from the local
                ' host. If the two lines were swapped, the flag would stay True and the
                ' credentials would stay on for whatever URL is set next.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local URL the flag is set to True without touching
                ' UseDefaultCredentials, so it keeps the base class default. Later Url changes
                ' then never alter it.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' This property is declared Shadows, not Overrides. Code that holds this object as
        ''' SoapHttpClientProtocol or WebClientProtocol calls the base Url property and skips the
        ''' credential handling here entirely.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' Reads straight from the base, so the getter returns the same value whether the
                ' last write came through this property or through a base-type reference.
                Return MyBase.Url
            End Get
            Set
                ' Default credentials are cleared only when all three hold: the old URL is local,
                ' no explicit choice has been made, and the new URL is not local. AndAlso stops at
                ' the first False, so the new value is parsed only when the first two hold.
                ' Otherwise it is stored with no check here. Example: built with a localhost URL
                ' on port 8080 (flag False), then set to a URL on another host, gives True, True,
                ' True, and credentials go off.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes the base property, not the shadowed one, so the flag stays
                    ' False. Nothing in this setter ever turns credentials back on, so switching
                    ' back to a local URL later leaves them off.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The base Url is written only after the check above, because the check has to
                ' read the old value from MyBase.Url. Writing it first would make the old and new
                ' values the same, so the credentials would never be cleared.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any assignment, True or False, counts as an explicit choice. After that, the Url setter
        ''' never changes UseDefaultCredentials again. Because this is also Shadows, an assignment
        ''' through a base-type reference does not set the flag.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' Reading does not involve the flag. Only the setter below changes it.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' The base value is written before the flag. Both writes happen on every
                ' assignment, even when the value is unchanged.
                MyBase.UseDefaultCredentials = value
                ' After construction nothing in the class sets this back to False, so one explicit
                ' assignment fixes the behaviour for the life of the object.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each event is raised once per Async call that completes, and only if a handler is
        ''' attached at that moment.
        ''' </summary>
        Public Event LoginCompleted As LoginCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnLogoutOperationCompleted with Me as sender, so one handler shared by several
        ''' clients can tell which client finished.
        ''' </summary>
        Public Event LogoutCompleted As LogoutCompletedEventHandler
        
        Public Event ReconciliationCompleted As ReconciliationCompletedEventHandler
        
        ''' <summary>
        ''' Raised once per GetMerchantDetailsAsync call. The blocking GetMerchantDetails never
        ''' raises it.
        ''' </summary>
        Public Event GetMerchantDetailsCompleted As GetMerchantDetailsCompletedEventHandler
        
        ''' <summary>
        ''' Signals the end of UpdateMerchantDetailsAsync. The payload is read as BaseResponse, not
        ''' as merchant data.
        ''' </summary>
        Public Event UpdateMerchantDetailsCompleted As UpdateMerchantDetailsCompletedEventHandler
        
        ''' <summary>
        ''' The handler check happens at completion time. A handler attached while a
        ''' MerchantBalanceAsync call is still in flight therefore still receives that call's
        ''' result.
        ''' </summary>
        Public Event MerchantBalanceCompleted As MerchantBalanceCompletedEventHandler
        
        ''' <summary>
        ''' Fires only for VoucherOrderAsync. Delivery orders raise
        ''' VoucherOrderWithDeliveryCompleted instead, though both are read as
        ''' VoucherOrderResponseData.
        ''' </summary>
        Public Event VoucherOrderCompleted As VoucherOrderCompletedEventHandler
        
        Public Event VoucherOrderWithDeliveryCompleted As VoucherOrderWithDeliveryCompletedEventHandler
        
        ''' <summary>
        ''' Resend completions land here, not on VoucherOrderCompleted.
        ''' </summary>
        Public Event VoucherOrderResendCompleted As VoucherOrderResendCompletedEventHandler
        
        ''' <summary>
        ''' Raised when VoucherOrderReversalAsync finishes. Its payload is a BaseResponse.
        ''' </summary>
        Public Event VoucherOrderReversalCompleted As VoucherOrderReversalCompletedEventHandler
        
        ''' <summary>
        ''' The event arguments do not repeat levelType. A handler that must know which level it
        ''' asked for has to get it from userState.
        ''' </summary>
        Public Event VoucherStockLevelsCompleted As VoucherStockLevelsCompletedEventHandler
        
        Public Event AirtimeVendorsCompleted As AirtimeVendorsCompletedEventHandler
        
        Public Event AirtimeVoucherCodesCompleted As AirtimeVoucherCodesCompletedEventHandler
        
        ''' <summary>
        ''' The four input strings are not carried in the arguments, which hold only Results, Error,
        ''' Cancelled and UserState. Pass anything the handler needs through userState.
        ''' </summary>
        Public Event VodacomPinlessValidateCompleted As VodacomPinlessValidateCompletedEventHandler
        
        ''' <summary>
        ''' The lower-case "_8ta" event, raised by On_8taPinlessValidateOperationCompleted.
        ''' </summary>
        Public Event _8taPinlessValidateCompleted As _8taPinlessValidateCompletedEventHandler
        
        Public Event MTNPinlessValidateCompleted As MTNPinlessValidateCompletedEventHandler
        
        ''' <summary>
        ''' Raised for VodacomPinlessRechargeAsync only. Push requests raise
        ''' VodacomPinlessRechargePushCompleted instead.
        ''' </summary>
        Public Event VodacomPinlessRechargeCompleted As VodacomPinlessRechargeCompletedEventHandler
        
        Public Event CellCPinlessRechargeCompleted As CellCPinlessRechargeCompletedEventHandler
        
        ''' <summary>
        ''' Raised for CellCPinlessRechargeStatusAsync, with the response read as
        ''' CellCStatusCheckResponseData.
        ''' </summary>
        Public Event CellCPinlessRechargeStatusCompleted As CellCPinlessRechargeStatusCompletedEventHandler
        
        Public Event VodacomPinlessRechargePushCompleted As VodacomPinlessRechargePushCompletedEventHandler
        
        ''' <summary>
        ''' The upper-case "_8TA" event for recharges, distinct from the "_8ta" validate event
        ''' above.
        ''' </summary>
        Public Event _8TAPinlessRechargeCompleted As _8TAPinlessRechargeCompletedEventHandler
        
        Public Event MTNPinlessRechargeCompleted As MTNPinlessRechargeCompletedEventHandler
        
        ''' <summary>
        ''' Bundle and plain recharges can be told apart by which event fires, since both read
        ''' MTNPinlessRechargeResponseData.
        ''' </summary>
        Public Event MTNPinlessBundleRechargeCompleted As MTNPinlessBundleRechargeCompletedEventHandler
        
        Public Event GetProductResponseDataBundlesCompleted As GetProductResponseDataBundlesCompletedEventHandler
        
        ''' <summary>
        ''' Both bundle events carry results read as ListGetProductResponseDataBundles.
        ''' </summary>
        Public Event GetAllDataBundlesCompleted As GetAllDataBundlesCompletedEventHandler
        
        Public Event ElectricityStartTransactionCompleted As ElectricityStartTransactionCompletedEventHandler
        
        Public Event ElectricityPrevendCompleted As ElectricityPrevendCompletedEventHandler
        
        ''' <summary>
        ''' ElectricityVendAsync completions arrive here, separate from the Prevend, VendConfirm and
        ''' Reprint events.
        ''' </summary>
        Public Event ElectricityVendCompleted As ElectricityVendCompletedEventHandler
        
        Public Event ElectricityVendConfirmCompleted As ElectricityVendConfirmCompletedEventHandler
        
        Public Event ElectricityReprintCompleted As ElectricityReprintCompletedEventHandler
        
        Public Event MuncipalityValidateCompleted As MuncipalityValidateCompletedEventHandler
        
        Public Event MuncipalityConfirmCompleted As MuncipalityConfirmCompletedEventHandler
        
        Public Event MuncipalityReprintByRecipetNoCompleted As MuncipalityReprintByRecipetNoCompletedEventHandler
        
        ''' <summary>
        ''' Raised for GetMunicipalityListAsync. Its spelling differs from the three Muncipality
        ''' events above.
        ''' </summary>
        Public Event GetMunicipalityListCompleted As GetMunicipalityListCompletedEventHandler
        
        ''' <summary>
        ''' The SOAP action "TSS.CLIRetail/Login" and the namespaces must match the service exactly.
        ''' With Wrapped literal style, each parameter name becomes an XML element name in the
        ''' request, so renaming userName or password changes what the server receives even though
        ''' VB callers still compile. The same applies to every operation in this class.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("TSS.CLIRetail/Login", RequestNamespace:="TSS.CLIRetail/", ResponseNamespace:="TSS.CLIRetail/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Login(ByVal userName As String, ByVal password As String) As LoginResponseData
            ' Invoke finds this method by the name string and serializes the array by position.
            ' The string must equal the method name, and the array order must follow the parameter
            ' list. The password is written into the request body exactly as passed, so its
            ' protection in transit depends on the URL scheme. The call blocks until a response
            ' arrives or Timeout expires. A SOAP fault comes back as a thrown SoapException. After
            ' a timeout or a dropped connection, nothing here shows whether the server acted on
            ' the request, and no retry is made.
            Dim results() As Object = Me.Invoke("Login", New Object() {userName, password})
            ' results(0) is the single return value, because the operation has no ByRef parameters
            ' that would add more elements.
            Return CType(results(0),LoginResponseData)
        End Function
        
        ''' <summary>
        ''' This overload passes Nothing as userState. Calls made through it cannot be told apart in
        ''' the handler, and CancelAsync cannot single one out.
        ''' </summary>
        Public Overloads Sub LoginAsync(ByVal userName As String, ByVal password As String)
            ' Passing Nothing keeps a single code path: both overloads end in the three-argument
            ' version and share its callback field.
            Me.LoginAsync(userName, password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns once the request is handed off. An error reply or network failure does not throw
        ''' here. It arrives later in the Error property of the event arguments.
        ''' </summary>
        Public Overloads Sub LoginAsync(ByVal userName As String, ByVal password As String, ByVal userState As Object)
            ' The callback delegate is created on first use and reused for every later call. Each
            ' operation has its own field, so each completion reaches only its own event.
            If (Me.LoginOperationCompleted Is Nothing) Then
                ' If two threads start their first LoginAsync at the same moment, both may create
                ' a delegate. Either works, because each points at the same handler on this
                ' instance.
                Me.LoginOperationCompleted = AddressOf Me.OnLoginOperationCompleted
            End If
            ' InvokeAsync returns at once. The completion callback is posted through the
            ' SynchronizationContext that is current at this call, so in a UI application the
            ' handlers run on the UI thread. userState is passed unchanged to the event arguments
            ' and is the key that CancelAsync matches on.
            Me.InvokeAsync("Login", New Object() {userName, password}, Me.LoginOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' InvokeAsync calls this once for each LoginAsync call that finishes or is cancelled,
        ''' passing the outcome as an Object.
        ''' </summary>
        Private Sub OnLoginOperationCompleted(ByVal arg As Object)
            ' LoginCompletedEvent is the hidden backing field that VB creates for the
            ' LoginCompleted event, and it is Nothing when no handler is attached. In that case
            ' the completion, including any error, is dropped without notice. Attach the handler
            ' before calling LoginAsync. If the event is renamed, this field name changes with it.
            ' The same pattern holds for every OnXxxOperationCompleted method below.
            If (Not (Me.LoginCompletedEvent) Is Nothing) Then
                ' arg is always the InvokeCompletedEventArgs that InvokeAsync produces. Error and
                ' Cancelled are forwarded as they are, so the handler must check them before using
                ' the result.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The whole Results array is handed over, not results(0), so
                ' LoginCompletedEventArgs decides how the LoginResponseData is read.
                RaiseEvent LoginCompleted(Me, New LoginCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Logout takes no arguments, and this class stores nothing from Login. Anything linking
        ''' the two calls has to travel outside these parameters. If the service tracks the login by
        ''' cookie, the caller must give this object a CookieContainer, because none is set here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("TSS.CLIRetail/Logout", RequestNamespace:="TSS.CLIRetail/", ResponseNamespace:="TSS.CLIRetail/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Logout() As BaseResponse
            ' New Object(-1) {} is an empty array. The -1 is the upper bound, which gives zero
            ' elements, for an operation that takes no parameters.
            Dim results() As Object = Me.Invoke("Logout", New Object(-1) {})
            ' If the response carries no result element, results(0) is Nothing and so is the value
            ' returned. Test the BaseResponse before reading its members.
            Return CType(results(0),BaseResponse)
        End Function
        
        Public Overloads Sub LogoutAsync()
            ' Same no-state shortcut as LoginAsync. A logout started here carries Nothing as its
            ' state.
            Me.LogoutAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Takes only userState, because the operation has no inputs of its own.
        ''' </summary>
        Public Overloads Sub LogoutAsync(ByVal userState As Object)
            If (Me.LogoutOperationCompleted Is Nothing) Then
                Me.LogoutOperationCompleted = AddressOf Me.OnLogoutOperationCompleted
            End If
            ' InvokeAsync finds the Logout method by this name and builds the message from its
            ' attribute and parameter list. The name string and the array length must match that
            ' method.
            Me.InvokeAsync("Logout", New Object(-1) {}, Me.LogoutOperationCompleted, userState)
        End Sub
        
        Private Sub OnLogoutOperationCompleted(ByVal arg As Object)
            If (Not (Me.LogoutCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState is passed through unchanged, so a handler can match this completion to
                ' the object given to LogoutAsync(userState).
                RaiseEvent LogoutCompleted(Me, New LogoutCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Reconciliation takes no arguments, so the same point about state between calls applies
        ''' as for Logout.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("TSS.CLIRetail/Reconciliation", RequestNamespace:="TSS.CLIRetail/", ResponseNamespace:="TSS.CLIRetail/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Reconciliation() As ReconciliationResponseData
            ' No inputs are sent. Nothing in this request selects what the reconciliation covers.
            Dim results() As Object = Me.Invoke("Reconciliation", New Object(-1) {})
            ' Cast to ReconciliationResponseData. A missing result element gives Nothing, which
            ' passes through the cast unchanged.
            Return CType(results(0),ReconciliationResponseData)
        End Function
        
        Public Overloads Sub ReconciliationAsync()
            Me.ReconciliationAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Follows the same lazy-callback step as the other Async methods before handing an empty
        ''' array to InvokeAsync.
        ''' </summary>
        Public Overloads Sub ReconciliationAsync(ByVal userState As Object)
            If (Me.ReconciliationOperationCompleted Is Nothing) Then
                Me.ReconciliationOperationCompleted = AddressOf Me.OnReconciliationOperationCompleted
            End If
            Me.InvokeAsync("Reconciliation", New Object(-1) {}, Me.ReconciliationOperationCompleted, userState)
        End Sub
        
        Private Sub OnReconciliationOperationCompleted(ByVal arg As Object)
            If (Not (Me.ReconciliationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw Results array goes into ReconciliationCompletedEventArgs, which is left
                ' to extract the typed result.
                RaiseEvent ReconciliationCompleted(Me, New ReconciliationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' GetMerchantDetails takes no arguments. Which merchant it returns is not decided by
        ''' anything in this call.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("TSS.CLIRetail/GetMerchantDetails", RequestNamespace:="TSS.CLIRetail/", ResponseNamespace:="TSS.CLIRetail/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMerchantDetails() As GetMerchantDetailsResponseData
            ' Sends only the empty wrapper element under the action
            ' TSS.CLIRetail/GetMerchantDetails.
            Dim results() As Object = Me.Invoke("GetMerchantDetails", New Object(-1) {})
            ' Each call deserializes a new object. Edits to it reach the server only through
            ' UpdateMerchantDetails, which takes the different MerchantDetailsEntry type.
            Return CType(results(0),GetMerchantDetailsResponseData)
        End Function
        
        Public Overloads Sub GetMerchantDetailsAsync()
            Me.GetMerchantDetailsAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' No inputs, so the only value besides the callback is userState.
        ''' </summary>
        Public Overloads Sub GetMerchantDetailsAsync(ByVal userState As Object)
            If (Me.GetMerchantDetailsOperationCompleted Is Nothing) Then
                Me.GetMerchantDetailsOperationCompleted = AddressOf Me.OnGetMerchantDetailsOperationCompleted
            End If
            Me.InvokeAsync("GetMerchantDetails", New Object(-1) {}, Me.GetMerchantDetailsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMerchantDetailsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMerchantDetailsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMerchantDetailsCompleted(Me, New GetMerchantDetailsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This returns only the shared BaseResponse, with no merchant data in it. merchantDetails
        ''' is serialized as a single element named merchantDetails.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("TSS.CLIRetail/UpdateMerchantDetails", RequestNamespace:="TSS.CLIRetail/", ResponseNamespace:="TSS.CLIRetail/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateMerchantDetails(ByVal merchantDetails As MerchantDetailsEntry) As BaseResponse
            ' merchantDetails is the only array element. A Nothing value is not checked here, and
            ' the serializer decides how it is written.
            Dim results() As Object = Me.Invoke("UpdateMerchantDetails", New Object() {merchantDetails})
            ' Cast to BaseResponse, the type also returned by Logout and VoucherOrderReversal.
            Return CType(results(0),BaseResponse)
        End Function
        
        Public Overloads Sub UpdateMerchantDetailsAsync(ByVal merchantDetails As MerchantDetailsEntry)
            Me.UpdateMerchantDetailsAsync(merchantDetails, Nothing)
        End Sub
        
        ''' <summary>
        ''' The entry object is referenced, not copied, by this method. Changing it before the
        ''' request is serialized can change what gets sent.
        ''' </summary>
        Public Overloads Sub UpdateMerchantDetailsAsync(ByVal merchantDetails As MerchantDetailsEntry, ByVal userState As Object)
            If (Me.UpdateMerchantDetailsOperationCompleted Is Nothing) Then
                Me.UpdateMerchantDetailsOperationCompleted = AddressOf Me.OnUpdateMerchantDetailsOperationCompleted
            End If
            Me.InvokeAsync("UpdateMerchantDetails", New Object() {merchantDetails}, Me.UpdateMerchantDetailsOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateMerchantDetailsOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateMerchantDetailsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Me is the sender here as in every handler, so a shared handler can tell which
                ' client finished the update.
                RaiseEvent UpdateMerchantDetailsCompleted(Me, New UpdateMerchantDetailsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' MerchantBalance takes no arguments and returns MerchantBalanceResponseData. Like the
        ''' other reads, it blocks until the response arrives or the call times out.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("TSS.CLIRetail/MerchantBalance", RequestNamespace:="TSS.CLIRetail/", ResponseNamespace:="TSS.CLIRetail/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MerchantBalance() As MerchantBalanceResponseData
            ' Blocking read with an empty argument array. Nothing sent here chooses which balance
            ' comes back.
            Dim results() As Object = Me.Invoke("MerchantBalance", New Object(-1) {})
            ' Returns Nothing when the response carries no result element, so check before reading
            ' the balance data.
            Return CType(results(0),MerchantBalanceResponseData)
        End Function
        
        Public Overloads Sub MerchantBalanceAsync()
            Me.MerchantBalanceAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Async balance reads started with different userState objects can run side by side and be
        ''' told apart in the handler.
        ''' </summary>
        Public Overloads Sub MerchantBalanceAsync(ByVal userState As Object)
            If (Me.MerchantBalanceOperationCompleted Is Nothing) Then
                Me.MerchantBalanceOperationCompleted = AddressOf Me.OnMerchantBalanceOperationCompleted
            End If
            Me.InvokeAsync("MerchantBalance", New Object(-1) {}, Me.MerchantBalanceOperationCompleted, userState)
        End Sub
        
        Private Sub OnMerchantBalanceOperationCompleted(ByVal arg As Object)
            If (Not (Me.MerchantBalanceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event is raised on the completion path of InvokeAsync. If no handler is
                ' attached, the balance result is discarded.
                RaiseEvent MerchantBalanceCompleted(Me, New MerchantBalanceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The array items are declared non-nullable, so a Nothing entry is not sent as a nil
        ''' element. The whole array goes under one requestEntries element. Nothing here checks for
        ''' an empty array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("TSS.CLIRetail/VoucherOrder", RequestNamespace:="TSS.CLIRetail/", ResponseNamespace:="TSS.CLIRetail/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VoucherOrder(<System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> ByVal requestEntries() As VoucherRequestEntry) As VoucherOrderResponseData
            ' The entry array is wrapped as a single element of a new Object array. Passing
            ' requestEntries directly would spread its entries over separate parameter slots
            ' through array covariance.
            Dim results() As Object = Me.Invoke("VoucherOrder", New Object() {requestEntries})
            ' Cast to VoucherOrderResponseData. VoucherOrderWithDelivery and VoucherOrderResend
            ' are read into the same type.
            Return CType(results(0),VoucherOrderResponseData)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as the state, so the order cannot be matched to a specific request
        ''' in the handler.
        ''' </summary>
        Public Overloads Sub VoucherOrderAsync(ByVal requestEntries() As VoucherRequestEntry)
            Me.VoucherOrderAsync(requestEntries, Nothing)
        End Sub
        
        Public Overloads Sub VoucherOrderAsync(ByVal requestEntries() As VoucherRequestEntry, ByVal userState As Object)
            If (Me.VoucherOrderOperationCompleted Is Nothing) Then
                Me.VoucherOrderOperationCompleted = AddressOf Me.OnVoucherOrderOperationCompleted
            End If
            ' The array reference is stored with the pending call. Changing the entries before
            ' serialization may change what the server receives.
            Me.InvokeAsync("VoucherOrder", New Object() {requestEntries}, Me.VoucherOrderOperationCompleted, userState)
        End Sub
        
        Private Sub OnVoucherOrderOperationCompleted(ByVal arg As Object)
            If (Not (Me.VoucherOrderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' VoucherOrderCompletedEventArgs gets the raw Results array, just as the delivery
                ' and resend variants do.
                RaiseEvent VoucherOrderCompleted(Me, New VoucherOrderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This has the same entries rule as VoucherOrder, plus one deliveryOptions element. It
        ''' returns the same VoucherOrderResponseData type.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("TSS.CLIRetail/VoucherOrderWithDelivery", RequestNamespace:="TSS.CLIRetail/", ResponseNamespace:="TSS.CLIRetail/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VoucherOrderWithDelivery(<System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> ByVal requestEntries() As VoucherRequestEntry, ByVal deliveryOptions As DeliveryOptions) As VoucherOrderResponseData
            ' Position 0 holds the entry array and position 1 holds deliveryOptions. Because the
            ' holder is typed Object(), a swap here would still compile but would not match the
            ' parameter order.
            Dim results() As Object = Me.Invoke("VoucherOrderWithDelivery", New Object() {requestEntries, deliveryOptions})
            ' Same result type as VoucherOrder, so code reading the response can be shared between
            ' the two.
            Return CType(results(0),VoucherOrderResponseData)
        End Function
        
        Public Overloads Sub VoucherOrderWithDeliveryAsync(ByVal requestEntries() As VoucherRequestEntry, ByVal deliveryOptions As DeliveryOptions)
            Me.VoucherOrderWithDeliveryAsync(requestEntries, deliveryOptions, Nothing)
        End Sub
        
        ''' <summary>
        ''' Only the two inputs and userState are passed. Delivery details travel entirely inside
        ''' the DeliveryOptions object.
        ''' </summary>
        Public Overloads Sub VoucherOrderWithDeliveryAsync(ByVal requestEntries() As VoucherRequestEntry, ByVal deliveryOptions As DeliveryOptions, ByVal userState As Object)
            If (Me.VoucherOrderWithDeliveryOperationCompleted Is Nothing) Then
                Me.VoucherOrderWithDeliveryOperationCompleted = AddressOf Me.OnVoucherOrderWithDeliveryOperationCompleted
            End If
            Me.InvokeAsync("VoucherOrderWithDelivery", New Object() {requestEntries, deliveryOptions}, Me.VoucherOrderWithDeliveryOperationCompleted, userState)
        End Sub
        
        Private Sub OnVoucherOrderWithDeliveryOperationCompleted(ByVal arg As Object)
            If (Not (Me.VoucherOrderWithDeliveryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Completion goes only to VoucherOrderWithDeliveryCompleted, never to
                ' VoucherOrderCompleted.
                RaiseEvent VoucherOrderWithDeliveryCompleted(Me, New VoucherOrderWithDeliveryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This takes only the order number and returns VoucherOrderResponseData, the same type as
        ''' an order. The number has to be kept by the caller, because this class stores none.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("TSS.CLIRetail/VoucherOrderResend", RequestNamespace:="TSS.CLIRetail/", ResponseNamespace:="TSS.CLIRetail/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VoucherOrderResend(ByVal orderNumber As String) As VoucherOrderResponseData
            ' The orderNumber string is the only element. Nothing here checks its content or
            ' length.
            Dim results() As Object = Me.Invoke("VoucherOrderResend", New Object() {orderNumber})
            ' A resend returns full order data of type VoucherOrderResponseData, not just a
            ' status.
            Return CType(results(0),VoucherOrderResponseData)
        End Function
        
        Public Overloads Sub VoucherOrderResendAsync(ByVal orderNumber As String)
            Me.VoucherOrderResendAsync(orderNumber, Nothing)
        End Sub
        
        ''' <summary>
        ''' Give each resend its own userState if several can be pending at once, so their
        ''' completions can be matched.
        ''' </summary>
        Public Overloads Sub VoucherOrderResendAsync(ByVal orderNumber As String, ByVal userState As Object)
            If (Me.VoucherOrderResendOperationCompleted Is Nothing) Then
                Me.VoucherOrderResendOperationCompleted = AddressOf Me.OnVoucherOrderResendOperationCompleted
            End If
            Me.InvokeAsync("VoucherOrderResend", New Object() {orderNumber}, Me.VoucherOrderResendOperationCompleted, userState)
        End Sub
        
        Private Sub OnVoucherOrderResendOperationCompleted(ByVal arg As Object)
            If (Not (Me.VoucherOrderResendCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results are wrapped in VoucherOrderResendCompletedEventArgs, separate from the
                ' ordinary order event.
                RaiseEvent VoucherOrderResendCompleted(Me, New VoucherOrderResendCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This returns only BaseResponse. The orderNumber is sent as text exactly as passed.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("TSS.CLIRetail/VoucherOrderReversal", RequestNamespace:="TSS.CLIRetail/", ResponseNamespace:="TSS.CLIRetail/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VoucherOrderReversal(ByVal orderNumber As String) As BaseResponse
            ' Sends the order number alone. No entry data goes with a reversal.
            Dim results() As Object = Me.Invoke("VoucherOrderReversal", New Object() {orderNumber})
            ' Only a BaseResponse comes back, with no order data to compare against the original
            ' order.
            Return CType(results(0),BaseResponse)
        End Function
        
        Public Overloads Sub VoucherOrderReversalAsync(ByVal orderNumber As String)
            Me.VoucherOrderReversalAsync(orderNumber, Nothing)
        End Sub
        
        ''' <summary>
        ''' The lazy callback step runs before the request is queued, so the first reversal and
        ''' every later one use the same path.
        ''' </summary>
        Public Overloads Sub VoucherOrderReversalAsync(ByVal orderNumber As String, ByVal userState As Object)
            If (Me.VoucherOrderReversalOperationCompleted Is Nothing) Then
                Me.VoucherOrderReversalOperationCompleted = AddressOf Me.OnVoucherOrderReversalOperationCompleted
            End If
            Me.InvokeAsync("VoucherOrderReversal", New Object() {orderNumber}, Me.VoucherOrderReversalOperationCompleted, userState)
        End Sub
        
        Private Sub OnVoucherOrderReversalOperationCompleted(ByVal arg As Object)
            If (Not (Me.VoucherOrderReversalCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Reversal completions reach only VoucherOrderReversalCompleted.
                RaiseEvent VoucherOrderReversalCompleted(Me, New VoucherOrderReversalCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' levelType is sent as the XML form of the StockLevelType value. The result type is
        ''' VoucherStockLevelsResponseData.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("TSS.CLIRetail/VoucherStockLevels", RequestNamespace:="TSS.CLIRetail/", ResponseNamespace:="TSS.CLIRetail/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VoucherStockLevels(ByVal levelType As StockLevelType) As VoucherStockLevelsResponseData
            ' levelType is boxed into the Object array, and the serializer writes it as its enum
            ' name or its mapped XML name.
            Dim results() As Object = Me.Invoke("VoucherStockLevels", New Object() {levelType})
            ' Cast to VoucherStockLevelsResponseData. Nothing comes back as Nothing.
            Return CType(results(0),VoucherStockLevelsResponseData)
        End Function
        
        Public Overloads Sub VoucherStockLevelsAsync(ByVal levelType As StockLevelType)
            Me.VoucherStockLevelsAsync(levelType, Nothing)
        End Sub
        
        ''' <summary>
        ''' levelType is passed by value, so later changes to the caller's variable do not affect
        ''' the pending request.
        ''' </summary>
        Public Overloads Sub VoucherStockLevelsAsync(ByVal levelType As StockLevelType, ByVal userState As Object)
            If (Me.VoucherStockLevelsOperationCompleted Is Nothing) Then
                Me.VoucherStockLevelsOperationCompleted = AddressOf Me.OnVoucherStockLevelsOperationCompleted
            End If
            Me.InvokeAsync("VoucherStockLevels", New Object() {levelType}, Me.VoucherStockLevelsOperationCompleted, userState)
        End Sub
        
        Private Sub OnVoucherStockLevelsOperationCompleted(ByVal arg As Object)
            If (Not (Me.VoucherStockLevelsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The arguments do not hold levelType, so a handler issuing several level queries
                ' must tell them apart through userState.
                RaiseEvent VoucherStockLevelsCompleted(Me, New VoucherStockLevelsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' AirtimeVendors takes no arguments, so the request body holds only the empty wrapper
        ''' element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("TSS.CLIRetail/AirtimeVendors", RequestNamespace:="TSS.CLIRetail/", ResponseNamespace:="TSS.CLIRetail/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AirtimeVendors() As AirtimeVendorsResponseData
            ' Empty argument array. The body holds only the operation's wrapper element.
            Dim results() As Object = Me.Invoke("AirtimeVendors", New Object(-1) {})
            ' Cast to AirtimeVendorsResponseData. Check for Nothing before reading it.
            Return CType(results(0),AirtimeVendorsResponseData)
        End Function
        
        Public Overloads Sub AirtimeVendorsAsync()
            Me.AirtimeVendorsAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Same no-input Async shape as AirtimeVoucherCodesAsync, but with its own callback and
        ''' event.
        ''' </summary>
        Public Overloads Sub AirtimeVendorsAsync(ByVal userState As Object)
            If (Me.AirtimeVendorsOperationCompleted Is Nothing) Then
                Me.AirtimeVendorsOperationCompleted = AddressOf Me.OnAirtimeVendorsOperationCompleted
            End If
            Me.InvokeAsync("AirtimeVendors", New Object(-1) {}, Me.AirtimeVendorsOperationCompleted, userState)
        End Sub
        
        Private Sub OnAirtimeVendorsOperationCompleted(ByVal arg As Object)
            If (Not (Me.AirtimeVendorsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' AirtimeVendorsCompletedEventArgs receives the raw Results, Error, Cancelled and
                ' UserState.
                RaiseEvent AirtimeVendorsCompleted(Me, New AirtimeVendorsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' AirtimeVoucherCodes takes no arguments and returns AirtimeVoucherCodesResponseData.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("TSS.CLIRetail/AirtimeVoucherCodes", RequestNamespace:="TSS.CLIRetail/", ResponseNamespace:="TSS.CLIRetail/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AirtimeVoucherCodes() As AirtimeVoucherCodesResponseData
            ' No inputs are sent. The action string TSS.CLIRetail/AirtimeVoucherCodes is the only
            ' thing that tells this request apart from AirtimeVendors.
            Dim results() As Object = Me.Invoke("AirtimeVoucherCodes", New Object(-1) {})
            ' Cast to AirtimeVoucherCodesResponseData.
            Return CType(results(0),AirtimeVoucherCodesResponseData)
        End Function
        
        Public Overloads Sub AirtimeVoucherCodesAsync()
            Me.AirtimeVoucherCodesAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily binds the callback, then queues the empty request with the caller's userState.
        ''' </summary>
        Public Overloads Sub AirtimeVoucherCodesAsync(ByVal userState As Object)
            If (Me.AirtimeVoucherCodesOperationCompleted Is Nothing) Then
                Me.AirtimeVoucherCodesOperationCompleted = AddressOf Me.OnAirtimeVoucherCodesOperationCompleted
            End If
            Me.InvokeAsync("AirtimeVoucherCodes", New Object(-1) {}, Me.AirtimeVoucherCodesOperationCompleted, userState)
        End Sub
        
        Private Sub OnAirtimeVoucherCodesOperationCompleted(ByVal arg As Object)
            If (Not (Me.AirtimeVoucherCodesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Completion goes only to AirtimeVoucherCodesCompleted.
                RaiseEvent AirtimeVoucherCodesCompleted(Me, New AirtimeVoucherCodesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' All four values, including denomination, are Strings. They reach the server as passed,
        ''' in the order transactionRef, rechargeType, msisdn, denomination, with no format check
        ''' here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("TSS.CLIRetail/VodacomPinlessValidate", RequestNamespace:="TSS.CLIRetail/", ResponseNamespace:="TSS.CLIRetail/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VodacomPinlessValidate(ByVal transactionRef As String, ByVal rechargeType As String, ByVal msisdn As String, ByVal denomination As String) As VodacomPinlessValidateResponseData
            ' Positions: transactionRef 0, rechargeType 1, msisdn 2, denomination 3. The server
            ' reads each value by element name, so this order must match the parameter list that
            ' InvokeAsync reflects over.
            Dim results() As Object = Me.Invoke("VodacomPinlessValidate", New Object() {transactionRef, rechargeType, msisdn, denomination})
            ' Cast to VodacomPinlessValidateResponseData. Nothing is returned when the response
            ' has no result element.
            Return CType(results(0),VodacomPinlessValidateResponseData)
        End Function
        
        Public Overloads Sub VodacomPinlessValidateAsync(ByVal transactionRef As String, ByVal rechargeType As String, ByVal msisdn As String, ByVal denomination As String)
            Me.VodacomPinlessValidateAsync(transactionRef, rechargeType, msisdn, denomination, Nothing)
        End Sub
        
        ''' <summary>
        ''' The four strings are placed into a new array on each call, so reusing the caller's
        ''' variables afterwards does not change a pending request.
        ''' </summary>
        Public Overloads Sub VodacomPinlessValidateAsync(ByVal transactionRef As String, ByVal rechargeType As String, ByVal msisdn As String, ByVal denomination As String, ByVal userState As Object)
            If (Me.VodacomPinlessValidateOperationCompleted Is Nothing) Then
                Me.VodacomPinlessValidateOperationCompleted = AddressOf Me.OnVodacomPinlessValidateOperationCompleted
            End If
            Me.InvokeAsync("VodacomPinlessValidate", New Object() {transactionRef, rechargeType, msisdn, denomination}, Me.VodacomPinlessValidateOperationCompleted, userState)
        End Sub
        
        Private Sub OnVodacomPinlessValidateOperationCompleted(ByVal arg As Object)
            If (Not (Me.VodacomPinlessValidateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The validate inputs are not echoed back. Keep transactionRef in userState if the
                ' handler needs it.
                RaiseEvent VodacomPinlessValidateCompleted(Me, New VodacomPinlessValidateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The action and the method name both use the lower-case "_8ta" spelling. The four String
        ''' parameters follow the same order as VodacomPinlessValidate: transactionRef,
        ''' rechargeType, msisdn, denomination.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("TSS.CLIRetail/_8taPinlessValidate", RequestNamespace:="TSS.CLIRetail/", ResponseNamespace:="TSS.CLIRetail/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function _8taPinlessValidate(ByVal transactionRef As String, ByVal rechargeType As String, ByVal msisdn As String, ByVal denomination As String) As _8TAPinlessValidateResponseData
            ' The Invoke string must spell "_8ta" exactly like the method name, or the method
            ' lookup fails.
            Dim results() As Object = Me.Invoke("_8taPinlessValidate", New Object() {transactionRef, rechargeType, msisdn, denomination})
            ' Cast to _8TAPinlessValidateResponseData, whose name uses upper-case "TA" unlike the
            ' method.
            Return CType(results(0),_8TAPinlessValidateResponseData)
        End Function
        
        Public Overloads Sub _8taPinlessValidateAsync(ByVal transactionRef As String, ByVal rechargeType As String, ByVal msisdn As String, ByVal denomination As String)
            Me._8taPinlessValidateAsync(transactionRef, rechargeType, msisdn, denomination, Nothing)
        End Sub
        
        ''' <summary>
        ''' The handler name On_8taPinlessValidateOperationCompleted uses the lower-case spelling
        ''' too.
        ''' </summary>
        Public Overloads Sub _8taPinlessValidateAsync(ByVal transactionRef As String, ByVal rechargeType As String, ByVal msisdn As String, ByVal denomination As String, ByVal userState As Object)
            If (Me._8taPinlessValidateOperationCompleted Is Nothing) Then
                Me._8taPinlessValidateOperationCompleted = AddressOf Me.On_8taPinlessValidateOperationCompleted
            End If
            Me.InvokeAsync("_8taPinlessValidate", New Object() {transactionRef, rechargeType, msisdn, denomination}, Me._8taPinlessValidateOperationCompleted, userState)
        End Sub
        
        Private Sub On_8taPinlessValidateOperationCompleted(ByVal arg As Object)
            If (Not (Me._8taPinlessValidateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' _8taPinlessValidateCompletedEventArgs receives the raw results for this
                ' operation only.
                RaiseEvent _8taPinlessValidateCompleted(Me, New _8taPinlessValidateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This has the same four String parameters in the same order as VodacomPinlessValidate. A
        ''' swap is not caught by the compiler.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("TSS.CLIRetail/MTNPinlessValidate", RequestNamespace:="TSS.CLIRetail/", ResponseNamespace:="TSS.CLIRetail/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MTNPinlessValidate(ByVal transactionRef As String, ByVal rechargeType As String, ByVal msisdn As String, ByVal denomination As String) As MTNPinlessValidateResponseData
            ' Same four-element layout as the other validate calls: transactionRef at 0,
            ' denomination at 3.
            Dim results() As Object = Me.Invoke("MTNPinlessValidate", New Object() {transactionRef, rechargeType, msisdn, denomination})
            ' Cast to MTNPinlessValidateResponseData.
            Return CType(results(0),MTNPinlessValidateResponseData)
        End Function
        
        Public Overloads Sub MTNPinlessValidateAsync(ByVal transactionRef As String, ByVal rechargeType As String, ByVal msisdn As String, ByVal denomination As String)
            Me.MTNPinlessValidateAsync(transactionRef, rechargeType, msisdn, denomination, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily binds the MTN validate callback before queuing the request.
        ''' </summary>
        Public Overloads Sub MTNPinlessValidateAsync(ByVal transactionRef As String, ByVal rechargeType As String, ByVal msisdn As String, ByVal denomination As String, ByVal userState As Object)
            If (Me.MTNPinlessValidateOperationCompleted Is Nothing) Then
                Me.MTNPinlessValidateOperationCompleted = AddressOf Me.OnMTNPinlessValidateOperationCompleted
            End If
            Me.InvokeAsync("MTNPinlessValidate", New Object() {transactionRef, rechargeType, msisdn, denomination}, Me.MTNPinlessValidateOperationCompleted, userState)
        End Sub
        
        Private Sub OnMTNPinlessValidateOperationCompleted(ByVal arg As Object)
            If (Not (Me.MTNPinlessValidateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Completion goes only to MTNPinlessValidateCompleted.
                RaiseEvent MTNPinlessValidateCompleted(Me, New MTNPinlessValidateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The parameters are the same as VodacomPinlessValidate but go to a different action. The
        ''' result type is VodacomPinlessRechargeResponseData, which VodacomPinlessRechargePush also
        ''' returns.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("TSS.CLIRetail/VodacomPinlessRecharge", RequestNamespace:="TSS.CLIRetail/", ResponseNamespace:="TSS.CLIRetail/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VodacomPinlessRecharge(ByVal transactionRef As String, ByVal rechargeType As String, ByVal msisdn As String, ByVal denomination As String) As VodacomPinlessRechargeResponseData
            ' Same four values and order as VodacomPinlessValidate, but sent under the recharge
            ' action. Calling the wrong method with the same arguments still compiles.
            Dim results() As Object = Me.Invoke("VodacomPinlessRecharge", New Object() {transactionRef, rechargeType, msisdn, denomination})
            ' Cast to VodacomPinlessRechargeResponseData, the same type VodacomPinlessRechargePush
            ' returns.
            Return CType(results(0),VodacomPinlessRechargeResponseData)
        End Function
        
        Public Overloads Sub VodacomPinlessRechargeAsync(ByVal transactionRef As String, ByVal rechargeType As String, ByVal msisdn As String, ByVal denomination As String)
            Me.VodacomPinlessRechargeAsync(transactionRef, rechargeType, msisdn, denomination, Nothing)
        End Sub
        
        ''' <summary>
        ''' Recharges started here and pushes started through VodacomPinlessRechargePushAsync
        ''' complete through different callbacks and events.
        ''' </summary>
        Public Overloads Sub VodacomPinlessRechargeAsync(ByVal transactionRef As String, ByVal rechargeType As String, ByVal msisdn As String, ByVal denomination As String, ByVal userState As Object)
            If (Me.VodacomPinlessRechargeOperationCompleted Is Nothing) Then
                Me.VodacomPinlessRechargeOperationCompleted = AddressOf Me.OnVodacomPinlessRechargeOperationCompleted
            End If
            Me.InvokeAsync("VodacomPinlessRecharge", New Object() {transactionRef, rechargeType, msisdn, denomination}, Me.VodacomPinlessRechargeOperationCompleted, userState)
        End Sub
        
        Private Sub OnVodacomPinlessRechargeOperationCompleted(ByVal arg As Object)
            If (Not (Me.VodacomPinlessRechargeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Completion reaches VodacomPinlessRechargeCompleted only.
                RaiseEvent VodacomPinlessRechargeCompleted(Me, New VodacomPinlessRechargeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike the other recharge operations, this one has no rechargeType parameter. The array
        ''' holds three values: transactionRef, msisdn, denomination.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("TSS.CLIRetail/CellCPinlessRecharge", RequestNamespace:="TSS.CLIRetail/", ResponseNamespace:="TSS.CLIRetail/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CellCPinlessRecharge(ByVal transactionRef As String, ByVal msisdn As String, ByVal denomination As String) As CellCPinlessRechargeResponseData
            ' Three elements: transactionRef 0, msisdn 1, denomination 2. Inserting a rechargeType
            ' would need the parameter list changed to match.
            Dim results() As Object = Me.Invoke("CellCPinlessRecharge", New Object() {transactionRef, msisdn, denomination})
            ' Cast to CellCPinlessRechargeResponseData. A later status check reads a different
            ' type.
            Return CType(results(0),CellCPinlessRechargeResponseData)
        End Function
        
        Public Overloads Sub CellCPinlessRechargeAsync(ByVal transactionRef As String, ByVal msisdn As String, ByVal denomination As String)
            Me.CellCPinlessRechargeAsync(transactionRef, msisdn, denomination, Nothing)
        End Sub
        
        ''' <summary>
        ''' The three inputs plus userState. There is no rechargeType to pass.
        ''' </summary>
        Public Overloads Sub CellCPinlessRechargeAsync(ByVal transactionRef As String, ByVal msisdn As String, ByVal denomination As String, ByVal userState As Object)
            If (Me.CellCPinlessRechargeOperationCompleted Is Nothing) Then
                Me.CellCPinlessRechargeOperationCompleted = AddressOf Me.OnCellCPinlessRechargeOperationCompleted
            End If
            Me.InvokeAsync("CellCPinlessRecharge", New Object() {transactionRef, msisdn, denomination}, Me.CellCPinlessRechargeOperationCompleted, userState)
        End Sub
        
        Private Sub OnCellCPinlessRechargeOperationCompleted(ByVal arg As Object)
            If (Not (Me.CellCPinlessRechargeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Completion reaches CellCPinlessRechargeCompleted. Status checks raise a separate
                ' event.
                RaiseEvent CellCPinlessRechargeCompleted(Me, New CellCPinlessRechargeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The parameter is named transactionReference, not transactionRef. That name is the
        ''' element the server reads.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("TSS.CLIRetail/CellCPinlessRechargeStatus", RequestNamespace:="TSS.CLIRetail/", ResponseNamespace:="TSS.CLIRetail/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CellCPinlessRechargeStatus(ByVal transactionReference As String) As CellCStatusCheckResponseData
            ' The single element is written under the name transactionReference, so the value
            ' given here must match what the server expects under that name.
            Dim results() As Object = Me.Invoke("CellCPinlessRechargeStatus", New Object() {transactionReference})
            ' Cast to CellCStatusCheckResponseData, not to the recharge response type.
            Return CType(results(0),CellCStatusCheckResponseData)
        End Function
        
        Public Overloads Sub CellCPinlessRechargeStatusAsync(ByVal transactionReference As String)
            Me.CellCPinlessRechargeStatusAsync(transactionReference, Nothing)
        End Sub
        
        ''' <summary>
        ''' A status check started here completes through its own callback, apart from the recharge
        ''' it refers to.
        ''' </summary>
        Public Overloads Sub CellCPinlessRechargeStatusAsync(ByVal transactionReference As String, ByVal userState As Object)
            If (Me.CellCPinlessRechargeStatusOperationCompleted Is Nothing) Then
                Me.CellCPinlessRechargeStatusOperationCompleted = AddressOf Me.OnCellCPinlessRechargeStatusOperationCompleted
            End If
            Me.InvokeAsync("CellCPinlessRechargeStatus", New Object() {transactionReference}, Me.CellCPinlessRechargeStatusOperationCompleted, userState)
        End Sub
        
        Private Sub OnCellCPinlessRechargeStatusOperationCompleted(ByVal arg As Object)
            If (Not (Me.CellCPinlessRechargeStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' CellCPinlessRechargeStatusCompletedEventArgs gets the raw results of the status
                ' call.
                RaiseEvent CellCPinlessRechargeStatusCompleted(Me, New CellCPinlessRechargeStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This takes only transactionRef and returns the same VodacomPinlessRechargeResponseData
        ''' as VodacomPinlessRecharge.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("TSS.CLIRetail/VodacomPinlessRechargePush", RequestNamespace:="TSS.CLIRetail/", ResponseNamespace:="TSS.CLIRetail/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VodacomPinlessRechargePush(ByVal transactionRef As String) As VodacomPinlessRechargeResponseData
            ' Only transactionRef is sent. Number and amount are not part of this request.
            Dim results() As Object = Me.Invoke("VodacomPinlessRechargePush", New Object() {transactionRef})
            ' Same result type as VodacomPinlessRecharge, so one reader can handle both responses.
            Return CType(results(0),VodacomPinlessRechargeResponseData)
        End Function
        
        Public Overloads Sub VodacomPinlessRechargePushAsync(ByVal transactionRef As String)
            Me.VodacomPinlessRechargePushAsync(transactionRef, Nothing)
        End Sub
        
        ''' <summary>
        ''' Queues the push with its own callback, separate from ordinary recharges.
        ''' </summary>
        Public Overloads Sub VodacomPinlessRechargePushAsync(ByVal transactionRef As String, ByVal userState As Object)
            If (Me.VodacomPinlessRechargePushOperationCompleted Is Nothing) Then
                Me.VodacomPinlessRechargePushOperationCompleted = AddressOf Me.OnVodacomPinlessRechargePushOperationCompleted
            End If
            Me.InvokeAsync("VodacomPinlessRechargePush", New Object() {transactionRef}, Me.VodacomPinlessRechargePushOperationCompleted, userState)
        End Sub
        
        Private Sub OnVodacomPinlessRechargePushOperationCompleted(ByVal arg As Object)
            If (Not (Me.VodacomPinlessRechargePushCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Completion reaches VodacomPinlessRechargePushCompleted only.
                RaiseEvent VodacomPinlessRechargePushCompleted(Me, New VodacomPinlessRechargePushCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The four String parameters are in the same order as the other recharge calls, and the
        ''' action is spelled "_8TA". The result type is _8TAPinlessRechargeResponseData.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("TSS.CLIRetail/_8TAPinlessRecharge", RequestNamespace:="TSS.CLIRetail/", ResponseNamespace:="TSS.CLIRetail/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function _8TAPinlessRecharge(ByVal transactionRef As String, ByVal rechargeType As String, ByVal msisdn As String, ByVal denomination As String) As _8TAPinlessRechargeResponseData
            ' The Invoke string "_8TAPinlessRecharge" must match the method name's upper-case
            ' "TA", unlike the validate call's "_8ta".
            Dim results() As Object = Me.Invoke("_8TAPinlessRecharge", New Object() {transactionRef, rechargeType, msisdn, denomination})
            ' Cast to _8TAPinlessRechargeResponseData.
            Return CType(results(0),_8TAPinlessRechargeResponseData)
        End Function
        
        Public Overloads Sub _8TAPinlessRechargeAsync(ByVal transactionRef As String, ByVal rechargeType As String, ByVal msisdn As String, ByVal denomination As String)
            Me._8TAPinlessRechargeAsync(transactionRef, rechargeType, msisdn, denomination, Nothing)
        End Sub
        
        ''' <summary>
        ''' The handler name On_8TAPinlessRechargeOperationCompleted keeps the upper-case spelling
        ''' as well.
        ''' </summary>
        Public Overloads Sub _8TAPinlessRechargeAsync(ByVal transactionRef As String, ByVal rechargeType As String, ByVal msisdn As String, ByVal denomination As String, ByVal userState As Object)
            If (Me._8TAPinlessRechargeOperationCompleted Is Nothing) Then
                Me._8TAPinlessRechargeOperationCompleted = AddressOf Me.On_8TAPinlessRechargeOperationCompleted
            End If
            Me.InvokeAsync("_8TAPinlessRecharge", New Object() {transactionRef, rechargeType, msisdn, denomination}, Me._8TAPinlessRechargeOperationCompleted, userState)
        End Sub
        
        Private Sub On_8TAPinlessRechargeOperationCompleted(ByVal arg As Object)
            If (Not (Me._8TAPinlessRechargeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Completion reaches _8TAPinlessRechargeCompleted only.
                RaiseEvent _8TAPinlessRechargeCompleted(Me, New _8TAPinlessRechargeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This takes the same four String parameters and returns MTNPinlessRechargeResponseData,
        ''' which MTNPinlessBundleRecharge also returns.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("TSS.CLIRetail/MTNPinlessRecharge", RequestNamespace:="TSS.CLIRetail/", ResponseNamespace:="TSS.CLIRetail/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MTNPinlessRecharge(ByVal transactionRef As String, ByVal rechargeType As String, ByVal msisdn As String, ByVal denomination As String) As MTNPinlessRechargeResponseData
            ' Four elements in the shared recharge order. denomination is text at position 3 and
            ' is not parsed here.
            Dim results() As Object = Me.Invoke("MTNPinlessRecharge", New Object() {transactionRef, rechargeType, msisdn, denomination})
            ' Cast to MTNPinlessRechargeResponseData.
            Return CType(results(0),MTNPinlessRechargeResponseData)
        End Function
        
        Public Overloads Sub MTNPinlessRechargeAsync(ByVal transactionRef As String, ByVal rechargeType As String, ByVal msisdn As String, ByVal denomination As String)
            Me.MTNPinlessRechargeAsync(transactionRef, rechargeType, msisdn, denomination, Nothing)
        End Sub
        
        ''' <summary>
        ''' Binds the MTN recharge callback on first use, separate from the bundle callback.
        ''' </summary>
        Public Overloads Sub MTNPinlessRechargeAsync(ByVal transactionRef As String, ByVal rechargeType As String, ByVal msisdn As String, ByVal denomination As String, ByVal userState As Object)
            If (Me.MTNPinlessRechargeOperationCompleted Is Nothing) Then
                Me.MTNPinlessRechargeOperationCompleted = AddressOf Me.OnMTNPinlessRechargeOperationCompleted
            End If
            Me.InvokeAsync("MTNPinlessRecharge", New Object() {transactionRef, rechargeType, msisdn, denomination}, Me.MTNPinlessRechargeOperationCompleted, userState)
        End Sub
        
        Private Sub OnMTNPinlessRechargeOperationCompleted(ByVal arg As Object)
            If (Not (Me.MTNPinlessRechargeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Completion reaches MTNPinlessRechargeCompleted, never the bundle event.
                RaiseEvent MTNPinlessRechargeCompleted(Me, New MTNPinlessRechargeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' BundleID is sent under that exact capitalised element name. It sits third in the array,
        ''' between rechargeType and msisdn. The result type is MTNPinlessRechargeResponseData, the
        ''' same as MTNPinlessRecharge.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("TSS.CLIRetail/MTNPinlessBundleRecharge", RequestNamespace:="TSS.CLIRetail/", ResponseNamespace:="TSS.CLIRetail/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MTNPinlessBundleRecharge(ByVal transactionRef As String, ByVal rechargeType As String, ByVal BundleID As String, ByVal msisdn As String, ByVal denomination As String) As MTNPinlessRechargeResponseData
            ' Five elements: transactionRef 0, rechargeType 1, BundleID 2, msisdn 3, denomination
            ' 4. Passing msisdn and BundleID in swapped positions would still compile, since all
            ' are strings.
            Dim results() As Object = Me.Invoke("MTNPinlessBundleRecharge", New Object() {transactionRef, rechargeType, BundleID, msisdn, denomination})
            ' Reads into MTNPinlessRechargeResponseData, so results of plain and bundle recharges
            ' look alike once returned.
            Return CType(results(0),MTNPinlessRechargeResponseData)
        End Function
        
        Public Overloads Sub MTNPinlessBundleRechargeAsync(ByVal transactionRef As String, ByVal rechargeType As String, ByVal BundleID As String, ByVal msisdn As String, ByVal denomination As String)
            Me.MTNPinlessBundleRechargeAsync(transactionRef, rechargeType, BundleID, msisdn, denomination, Nothing)
        End Sub
        
        ''' <summary>
        ''' Bundle recharges carry five inputs plus userState.
        ''' </summary>
        Public Overloads Sub MTNPinlessBundleRechargeAsync(ByVal transactionRef As String, ByVal rechargeType As String, ByVal BundleID As String, ByVal msisdn As String, ByVal denomination As String, ByVal userState As Object)
            If (Me.MTNPinlessBundleRechargeOperationCompleted Is Nothing) Then
                Me.MTNPinlessBundleRechargeOperationCompleted = AddressOf Me.OnMTNPinlessBundleRechargeOperationCompleted
            End If
            Me.InvokeAsync("MTNPinlessBundleRecharge", New Object() {transactionRef, rechargeType, BundleID, msisdn, denomination}, Me.MTNPinlessBundleRechargeOperationCompleted, userState)
        End Sub
        
        Private Sub OnMTNPinlessBundleRechargeOperationCompleted(ByVal arg As Object)
            If (Not (Me.MTNPinlessBundleRechargeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Completion reaches MTNPinlessBundleRechargeCompleted only.
                RaiseEvent MTNPinlessBundleRechargeCompleted(Me, New MTNPinlessBundleRechargeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This returns the same ListGetProductResponseDataBundles type as GetAllDataBundles.
        ''' smsOrBundle is sent as the XML form of the enum value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("TSS.CLIRetail/GetProductResponseDataBundles", RequestNamespace:="TSS.CLIRetail/", ResponseNamespace:="TSS.CLIRetail/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetProductResponseDataBundles(ByVal smsOrBundle As SmsOrBundle) As ListGetProductResponseDataBundles
            ' One boxed enum element. The serializer writes it by its name or mapped XML name.
            Dim results() As Object = Me.Invoke("GetProductResponseDataBundles", New Object() {smsOrBundle})
            ' Cast to ListGetProductResponseDataBundles, the same list type GetAllDataBundles
            ' returns.
            Return CType(results(0),ListGetProductResponseDataBundles)
        End Function
        
        Public Overloads Sub GetProductResponseDataBundlesAsync(ByVal smsOrBundle As SmsOrBundle)
            Me.GetProductResponseDataBundlesAsync(smsOrBundle, Nothing)
        End Sub
        
        ''' <summary>
        ''' Binds the callback for this operation, separate from GetAllDataBundlesAsync.
        ''' </summary>
        Public Overloads Sub GetProductResponseDataBundlesAsync(ByVal smsOrBundle As SmsOrBundle, ByVal userState As Object)
            If (Me.GetProductResponseDataBundlesOperationCompleted Is Nothing) Then
                Me.GetProductResponseDataBundlesOperationCompleted = AddressOf Me.OnGetProductResponseDataBundlesOperationCompleted
            End If
            Me.InvokeAsync("GetProductResponseDataBundles", New Object() {smsOrBundle}, Me.GetProductResponseDataBundlesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetProductResponseDataBundlesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetProductResponseDataBundlesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Completion reaches GetProductResponseDataBundlesCompleted only.
                RaiseEvent GetProductResponseDataBundlesCompleted(Me, New GetProductResponseDataBundlesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This is the same as GetProductResponseDataBundles plus a network string, sent in second
        ''' position.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("TSS.CLIRetail/GetAllDataBundles", RequestNamespace:="TSS.CLIRetail/", ResponseNamespace:="TSS.CLIRetail/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllDataBundles(ByVal smsOrBundle As SmsOrBundle, ByVal network As String) As ListGetProductResponseDataBundles
            ' smsOrBundle is at position 0 and network at position 1. The network string goes out
            ' as passed, with no check.
            Dim results() As Object = Me.Invoke("GetAllDataBundles", New Object() {smsOrBundle, network})
            ' Cast to ListGetProductResponseDataBundles.
            Return CType(results(0),ListGetProductResponseDataBundles)
        End Function
        
        Public Overloads Sub GetAllDataBundlesAsync(ByVal smsOrBundle As SmsOrBundle, ByVal network As String)
            Me.GetAllDataBundlesAsync(smsOrBundle, network, Nothing)
        End Sub
        
        ''' <summary>
        ''' Two inputs plus userState, with its own callback field.
        ''' </summary>
        Public Overloads Sub GetAllDataBundlesAsync(ByVal smsOrBundle As SmsOrBundle, ByVal network As String, ByVal userState As Object)
            If (Me.GetAllDataBundlesOperationCompleted Is Nothing) Then
                Me.GetAllDataBundlesOperationCompleted = AddressOf Me.OnGetAllDataBundlesOperationCompleted
            End If
            Me.InvokeAsync("GetAllDataBundles", New Object() {smsOrBundle, network}, Me.GetAllDataBundlesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAllDataBundlesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAllDataBundlesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Completion reaches GetAllDataBundlesCompleted only.
                RaiseEvent GetAllDataBundlesCompleted(Me, New GetAllDataBundlesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This takes only transactionRef and returns ElectricityStartTransactionResponseData.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("TSS.CLIRetail/ElectricityStartTransaction", RequestNamespace:="TSS.CLIRetail/", ResponseNamespace:="TSS.CLIRetail/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ElectricityStartTransaction(ByVal transactionRef As String) As ElectricityStartTransactionResponseData
            ' Only transactionRef is sent to open the transaction.
            Dim results() As Object = Me.Invoke("ElectricityStartTransaction", New Object() {transactionRef})
            ' Cast to ElectricityStartTransactionResponseData, the one electricity call that does
            ' not return ElectricityVendResponseData.
            Return CType(results(0),ElectricityStartTransactionResponseData)
        End Function
        
        Public Overloads Sub ElectricityStartTransactionAsync(ByVal transactionRef As String)
            Me.ElectricityStartTransactionAsync(transactionRef, Nothing)
        End Sub
        
        ''' <summary>
        ''' Binds the callback for the start step, separate from the vend-step callbacks.
        ''' </summary>
        Public Overloads Sub ElectricityStartTransactionAsync(ByVal transactionRef As String, ByVal userState As Object)
            If (Me.ElectricityStartTransactionOperationCompleted Is Nothing) Then
                Me.ElectricityStartTransactionOperationCompleted = AddressOf Me.OnElectricityStartTransactionOperationCompleted
            End If
            Me.InvokeAsync("ElectricityStartTransaction", New Object() {transactionRef}, Me.ElectricityStartTransactionOperationCompleted, userState)
        End Sub
        
        Private Sub OnElectricityStartTransactionOperationCompleted(ByVal arg As Object)
            If (Not (Me.ElectricityStartTransactionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Completion reaches ElectricityStartTransactionCompleted only.
                RaiseEvent ElectricityStartTransactionCompleted(Me, New ElectricityStartTransactionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Ten String parameters, all sent as text under their exact names, including the
        ''' capitalised Track2Data, SGC, TT, TI, KRN and ALG. The result type is
        ''' ElectricityVendResponseData, shared with Vend, VendConfirm and Reprint.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("TSS.CLIRetail/ElectricityPrevend", RequestNamespace:="TSS.CLIRetail/", ResponseNamespace:="TSS.CLIRetail/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ElectricityPrevend(ByVal transactionRef As String, ByVal product As String, ByVal meterNumber As String, ByVal amount As String, ByVal Track2Data As String, ByVal SGC As String, ByVal TT As String, ByVal TI As String, ByVal KRN As String, ByVal ALG As String) As ElectricityVendResponseData
            ' Positions: transactionRef 0, product 1, meterNumber 2, amount 3, Track2Data 4, SGC
            ' 5, TT 6, TI 7, KRN 8, ALG 9. The order must follow the parameter list.
            Dim results() As Object = Me.Invoke("ElectricityPrevend", New Object() {transactionRef, product, meterNumber, amount, Track2Data, SGC, TT, TI, KRN, ALG})
            ' Cast to ElectricityVendResponseData.
            Return CType(results(0),ElectricityVendResponseData)
        End Function
        
        Public Overloads Sub ElectricityPrevendAsync(ByVal transactionRef As String, ByVal product As String, ByVal meterNumber As String, ByVal amount As String, ByVal Track2Data As String, ByVal SGC As String, ByVal TT As String, ByVal TI As String, ByVal KRN As String, ByVal ALG As String)
            Me.ElectricityPrevendAsync(transactionRef, product, meterNumber, amount, Track2Data, SGC, TT, TI, KRN, ALG, Nothing)
        End Sub
        
        ''' <summary>
        ''' All ten strings plus userState go into a new array on each call.
        ''' </summary>
        Public Overloads Sub ElectricityPrevendAsync(ByVal transactionRef As String, ByVal product As String, ByVal meterNumber As String, ByVal amount As String, ByVal Track2Data As String, ByVal SGC As String, ByVal TT As String, ByVal TI As String, ByVal KRN As String, ByVal ALG As String, ByVal userState As Object)
            If (Me.ElectricityPrevendOperationCompleted Is Nothing) Then
                Me.ElectricityPrevendOperationCompleted = AddressOf Me.OnElectricityPrevendOperationCompleted
            End If
            Me.InvokeAsync("ElectricityPrevend", New Object() {transactionRef, product, meterNumber, amount, Track2Data, SGC, TT, TI, KRN, ALG}, Me.ElectricityPrevendOperationCompleted, userState)
        End Sub
        
        Private Sub OnElectricityPrevendOperationCompleted(ByVal arg As Object)
            If (Not (Me.ElectricityPrevendCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Completion reaches ElectricityPrevendCompleted, even though the response type
                ' matches the vend step.
                RaiseEvent ElectricityPrevendCompleted(Me, New ElectricityPrevendCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Five String parameters. The two supplier values come first, then transactionRef,
        ''' meterNumber and amount. This class does not take them from any earlier response, so the
        ''' caller must supply them.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("TSS.CLIRetail/ElectricityVend", RequestNamespace:="TSS.CLIRetail/", ResponseNamespace:="TSS.CLIRetail/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ElectricityVend(ByVal suppliertransactionRef As String, ByVal supplierSession As String, ByVal transactionRef As String, ByVal meterNumber As String, ByVal amount As String) As ElectricityVendResponseData
            ' Positions: suppliertransactionRef 0, supplierSession 1, transactionRef 2,
            ' meterNumber 3, amount 4. ElectricityVendConfirm puts transactionRef first instead.
            Dim results() As Object = Me.Invoke("ElectricityVend", New Object() {suppliertransactionRef, supplierSession, transactionRef, meterNumber, amount})
            ' Cast to ElectricityVendResponseData.
            Return CType(results(0),ElectricityVendResponseData)
        End Function
        
        Public Overloads Sub ElectricityVendAsync(ByVal suppliertransactionRef As String, ByVal supplierSession As String, ByVal transactionRef As String, ByVal meterNumber As String, ByVal amount As String)
            Me.ElectricityVendAsync(suppliertransactionRef, supplierSession, transactionRef, meterNumber, amount, Nothing)
        End Sub
        
        ''' <summary>
        ''' Five inputs plus userState, with a callback separate from Prevend and VendConfirm.
        ''' </summary>
        Public Overloads Sub ElectricityVendAsync(ByVal suppliertransactionRef As String, ByVal supplierSession As String, ByVal transactionRef As String, ByVal meterNumber As String, ByVal amount As String, ByVal userState As Object)
            If (Me.ElectricityVendOperationCompleted Is Nothing) Then
                Me.ElectricityVendOperationCompleted = AddressOf Me.OnElectricityVendOperationCompleted
            End If
            Me.InvokeAsync("ElectricityVend", New Object() {suppliertransactionRef, supplierSession, transactionRef, meterNumber, amount}, Me.ElectricityVendOperationCompleted, userState)
        End Sub
        
        Private Sub OnElectricityVendOperationCompleted(ByVal arg As Object)
            If (Not (Me.ElectricityVendCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Completion reaches ElectricityVendCompleted only.
                RaiseEvent ElectricityVendCompleted(Me, New ElectricityVendCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Here transactionRef comes first, followed by suppliertransactionRef and supplierSession.
        ''' This class does not hold the supplier values, so the caller must keep them. The result
        ''' is the same ElectricityVendResponseData type as Prevend, Vend and Reprint.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("TSS.CLIRetail/ElectricityVendConfirm", RequestNamespace:="TSS.CLIRetail/", ResponseNamespace:="TSS.CLIRetail/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ElectricityVendConfirm(ByVal transactionRef As String, ByVal suppliertransactionRef As String, ByVal supplierSession As String) As ElectricityVendResponseData
            ' Positions: transactionRef 0, suppliertransactionRef 1, supplierSession 2. This is
            ' the reverse of ElectricityVend's leading order, and since all are strings the
            ' compiler will not catch a mix-up.
            Dim results() As Object = Me.Invoke("ElectricityVendConfirm", New Object() {transactionRef, suppliertransactionRef, supplierSession})
            ' Cast to ElectricityVendResponseData.
            Return CType(results(0),ElectricityVendResponseData)
        End Function
        
        Public Overloads Sub ElectricityVendConfirmAsync(ByVal transactionRef As String, ByVal suppliertransactionRef As String, ByVal supplierSession As String)
            Me.ElectricityVendConfirmAsync(transactionRef, suppliertransactionRef, supplierSession, Nothing)
        End Sub
        
        ''' <summary>
        ''' Three inputs plus userState, with the confirm step's own callback.
        ''' </summary>
        Public Overloads Sub ElectricityVendConfirmAsync(ByVal transactionRef As String, ByVal suppliertransactionRef As String, ByVal supplierSession As String, ByVal userState As Object)
            If (Me.ElectricityVendConfirmOperationCompleted Is Nothing) Then
                Me.ElectricityVendConfirmOperationCompleted = AddressOf Me.OnElectricityVendConfirmOperationCompleted
            End If
            Me.InvokeAsync("ElectricityVendConfirm", New Object() {transactionRef, suppliertransactionRef, supplierSession}, Me.ElectricityVendConfirmOperationCompleted, userState)
        End Sub
        
        Private Sub OnElectricityVendConfirmOperationCompleted(ByVal arg As Object)
            If (Not (Me.ElectricityVendConfirmCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Completion reaches ElectricityVendConfirmCompleted only.
                RaiseEvent ElectricityVendConfirmCompleted(Me, New ElectricityVendConfirmCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This has the same leading order as ElectricityVend, suppliertransactionRef then
        ''' supplierSession, but it has no amount. The result type is ElectricityVendResponseData.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("TSS.CLIRetail/ElectricityReprint", RequestNamespace:="TSS.CLIRetail/", ResponseNamespace:="TSS.CLIRetail/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ElectricityReprint(ByVal suppliertransactionRef As String, ByVal supplierSession As String, ByVal transactionRef As String, ByVal meterNumber As String) As ElectricityVendResponseData
            ' Positions: suppliertransactionRef 0, supplierSession 1, transactionRef 2,
            ' meterNumber 3.
            Dim results() As Object = Me.Invoke("ElectricityReprint", New Object() {suppliertransactionRef, supplierSession, transactionRef, meterNumber})
            ' Cast to ElectricityVendResponseData, so reprint results read like vend results.
            Return CType(results(0),ElectricityVendResponseData)
        End Function
        
        Public Overloads Sub ElectricityReprintAsync(ByVal suppliertransactionRef As String, ByVal supplierSession As String, ByVal transactionRef As String, ByVal meterNumber As String)
            Me.ElectricityReprintAsync(suppliertransactionRef, supplierSession, transactionRef, meterNumber, Nothing)
        End Sub
        
        ''' <summary>
        ''' Four inputs plus userState, with a separate reprint callback.
        ''' </summary>
        Public Overloads Sub ElectricityReprintAsync(ByVal suppliertransactionRef As String, ByVal supplierSession As String, ByVal transactionRef As String, ByVal meterNumber As String, ByVal userState As Object)
            If (Me.ElectricityReprintOperationCompleted Is Nothing) Then
                Me.ElectricityReprintOperationCompleted = AddressOf Me.OnElectricityReprintOperationCompleted
            End If
            Me.InvokeAsync("ElectricityReprint", New Object() {suppliertransactionRef, supplierSession, transactionRef, meterNumber}, Me.ElectricityReprintOperationCompleted, userState)
        End Sub
        
        Private Sub OnElectricityReprintOperationCompleted(ByVal arg As Object)
            If (Not (Me.ElectricityReprintCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Completion reaches ElectricityReprintCompleted only.
                RaiseEvent ElectricityReprintCompleted(Me, New ElectricityReprintCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' AccountNumber, AmountPaid and Municipality are sent under these capitalised element
        ''' names. AmountPaid is text, and nothing here checks its format. The action keeps the
        ''' spelling "MuncipalityValidate" exactly as written.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("TSS.CLIRetail/MuncipalityValidate", RequestNamespace:="TSS.CLIRetail/", ResponseNamespace:="TSS.CLIRetail/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MuncipalityValidate(ByVal transactionRef As String, ByVal AccountNumber As String, ByVal AmountPaid As String, ByVal Municipality As String) As MunicipalityValidateResponseData
            ' Positions: transactionRef 0, AccountNumber 1, AmountPaid 2, Municipality 3. The
            ' Invoke string keeps the "Muncipality" spelling so the method lookup succeeds.
            Dim results() As Object = Me.Invoke("MuncipalityValidate", New Object() {transactionRef, AccountNumber, AmountPaid, Municipality})
            ' Reads into MunicipalityValidateResponseData, whose name is spelled correctly, unlike
            ' the method.
            Return CType(results(0),MunicipalityValidateResponseData)
        End Function
        
        Public Overloads Sub MuncipalityValidateAsync(ByVal transactionRef As String, ByVal AccountNumber As String, ByVal AmountPaid As String, ByVal Municipality As String)
            Me.MuncipalityValidateAsync(transactionRef, AccountNumber, AmountPaid, Municipality, Nothing)
        End Sub
        
        ''' <summary>
        ''' Four inputs plus userState go to InvokeAsync with this operation's callback.
        ''' </summary>
        Public Overloads Sub MuncipalityValidateAsync(ByVal transactionRef As String, ByVal AccountNumber As String, ByVal AmountPaid As String, ByVal Municipality As String, ByVal userState As Object)
            If (Me.MuncipalityValidateOperationCompleted Is Nothing) Then
                Me.MuncipalityValidateOperationCompleted = AddressOf Me.OnMuncipalityValidateOperationCompleted
            End If
            Me.InvokeAsync("MuncipalityValidate", New Object() {transactionRef, AccountNumber, AmountPaid, Municipality}, Me.MuncipalityValidateOperationCompleted, userState)
        End Sub
        
        Private Sub OnMuncipalityValidateOperationCompleted(ByVal arg As Object)
            If (Not (Me.MuncipalityValidateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Completion reaches MuncipalityValidateCompleted only.
                RaiseEvent MuncipalityValidateCompleted(Me, New MuncipalityValidateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' ReceiptNo and acknowledgementType are passed as text, and nothing here restricts their
        ''' values. The receipt parameter here is ReceiptNo, while the reprint operation uses
        ''' receiptNumber, so the two element names differ.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("TSS.CLIRetail/MuncipalityConfirm", RequestNamespace:="TSS.CLIRetail/", ResponseNamespace:="TSS.CLIRetail/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MuncipalityConfirm(ByVal transactionRef As String, ByVal ReceiptNo As String, ByVal acknowledgementType As String) As MunicipalityConfirmResponseData
            ' Positions: transactionRef 0, ReceiptNo 1, acknowledgementType 2.
            Dim results() As Object = Me.Invoke("MuncipalityConfirm", New Object() {transactionRef, ReceiptNo, acknowledgementType})
            ' Cast to MunicipalityConfirmResponseData.
            Return CType(results(0),MunicipalityConfirmResponseData)
        End Function
        
        Public Overloads Sub MuncipalityConfirmAsync(ByVal transactionRef As String, ByVal ReceiptNo As String, ByVal acknowledgementType As String)
            Me.MuncipalityConfirmAsync(transactionRef, ReceiptNo, acknowledgementType, Nothing)
        End Sub
        
        ''' <summary>
        ''' Three inputs plus userState, with its own callback field.
        ''' </summary>
        Public Overloads Sub MuncipalityConfirmAsync(ByVal transactionRef As String, ByVal ReceiptNo As String, ByVal acknowledgementType As String, ByVal userState As Object)
            If (Me.MuncipalityConfirmOperationCompleted Is Nothing) Then
                Me.MuncipalityConfirmOperationCompleted = AddressOf Me.OnMuncipalityConfirmOperationCompleted
            End If
            Me.InvokeAsync("MuncipalityConfirm", New Object() {transactionRef, ReceiptNo, acknowledgementType}, Me.MuncipalityConfirmOperationCompleted, userState)
        End Sub
        
        Private Sub OnMuncipalityConfirmOperationCompleted(ByVal arg As Object)
            If (Not (Me.MuncipalityConfirmCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Completion reaches MuncipalityConfirmCompleted only.
                RaiseEvent MuncipalityConfirmCompleted(Me, New MuncipalityConfirmCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The action and Invoke string must keep the spelling "MuncipalityReprintByRecipetNo"
        ''' exactly as written. The receipt is sent under receiptNumber.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("TSS.CLIRetail/MuncipalityReprintByRecipetNo", RequestNamespace:="TSS.CLIRetail/", ResponseNamespace:="TSS.CLIRetail/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MuncipalityReprintByRecipetNo(ByVal transactionRef As String, ByVal receiptNumber As String) As MunicipalityReprintResponseData
            ' Positions: transactionRef 0, receiptNumber 1.
            Dim results() As Object = Me.Invoke("MuncipalityReprintByRecipetNo", New Object() {transactionRef, receiptNumber})
            ' Cast to MunicipalityReprintResponseData.
            Return CType(results(0),MunicipalityReprintResponseData)
        End Function
        
        Public Overloads Sub MuncipalityReprintByRecipetNoAsync(ByVal transactionRef As String, ByVal receiptNumber As String)
            Me.MuncipalityReprintByRecipetNoAsync(transactionRef, receiptNumber, Nothing)
        End Sub
        
        ''' <summary>
        ''' Two inputs plus userState, using the reprint callback field.
        ''' </summary>
        Public Overloads Sub MuncipalityReprintByRecipetNoAsync(ByVal transactionRef As String, ByVal receiptNumber As String, ByVal userState As Object)
            If (Me.MuncipalityReprintByRecipetNoOperationCompleted Is Nothing) Then
                Me.MuncipalityReprintByRecipetNoOperationCompleted = AddressOf Me.OnMuncipalityReprintByRecipetNoOperationCompleted
            End If
            Me.InvokeAsync("MuncipalityReprintByRecipetNo", New Object() {transactionRef, receiptNumber}, Me.MuncipalityReprintByRecipetNoOperationCompleted, userState)
        End Sub
        
        Private Sub OnMuncipalityReprintByRecipetNoOperationCompleted(ByVal arg As Object)
            If (Not (Me.MuncipalityReprintByRecipetNoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Completion reaches MuncipalityReprintByRecipetNoCompleted only.
                RaiseEvent MuncipalityReprintByRecipetNoCompleted(Me, New MuncipalityReprintByRecipetNoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Even though this is a list read, it takes a transactionRef, sent as the only element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("TSS.CLIRetail/GetMunicipalityList", RequestNamespace:="TSS.CLIRetail/", ResponseNamespace:="TSS.CLIRetail/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMunicipalityList(ByVal transactionRef As String) As MunicipalityListResponseData
            ' The one element is transactionRef. No filter or paging value is sent.
            Dim results() As Object = Me.Invoke("GetMunicipalityList", New Object() {transactionRef})
            ' Cast to MunicipalityListResponseData.
            Return CType(results(0),MunicipalityListResponseData)
        End Function
        
        Public Overloads Sub GetMunicipalityListAsync(ByVal transactionRef As String)
            Me.GetMunicipalityListAsync(transactionRef, Nothing)
        End Sub
        
        ''' <summary>
        ''' One input plus userState, with this operation's own callback.
        ''' </summary>
        Public Overloads Sub GetMunicipalityListAsync(ByVal transactionRef As String, ByVal userState As Object)
            If (Me.GetMunicipalityListOperationCompleted Is Nothing) Then
                Me.GetMunicipalityListOperationCompleted = AddressOf Me.OnGetMunicipalityListOperationCompleted
            End If
            Me.InvokeAsync("GetMunicipalityList", New Object() {transactionRef}, Me.GetMunicipalityListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMunicipalityListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMunicipalityListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Completion reaches GetMunicipalityListCompleted only.
                RaiseEvent GetMunicipalityListCompleted(Me, New GetMunicipalityListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This cancels the pending Async call that was started with the same userState object, and
        ''' that call's completion event then reports Cancelled. Give each concurrent call its own
        ''' userState object so that one can be cancelled without affecting the others.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Only pending InvokeAsync calls are tracked by userState. Blocking calls such as
            ' Login cannot be cancelled through this method.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Returns True only for an absolute URL whose host text is localhost, in any letter case,
        ''' with a port of 1024 or higher. Both the constructor and the Url setter rely on it.
        ''' Examples: localhost on port 8080 gives True; localhost on http with no port means port
        ''' 80, so False; a loopback IP literal on port 8080 gives False, because the host text is
        ''' compared, not resolved.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' This check runs first because the Url setter calls here with the base Url, which is
            ' still Nothing during the constructor's first assignment.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                ' A missing URL counts as not local. In the constructor that sets the flag True
                ' and leaves UseDefaultCredentials at its base value.
                Return false
            End If
            ' A relative or malformed URL makes the Uri constructor throw UriFormatException. So
            ' the constructor, fed from settings, and the Url setter throw for such a value
            ' instead of treating it as not local.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Uri.Port gives the scheme's default when no port is written, 80 for http and 443 for
            ' https, so only an explicit port of 1024 or more passes. Port 1024 passes and 1023
            ' does not.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            ' Any other host, or localhost on a low or default port, falls through to False.
            Return false
        End Function
    End Class
    
End Namespace
