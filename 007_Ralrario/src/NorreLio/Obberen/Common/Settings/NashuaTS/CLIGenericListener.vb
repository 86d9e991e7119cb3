' Wraps a SOAP web service: each operation is a blocking function that calls the base Invoke and
' casts the first returned value, plus two Async overloads that start the same request through
' InvokeAsync and report through a matching Completed event. Each operation's SendOrPostCallback
' field is filled lazily on first async use and routes completion to a private handler, which
' raises the event with operation-specific args only when someone listens. The constructor reads
' the endpoint from settings, and the shadowed Url and UseDefaultCredentials properties share one
' flag so that leaving a localhost endpoint drops default credentials unless the caller chose
' them.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace NorreLio.Obberen.Common.Settings.NashuaTS
    
    ''' <summary>
    ''' WebServiceBinding names the SOAP binding whose operations this class calls.
    ''' DebuggerStepThrough makes the debugger step over these members, so a breakpoint is needed to
    ''' stop inside one. DesignerCategory code makes the IDE open the file as code rather than in a
    ''' designer. The base SoapHttpClientProtocol supplies Invoke, InvokeAsync, the HTTP transport,
    ''' timeouts and credentials used by every operation below.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="CLIGenericListenerSoap", [Namespace]:="http://tempuri.org/")>  _
    Public Class CLIGenericListener
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion delegate for the async FundsTransferInterMerchant call. Like each
        ''' OperationCompleted field below, it stays Nothing until the first Async call, which
        ''' points it at the matching private On...OperationCompleted handler. After that, the same
        ''' delegate instance is reused for every later async call of that operation on this proxy
        ''' instance.
        ''' </summary>
        Private FundsTransferInterMerchantOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' One delegate serves every pending async login on this instance, so concurrent calls are
        ''' told apart only by the userState each caller passes.
        ''' </summary>
        Private LoginOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LogoutOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ReconciliationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMerchantDetailsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMerchantBalanceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateMerchantDetailsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MerchantBalanceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private VoucherOrderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private VoucherOrderWithDeliveryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private VoucherOrderResendOperationCompleted As System.Threading.SendOrPostCallback
        
        Private VoucherOrderReversalOperationCompleted As System.Threading.SendOrPostCallback
        
        Private VoucherStockLevelsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AirtimeVendorsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AirtimeVoucherCodesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAllDataBundlesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetProductTypeListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetProductListByTypeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetProductTreeByTypeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private VodacomPinlessValidateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private VodacomPinlessRechargeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CellCPinlessRechargeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CellCPinlessRechargeStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MTNPinlessValidateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MTNPinlessRechargeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private _8TAPinlessValidateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private _8TAPinlessRechargeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MerchantCreditAllocationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MerchantTransferFundsUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True when Url changes must leave the credential choice alone. The UseDefaultCredentials
        ''' setter sets it, and so does the constructor for a non-local endpoint. Only the
        ''' constructor clears it, right after it turns default credentials on for a local endpoint.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Reads the endpoint from application settings and picks the initial credential mode from
        ''' it. A setting that is not an absolute URI makes the Uri constructor inside
        ''' IsLocalFileSystemWebService throw, so construction fails instead of yielding a proxy
        ''' with a bad address.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' This goes through the shadowed Url setter below, so the local-to-remote credential
            ' check already runs here. It compares against whatever URL the base class starts
            ' with.
            Me.Url = My.MySettings.Default.PallComLibSt_NashuaTS_CLIGeneric
            ' Example: a localhost URL on port 8080 takes this branch and enables default
            ' credentials. The same host on port 80, or any other host on any port, takes the Else
            ' branch.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This assignment goes through the shadowed setter, which sets
                ' useDefaultCredentialsSetExplicitly to True. The next line must come after it to
                ' reset the flag. Otherwise a later switch to a remote Url would keep sending
                ' default credentials.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' Treating a non-local start as an explicit choice means the Url setter never
                ' turns default credentials off for this instance, whatever URL is assigned later.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that leaving a local endpoint can undo the default credentials
        ''' the constructor turned on. Only one transition acts: the old URL is local, the new URL
        ''' is not, and the caller never set UseDefaultCredentials. Example: built with a localhost
        ''' URL on port 8080, assigning a remote host sets UseDefaultCredentials to False, while
        ''' assigning another localhost port of 1024 or above leaves it True. Code holding this
        ''' object typed as SoapHttpClientProtocol reaches the base property directly, because
        ''' Shadows does not override.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' MyBase.Url still holds the old address here. The check needs that old value, so
                ' the base URL is replaced only after the test.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the explicit flag stays False. Going
                    ' through Me.UseDefaultCredentials would record the change as the caller's own
                    ' choice.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that any assignment, True or False, counts as the caller's
        ''' explicit choice. From then on the Url setter no longer changes credentials.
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
        ''' Raised with the Error, Cancelled and UserState of a FundsTransferInterMerchantAsync
        ''' call. InvokeAsync posts the completion to the synchronization context current when the
        ''' call started, so UI handlers run on the UI thread. Every Completed event below follows
        ''' this pattern for its own operation.
        ''' </summary>
        Public Event FundsTransferInterMerchantCompleted As FundsTransferInterMerchantCompletedEventHandler
        
        Public Event LoginCompleted As LoginCompletedEventHandler
        
        Public Event LogoutCompleted As LogoutCompletedEventHandler
        
        Public Event ReconciliationCompleted As ReconciliationCompletedEventHandler
        
        Public Event GetMerchantDetailsCompleted As GetMerchantDetailsCompletedEventHandler
        
        Public Event GetMerchantBalanceCompleted As GetMerchantBalanceCompletedEventHandler
        
        Public Event UpdateMerchantDetailsCompleted As UpdateMerchantDetailsCompletedEventHandler
        
        Public Event MerchantBalanceCompleted As MerchantBalanceCompletedEventHandler
        
        Public Event VoucherOrderCompleted As VoucherOrderCompletedEventHandler
        
        Public Event VoucherOrderWithDeliveryCompleted As VoucherOrderWithDeliveryCompletedEventHandler
        
        Public Event VoucherOrderResendCompleted As VoucherOrderResendCompletedEventHandler
        
        Public Event VoucherOrderReversalCompleted As VoucherOrderReversalCompletedEventHandler
        
        Public Event VoucherStockLevelsCompleted As VoucherStockLevelsCompletedEventHandler
        
        Public Event AirtimeVendorsCompleted As AirtimeVendorsCompletedEventHandler
        
        Public Event AirtimeVoucherCodesCompleted As AirtimeVoucherCodesCompletedEventHandler
        
        Public Event GetAllDataBundlesCompleted As GetAllDataBundlesCompletedEventHandler
        
        Public Event GetProductTypeListCompleted As GetProductTypeListCompletedEventHandler
        
        Public Event GetProductListByTypeCompleted As GetProductListByTypeCompletedEventHandler
        
        Public Event GetProductTreeByTypeCompleted As GetProductTreeByTypeCompletedEventHandler
        
        Public Event VodacomPinlessValidateCompleted As VodacomPinlessValidateCompletedEventHandler
        
        Public Event VodacomPinlessRechargeCompleted As VodacomPinlessRechargeCompletedEventHandler
        
        Public Event CellCPinlessRechargeCompleted As CellCPinlessRechargeCompletedEventHandler
        
        Public Event CellCPinlessRechargeStatusCompleted As CellCPinlessRechargeStatusCompletedEventHandler
        
        Public Event MTNPinlessValidateCompleted As MTNPinlessValidateCompletedEventHandler
        
        Public Event MTNPinlessRechargeCompleted As MTNPinlessRechargeCompletedEventHandler
        
        Public Event _8TAPinlessValidateCompleted As _8TAPinlessValidateCompletedEventHandler
        
        Public Event _8TAPinlessRechargeCompleted As _8TAPinlessRechargeCompletedEventHandler
        
        Public Event MerchantCreditAllocationCompleted As MerchantCreditAllocationCompletedEventHandler
        
        Public Event MerchantTransferFundsUpdateCompleted As MerchantTransferFundsUpdateCompletedEventHandler
        
        ''' <summary>
        ''' Sends destinationAccount, destinationNumber and amount as one wrapped request and blocks
        ''' until the reply arrives. With document/literal wrapped style, parameter names become the
        ''' XML element names, so renaming a parameter changes what the service receives. A SOAP
        ''' fault or a transport failure surfaces as an exception thrown from Invoke.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FundsTransferInterMerchant", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FundsTransferInterMerchant(ByVal destinationAccount As String, ByVal destinationNumber As String, ByVal amount As Decimal) As FundsTransferInterMerchantResponseData
            ' Invoke finds this method's SOAP attributes by the name string, so the string must
            ' match the function name exactly. The array order must match the parameter order,
            ' because each value is sent under the parameter name at its position.
            Dim results() As Object = Me.Invoke("FundsTransferInterMerchant", New Object() {destinationAccount, destinationNumber, amount})
            ' results(0) is the deserialized return value. This operation declares no out
            ' parameters, so nothing follows it in the array.
            Return CType(results(0),FundsTransferInterMerchantResponseData)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState. The Completed event then reports UserState as Nothing, and
        ''' CancelAsync has no distinct key for this call.
        ''' </summary>
        Public Overloads Sub FundsTransferInterMerchantAsync(ByVal destinationAccount As String, ByVal destinationNumber As String, ByVal amount As Decimal)
            Me.FundsTransferInterMerchantAsync(destinationAccount, destinationNumber, amount, Nothing)
        End Sub
        
        Public Overloads Sub FundsTransferInterMerchantAsync(ByVal destinationAccount As String, ByVal destinationNumber As String, ByVal amount As Decimal, ByVal userState As Object)
            ' Creates the completion delegate only on the first async call, so one delegate per
            ' instance is reused instead of one being allocated per request.
            If (Me.FundsTransferInterMerchantOperationCompleted Is Nothing) Then
                Me.FundsTransferInterMerchantOperationCompleted = AddressOf Me.OnFundsTransferInterMerchantOperationCompleted
            End If
            ' InvokeAsync returns at once. The result, or any exception, arrives later through the
            ' delegate inside InvokeCompletedEventArgs and is not thrown here. To abort this
            ' request, pass this same userState to CancelAsync.
            Me.InvokeAsync("FundsTransferInterMerchant", New Object() {destinationAccount, destinationNumber, amount}, Me.FundsTransferInterMerchantOperationCompleted, userState)
        End Sub
        
        Private Sub OnFundsTransferInterMerchantOperationCompleted(ByVal arg As Object)
            ' Reads the hidden backing field VB creates for the
            ' FundsTransferInterMerchantCompleted event. With no handler attached, the args object
            ' is never built and the reply is dropped.
            If (Not (Me.FundsTransferInterMerchantCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands its callback an InvokeCompletedEventArgs typed as Object, so
                ' this narrowing cast restores the real type.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied into the operation-specific
                ' args type, whose own members decide how the result is exposed. Handlers should
                ' check Error and Cancelled before they read the result.
                RaiseEvent FundsTransferInterMerchantCompleted(Me, New FundsTransferInterMerchantCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends userName and password as two elements of the wrapped request body and returns the
        ''' service's LoginResponseData. This class stores nothing from the reply, so whatever the
        ''' caller needs from it for later calls must be kept by the caller.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Login", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Login(ByVal userName As String, ByVal password As String) As LoginResponseData
            ' The two-element array maps to userName, then password. Swapping them would send each
            ' value under the other element name.
            Dim results() As Object = Me.Invoke("Login", New Object() {userName, password})
            Return CType(results(0),LoginResponseData)
        End Function
        
        Public Overloads Sub LoginAsync(ByVal userName As String, ByVal password As String)
            Me.LoginAsync(userName, password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Both async Login overloads end here. Because the delegate is shared, every pending login
        ''' completes through OnLoginOperationCompleted, and only UserState tells them apart.
        ''' </summary>
        Public Overloads Sub LoginAsync(ByVal userName As String, ByVal password As String, ByVal userState As Object)
            If (Me.LoginOperationCompleted Is Nothing) Then
                Me.LoginOperationCompleted = AddressOf Me.OnLoginOperationCompleted
            End If
            Me.InvokeAsync("Login", New Object() {userName, password}, Me.LoginOperationCompleted, userState)
        End Sub
        
        Private Sub OnLoginOperationCompleted(ByVal arg As Object)
            If (Not (Me.LoginCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' LoginCompleted fires even when the call failed. A failed login shows up as a
                ' non-Nothing Error, not as an exception on the thread that started it.
                RaiseEvent LoginCompleted(Me, New LoginCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes no arguments, so the request is an empty wrapper element. It returns BaseResponse,
        ''' the same type that UpdateMerchantDetails and VoucherOrderReversal return.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Logout", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Logout() As BaseResponse
            ' New Object(-1) {} is a zero-length array: an upper bound of -1 in VB means no
            ' elements, which matches the empty parameter list.
            Dim results() As Object = Me.Invoke("Logout", New Object(-1) {})
            Return CType(results(0),BaseResponse)
        End Function
        
        Public Overloads Sub LogoutAsync()
            Me.LogoutAsync(Nothing)
        End Sub
        
        Public Overloads Sub LogoutAsync(ByVal userState As Object)
            If (Me.LogoutOperationCompleted Is Nothing) Then
                Me.LogoutOperationCompleted = AddressOf Me.OnLogoutOperationCompleted
            End If
            ' The async path sends the same empty argument array. The outcome arrives only through
            ' LogoutCompleted, so code that must run after logout belongs in that handler.
            Me.InvokeAsync("Logout", New Object(-1) {}, Me.LogoutOperationCompleted, userState)
        End Sub
        
        Private Sub OnLogoutOperationCompleted(ByVal arg As Object)
            If (Not (Me.LogoutCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent LogoutCompleted(Me, New LogoutCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameterless blocking call that returns ReconciliationResponseData. Any time limit
        ''' comes from the base class Timeout setting, not from this method.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Reconciliation", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Reconciliation() As ReconciliationResponseData
            Dim results() As Object = Me.Invoke("Reconciliation", New Object(-1) {})
            Return CType(results(0),ReconciliationResponseData)
        End Function
        
        Public Overloads Sub ReconciliationAsync()
            Me.ReconciliationAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the same empty request without blocking. ReconciliationCompleted receives the
        ''' reply, or the error, on the caller's synchronization context.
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
                ' Wraps the reply in ReconciliationCompletedEventArgs. This type is distinct from
                ' the other operations' args, so a handler written for one event cannot be
                ' attached to another.
                RaiseEvent ReconciliationCompleted(Me, New ReconciliationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameterless call that returns GetMerchantDetailsResponseData. Reading and writing
        ''' merchant details are separate operations: UpdateMerchantDetails below sends a
        ''' MerchantDetailsEntry, not this response type.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetMerchantDetails", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMerchantDetails() As GetMerchantDetailsResponseData
            Dim results() As Object = Me.Invoke("GetMerchantDetails", New Object(-1) {})
            Return CType(results(0),GetMerchantDetailsResponseData)
        End Function
        
        Public Overloads Sub GetMerchantDetailsAsync()
            Me.GetMerchantDetailsAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' The async form starts the same parameterless request. Both overloads share
        ''' GetMerchantDetailsOperationCompleted, which is set on first use.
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
        ''' Returns a bare Decimal, unlike MerchantBalance below, which returns a structured
        ''' response. They are separate service operations with separate SOAP actions.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetMerchantBalance", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMerchantBalance() As Decimal
            Dim results() As Object = Me.Invoke("GetMerchantBalance", New Object(-1) {})
            ' CType converts the boxed value in results(0) to Decimal under the VB conversion
            ' rules that Option Strict Off allows.
            Return CType(results(0),Decimal)
        End Function
        
        Public Overloads Sub GetMerchantBalanceAsync()
            Me.GetMerchantBalanceAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' In the async form, the Decimal is read through GetMerchantBalanceCompletedEventArgs
        ''' rather than being returned.
        ''' </summary>
        Public Overloads Sub GetMerchantBalanceAsync(ByVal userState As Object)
            If (Me.GetMerchantBalanceOperationCompleted Is Nothing) Then
                Me.GetMerchantBalanceOperationCompleted = AddressOf Me.OnGetMerchantBalanceOperationCompleted
            End If
            Me.InvokeAsync("GetMerchantBalance", New Object(-1) {}, Me.GetMerchantBalanceOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMerchantBalanceOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMerchantBalanceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMerchantBalanceCompleted(Me, New GetMerchantBalanceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends one MerchantDetailsEntry, which XmlSerializer writes under the element name
        ''' merchantDetails, and returns the generic BaseResponse.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UpdateMerchantDetails", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateMerchantDetails(ByVal merchantDetails As MerchantDetailsEntry) As BaseResponse
            ' The entry travels as the single element of the argument array. Its fields are
            ' serialized inside Invoke, so their values at this moment are what gets sent.
            Dim results() As Object = Me.Invoke("UpdateMerchantDetails", New Object() {merchantDetails})
            Return CType(results(0),BaseResponse)
        End Function
        
        Public Overloads Sub UpdateMerchantDetailsAsync(ByVal merchantDetails As MerchantDetailsEntry)
            Me.UpdateMerchantDetailsAsync(merchantDetails, Nothing)
        End Sub
        
        ''' <summary>
        ''' The reply arrives as UpdateMerchantDetailsCompletedEventArgs. Check its Error before
        ''' treating the update as applied.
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
                RaiseEvent UpdateMerchantDetailsCompleted(Me, New UpdateMerchantDetailsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns the structured MerchantBalanceResponseData reply, whereas GetMerchantBalance
        ''' returns only a Decimal.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MerchantBalance", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MerchantBalance() As MerchantBalanceResponseData
            Dim results() As Object = Me.Invoke("MerchantBalance", New Object(-1) {})
            Return CType(results(0),MerchantBalanceResponseData)
        End Function
        
        Public Overloads Sub MerchantBalanceAsync()
            Me.MerchantBalanceAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Async form of MerchantBalance. It shares the lazily created
        ''' MerchantBalanceOperationCompleted delegate with the one-argument overload above.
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
                RaiseEvent MerchantBalanceCompleted(Me, New MerchantBalanceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' requestEntries goes out as a wrapped array. XmlArrayItemAttribute with IsNullable False
        ''' means a Nothing element is skipped rather than written as a nil item, so the service may
        ''' receive fewer entries than the array holds. Example: an array of three with its middle
        ''' slot Nothing is sent as two entries.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/VoucherOrder", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VoucherOrder(<System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> ByVal requestEntries() As VoucherRequestEntry) As VoucherOrderResponseData
            ' The entries array is wrapped in a one-element Object array. Passing requestEntries
            ' directly would, through array covariance, make the entries themselves the argument
            ' list.
            Dim results() As Object = Me.Invoke("VoucherOrder", New Object() {requestEntries})
            Return CType(results(0),VoucherOrderResponseData)
        End Function
        
        Public Overloads Sub VoucherOrderAsync(ByVal requestEntries() As VoucherRequestEntry)
            Me.VoucherOrderAsync(requestEntries, Nothing)
        End Sub
        
        ''' <summary>
        ''' The async form wraps the array the same way. The order result comes back through
        ''' VoucherOrderCompleted.
        ''' </summary>
        Public Overloads Sub VoucherOrderAsync(ByVal requestEntries() As VoucherRequestEntry, ByVal userState As Object)
            If (Me.VoucherOrderOperationCompleted Is Nothing) Then
                Me.VoucherOrderOperationCompleted = AddressOf Me.OnVoucherOrderOperationCompleted
            End If
            Me.InvokeAsync("VoucherOrder", New Object() {requestEntries}, Me.VoucherOrderOperationCompleted, userState)
        End Sub
        
        Private Sub OnVoucherOrderOperationCompleted(ByVal arg As Object)
            If (Not (Me.VoucherOrderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent VoucherOrderCompleted(Me, New VoucherOrderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same entries as VoucherOrder plus a DeliveryOptions object, sent second in the
        ''' wrapper. It returns the same VoucherOrderResponseData type, so callers can share result
        ''' handling between the two.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/VoucherOrderWithDelivery", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VoucherOrderWithDelivery(<System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> ByVal requestEntries() As VoucherRequestEntry, ByVal deliveryOptions As DeliveryOptions) As VoucherOrderResponseData
            ' The array order is requestEntries, then deliveryOptions, matching the parameter
            ' order that Invoke reads from this method's signature.
            Dim results() As Object = Me.Invoke("VoucherOrderWithDelivery", New Object() {requestEntries, deliveryOptions})
            Return CType(results(0),VoucherOrderResponseData)
        End Function
        
        Public Overloads Sub VoucherOrderWithDeliveryAsync(ByVal requestEntries() As VoucherRequestEntry, ByVal deliveryOptions As DeliveryOptions)
            Me.VoucherOrderWithDeliveryAsync(requestEntries, deliveryOptions, Nothing)
        End Sub
        
        ''' <summary>
        ''' The async form carries both arguments plus userState. VoucherOrderWithDeliveryCompleted
        ''' reports the outcome.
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
                RaiseEvent VoucherOrderWithDeliveryCompleted(Me, New VoucherOrderWithDeliveryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Identifies an earlier order only by orderNumber and returns VoucherOrderResponseData,
        ''' the same type VoucherOrder returns.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/VoucherOrderResend", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VoucherOrderResend(ByVal orderNumber As String) As VoucherOrderResponseData
            Dim results() As Object = Me.Invoke("VoucherOrderResend", New Object() {orderNumber})
            Return CType(results(0),VoucherOrderResponseData)
        End Function
        
        Public Overloads Sub VoucherOrderResendAsync(ByVal orderNumber As String)
            Me.VoucherOrderResendAsync(orderNumber, Nothing)
        End Sub
        
        ''' <summary>
        ''' The async resend raises VoucherOrderResendCompleted, not VoucherOrderCompleted, even
        ''' though the result type is the same.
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
                RaiseEvent VoucherOrderResendCompleted(Me, New VoucherOrderResendCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same orderNumber input as VoucherOrderResend but returns only BaseResponse,
        ''' not order data.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/VoucherOrderReversal", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VoucherOrderReversal(ByVal orderNumber As String) As BaseResponse
            Dim results() As Object = Me.Invoke("VoucherOrderReversal", New Object() {orderNumber})
            Return CType(results(0),BaseResponse)
        End Function
        
        Public Overloads Sub VoucherOrderReversalAsync(ByVal orderNumber As String)
            Me.VoucherOrderReversalAsync(orderNumber, Nothing)
        End Sub
        
        ''' <summary>
        ''' Async reversal. Its completion handler is separate from the resend handler, although
        ''' both take only orderNumber.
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
                RaiseEvent VoucherOrderReversalCompleted(Me, New VoucherOrderReversalCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' levelType is a StockLevelType enum. XmlSerializer writes enum values by member name, so
        ''' renaming a StockLevelType member changes the text sent to the service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/VoucherStockLevels", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VoucherStockLevels(ByVal levelType As StockLevelType) As VoucherStockLevelsResponseData
            Dim results() As Object = Me.Invoke("VoucherStockLevels", New Object() {levelType})
            Return CType(results(0),VoucherStockLevelsResponseData)
        End Function
        
        Public Overloads Sub VoucherStockLevelsAsync(ByVal levelType As StockLevelType)
            Me.VoucherStockLevelsAsync(levelType, Nothing)
        End Sub
        
        ''' <summary>
        ''' The enum value is boxed into the argument array and serialized when the request is
        ''' built.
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
                RaiseEvent VoucherStockLevelsCompleted(Me, New VoucherStockLevelsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameterless lookup that returns AirtimeVendorsResponseData.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/AirtimeVendors", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AirtimeVendors() As AirtimeVendorsResponseData
            Dim results() As Object = Me.Invoke("AirtimeVendors", New Object(-1) {})
            Return CType(results(0),AirtimeVendorsResponseData)
        End Function
        
        Public Overloads Sub AirtimeVendorsAsync()
            Me.AirtimeVendorsAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Async form of AirtimeVendors. It completes through AirtimeVendorsCompleted.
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
                RaiseEvent AirtimeVendorsCompleted(Me, New AirtimeVendorsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameterless lookup that returns AirtimeVoucherCodesResponseData. It takes no vendor
        ''' argument, so any filtering happens after the reply arrives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/AirtimeVoucherCodes", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AirtimeVoucherCodes() As AirtimeVoucherCodesResponseData
            Dim results() As Object = Me.Invoke("AirtimeVoucherCodes", New Object(-1) {})
            Return CType(results(0),AirtimeVoucherCodesResponseData)
        End Function
        
        Public Overloads Sub AirtimeVoucherCodesAsync()
            Me.AirtimeVoucherCodesAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Async form of AirtimeVoucherCodes. The delegate is created on first use and reused
        ''' afterwards.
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
                RaiseEvent AirtimeVoucherCodesCompleted(Me, New AirtimeVoucherCodesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes two plain strings, smsOrBundle and network, and returns
        ''' ListGetProductResponseDataBundles. No value is checked here: any string the caller
        ''' supplies goes into the request under those element names.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetAllDataBundles", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllDataBundles(ByVal smsOrBundle As String, ByVal network As String) As ListGetProductResponseDataBundles
            Dim results() As Object = Me.Invoke("GetAllDataBundles", New Object() {smsOrBundle, network})
            Return CType(results(0),ListGetProductResponseDataBundles)
        End Function
        
        Public Overloads Sub GetAllDataBundlesAsync(ByVal smsOrBundle As String, ByVal network As String)
            Me.GetAllDataBundlesAsync(smsOrBundle, network, Nothing)
        End Sub
        
        ''' <summary>
        ''' Both strings keep their order in the async request: smsOrBundle first, then network.
        ''' </summary>
        Public Overloads Sub GetAllDataBundlesAsync(ByVal smsOrBundle As String, ByVal network As String, ByVal userState As Object)
            If (Me.GetAllDataBundlesOperationCompleted Is Nothing) Then
                Me.GetAllDataBundlesOperationCompleted = AddressOf Me.OnGetAllDataBundlesOperationCompleted
            End If
            Me.InvokeAsync("GetAllDataBundles", New Object() {smsOrBundle, network}, Me.GetAllDataBundlesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAllDataBundlesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAllDataBundlesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAllDataBundlesCompleted(Me, New GetAllDataBundlesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameterless call that returns ProductTypeListResponseData.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetProductTypeList", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetProductTypeList() As ProductTypeListResponseData
            Dim results() As Object = Me.Invoke("GetProductTypeList", New Object(-1) {})
            Return CType(results(0),ProductTypeListResponseData)
        End Function
        
        Public Overloads Sub GetProductTypeListAsync()
            Me.GetProductTypeListAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Async form of GetProductTypeList. It completes through GetProductTypeListCompleted.
        ''' </summary>
        Public Overloads Sub GetProductTypeListAsync(ByVal userState As Object)
            If (Me.GetProductTypeListOperationCompleted Is Nothing) Then
                Me.GetProductTypeListOperationCompleted = AddressOf Me.OnGetProductTypeListOperationCompleted
            End If
            Me.InvokeAsync("GetProductTypeList", New Object(-1) {}, Me.GetProductTypeListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetProductTypeListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetProductTypeListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetProductTypeListCompleted(Me, New GetProductTypeListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends one productTypeCode string and returns a flat ProductListResponseData.
        ''' GetProductTreeByType below takes the same input but returns a tree-shaped response type.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetProductListByType", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetProductListByType(ByVal productTypeCode As String) As ProductListResponseData
            Dim results() As Object = Me.Invoke("GetProductListByType", New Object() {productTypeCode})
            Return CType(results(0),ProductListResponseData)
        End Function
        
        Public Overloads Sub GetProductListByTypeAsync(ByVal productTypeCode As String)
            Me.GetProductListByTypeAsync(productTypeCode, Nothing)
        End Sub
        
        ''' <summary>
        ''' Async list lookup. Its delegate and event are separate from the tree lookup's, so the
        ''' two can be pending at the same time with their own handlers.
        ''' </summary>
        Public Overloads Sub GetProductListByTypeAsync(ByVal productTypeCode As String, ByVal userState As Object)
            If (Me.GetProductListByTypeOperationCompleted Is Nothing) Then
                Me.GetProductListByTypeOperationCompleted = AddressOf Me.OnGetProductListByTypeOperationCompleted
            End If
            Me.InvokeAsync("GetProductListByType", New Object() {productTypeCode}, Me.GetProductListByTypeOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetProductListByTypeOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetProductListByTypeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetProductListByTypeCompleted(Me, New GetProductListByTypeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same productTypeCode input as GetProductListByType, with ProductTreeByTypeResponseData
        ''' as the reply type.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetProductTreeByType", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetProductTreeByType(ByVal productTypeCode As String) As ProductTreeByTypeResponseData
            Dim results() As Object = Me.Invoke("GetProductTreeByType", New Object() {productTypeCode})
            Return CType(results(0),ProductTreeByTypeResponseData)
        End Function
        
        Public Overloads Sub GetProductTreeByTypeAsync(ByVal productTypeCode As String)
            Me.GetProductTreeByTypeAsync(productTypeCode, Nothing)
        End Sub
        
        ''' <summary>
        ''' The async tree lookup raises GetProductTreeByTypeCompleted when the reply or an error
        ''' arrives.
        ''' </summary>
        Public Overloads Sub GetProductTreeByTypeAsync(ByVal productTypeCode As String, ByVal userState As Object)
            If (Me.GetProductTreeByTypeOperationCompleted Is Nothing) Then
                Me.GetProductTreeByTypeOperationCompleted = AddressOf Me.OnGetProductTreeByTypeOperationCompleted
            End If
            Me.InvokeAsync("GetProductTreeByType", New Object() {productTypeCode}, Me.GetProductTreeByTypeOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetProductTreeByTypeOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetProductTreeByTypeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetProductTreeByTypeCompleted(Me, New GetProductTreeByTypeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Validate call that takes transactionRef, rechargeType, msisdn and denomination as
        ''' strings, so the amount travels as text formatted by the caller. It shares its argument
        ''' list and response type with the matching recharge call below; only the SOAP action
        ''' differs. This proxy does not require a validate before a recharge, so any ordering is up
        ''' to the caller.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/VodacomPinlessValidate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VodacomPinlessValidate(ByVal transactionRef As String, ByVal rechargeType As String, ByVal msisdn As String, ByVal denomination As String) As VodacomPinlessResponseData
            ' The four values must stay in this order: transactionRef, rechargeType, msisdn,
            ' denomination.
            Dim results() As Object = Me.Invoke("VodacomPinlessValidate", New Object() {transactionRef, rechargeType, msisdn, denomination})
            Return CType(results(0),VodacomPinlessResponseData)
        End Function
        
        Public Overloads Sub VodacomPinlessValidateAsync(ByVal transactionRef As String, ByVal rechargeType As String, ByVal msisdn As String, ByVal denomination As String)
            Me.VodacomPinlessValidateAsync(transactionRef, rechargeType, msisdn, denomination, Nothing)
        End Sub
        
        ''' <summary>
        ''' The async validate completes through its own event, separate from the recharge event,
        ''' even though both carry the same response type.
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
                RaiseEvent VodacomPinlessValidateCompleted(Me, New VodacomPinlessValidateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Recharge call with the same four strings and response type as the validate call above.
        ''' It is a separate SOAP action, so calling it does not run the validate step.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/VodacomPinlessRecharge", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VodacomPinlessRecharge(ByVal transactionRef As String, ByVal rechargeType As String, ByVal msisdn As String, ByVal denomination As String) As VodacomPinlessResponseData
            Dim results() As Object = Me.Invoke("VodacomPinlessRecharge", New Object() {transactionRef, rechargeType, msisdn, denomination})
            Return CType(results(0),VodacomPinlessResponseData)
        End Function
        
        Public Overloads Sub VodacomPinlessRechargeAsync(ByVal transactionRef As String, ByVal rechargeType As String, ByVal msisdn As String, ByVal denomination As String)
            Me.VodacomPinlessRechargeAsync(transactionRef, rechargeType, msisdn, denomination, Nothing)
        End Sub
        
        ''' <summary>
        ''' Async recharge. The outcome, including any transport error, arrives only through
        ''' VodacomPinlessRechargeCompleted.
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
                RaiseEvent VodacomPinlessRechargeCompleted(Me, New VodacomPinlessRechargeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Recharge call whose second parameter is spelled RechargeType with a capital R. In
        ''' wrapped literal style that spelling becomes the element name sent, so it differs from
        ''' the sibling calls and would change on the wire if renamed to match them.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CellCPinlessRecharge", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CellCPinlessRecharge(ByVal transactionRef As String, ByVal RechargeType As String, ByVal msisdn As String, ByVal denomination As String) As CellCPinlessResponseData
            ' The argument array uses the same capitalised RechargeType, and the order matches the
            ' signature: transactionRef, RechargeType, msisdn, denomination.
            Dim results() As Object = Me.Invoke("CellCPinlessRecharge", New Object() {transactionRef, RechargeType, msisdn, denomination})
            Return CType(results(0),CellCPinlessResponseData)
        End Function
        
        Public Overloads Sub CellCPinlessRechargeAsync(ByVal transactionRef As String, ByVal RechargeType As String, ByVal msisdn As String, ByVal denomination As String)
            Me.CellCPinlessRechargeAsync(transactionRef, RechargeType, msisdn, denomination, Nothing)
        End Sub
        
        ''' <summary>
        ''' The async overloads repeat the RechargeType spelling. Renaming it in one place and not
        ''' the others would not break the request, because the element name is read from the
        ''' function signature.
        ''' </summary>
        Public Overloads Sub CellCPinlessRechargeAsync(ByVal transactionRef As String, ByVal RechargeType As String, ByVal msisdn As String, ByVal denomination As String, ByVal userState As Object)
            If (Me.CellCPinlessRechargeOperationCompleted Is Nothing) Then
                Me.CellCPinlessRechargeOperationCompleted = AddressOf Me.OnCellCPinlessRechargeOperationCompleted
            End If
            Me.InvokeAsync("CellCPinlessRecharge", New Object() {transactionRef, RechargeType, msisdn, denomination}, Me.CellCPinlessRechargeOperationCompleted, userState)
        End Sub
        
        Private Sub OnCellCPinlessRechargeOperationCompleted(ByVal arg As Object)
            If (Not (Me.CellCPinlessRechargeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CellCPinlessRechargeCompleted(Me, New CellCPinlessRechargeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Looks up an earlier recharge by transactionReference, the full word rather than
        ''' transactionRef as in the recharge calls, and returns CellCStatusCheckResponseData.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CellCPinlessRechargeStatus", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CellCPinlessRechargeStatus(ByVal transactionReference As String) As CellCStatusCheckResponseData
            Dim results() As Object = Me.Invoke("CellCPinlessRechargeStatus", New Object() {transactionReference})
            Return CType(results(0),CellCStatusCheckResponseData)
        End Function
        
        Public Overloads Sub CellCPinlessRechargeStatusAsync(ByVal transactionReference As String)
            Me.CellCPinlessRechargeStatusAsync(transactionReference, Nothing)
        End Sub
        
        ''' <summary>
        ''' Async status check. Its completion handler is separate from the recharge handler, so a
        ''' status query can be pending alongside a recharge.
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
                RaiseEvent CellCPinlessRechargeStatusCompleted(Me, New CellCPinlessRechargeStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Validate call with the same four string parameters and order as the other validate
        ''' operations, returning MTNPinlessResponseData.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MTNPinlessValidate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MTNPinlessValidate(ByVal transactionRef As String, ByVal rechargeType As String, ByVal msisdn As String, ByVal denomination As String) As MTNPinlessResponseData
            Dim results() As Object = Me.Invoke("MTNPinlessValidate", New Object() {transactionRef, rechargeType, msisdn, denomination})
            Return CType(results(0),MTNPinlessResponseData)
        End Function
        
        Public Overloads Sub MTNPinlessValidateAsync(ByVal transactionRef As String, ByVal rechargeType As String, ByVal msisdn As String, ByVal denomination As String)
            Me.MTNPinlessValidateAsync(transactionRef, rechargeType, msisdn, denomination, Nothing)
        End Sub
        
        ''' <summary>
        ''' The async validate raises MTNPinlessValidateCompleted when done.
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
                RaiseEvent MTNPinlessValidateCompleted(Me, New MTNPinlessValidateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Recharge call that shares MTNPinlessResponseData with the validate call above. The two
        ''' are independent requests, and nothing here links one to the other.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MTNPinlessRecharge", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MTNPinlessRecharge(ByVal transactionRef As String, ByVal rechargeType As String, ByVal msisdn As String, ByVal denomination As String) As MTNPinlessResponseData
            Dim results() As Object = Me.Invoke("MTNPinlessRecharge", New Object() {transactionRef, rechargeType, msisdn, denomination})
            Return CType(results(0),MTNPinlessResponseData)
        End Function
        
        Public Overloads Sub MTNPinlessRechargeAsync(ByVal transactionRef As String, ByVal rechargeType As String, ByVal msisdn As String, ByVal denomination As String)
            Me.MTNPinlessRechargeAsync(transactionRef, rechargeType, msisdn, denomination, Nothing)
        End Sub
        
        ''' <summary>
        ''' Async recharge. The completion delegate is created on the first call and reused
        ''' afterwards.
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
                RaiseEvent MTNPinlessRechargeCompleted(Me, New MTNPinlessRechargeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' A VB identifier cannot begin with a digit, so this operation name starts with an
        ''' underscore. The same underscore appears in the SOAP action and the Invoke name string,
        ''' so the request carries it too.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/_8TAPinlessValidate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function _8TAPinlessValidate(ByVal transactionRef As String, ByVal rechargeType As String, ByVal msisdn As String, ByVal denomination As String) As _8TAPinlessResponseData
            ' The Invoke name must keep the leading underscore to match this function's name.
            Dim results() As Object = Me.Invoke("_8TAPinlessValidate", New Object() {transactionRef, rechargeType, msisdn, denomination})
            Return CType(results(0),_8TAPinlessResponseData)
        End Function
        
        Public Overloads Sub _8TAPinlessValidateAsync(ByVal transactionRef As String, ByVal rechargeType As String, ByVal msisdn As String, ByVal denomination As String)
            Me._8TAPinlessValidateAsync(transactionRef, rechargeType, msisdn, denomination, Nothing)
        End Sub
        
        ''' <summary>
        ''' The async validate raises _8TAPinlessValidateCompleted. Its handler name,
        ''' On_8TAPinlessValidateOperationCompleted, follows the same underscore form.
        ''' </summary>
        Public Overloads Sub _8TAPinlessValidateAsync(ByVal transactionRef As String, ByVal rechargeType As String, ByVal msisdn As String, ByVal denomination As String, ByVal userState As Object)
            If (Me._8TAPinlessValidateOperationCompleted Is Nothing) Then
                Me._8TAPinlessValidateOperationCompleted = AddressOf Me.On_8TAPinlessValidateOperationCompleted
            End If
            Me.InvokeAsync("_8TAPinlessValidate", New Object() {transactionRef, rechargeType, msisdn, denomination}, Me._8TAPinlessValidateOperationCompleted, userState)
        End Sub
        
        Private Sub On_8TAPinlessValidateOperationCompleted(ByVal arg As Object)
            If (Not (Me._8TAPinlessValidateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent _8TAPinlessValidateCompleted(Me, New _8TAPinlessValidateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Recharge counterpart of the validate call above, with the same four strings and the same
        ''' _8TAPinlessResponseData reply type.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/_8TAPinlessRecharge", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function _8TAPinlessRecharge(ByVal transactionRef As String, ByVal rechargeType As String, ByVal msisdn As String, ByVal denomination As String) As _8TAPinlessResponseData
            Dim results() As Object = Me.Invoke("_8TAPinlessRecharge", New Object() {transactionRef, rechargeType, msisdn, denomination})
            Return CType(results(0),_8TAPinlessResponseData)
        End Function
        
        Public Overloads Sub _8TAPinlessRechargeAsync(ByVal transactionRef As String, ByVal rechargeType As String, ByVal msisdn As String, ByVal denomination As String)
            Me._8TAPinlessRechargeAsync(transactionRef, rechargeType, msisdn, denomination, Nothing)
        End Sub
        
        ''' <summary>
        ''' Async recharge. Like every async overload here, it returns before the service answers.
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
                RaiseEvent _8TAPinlessRechargeCompleted(Me, New _8TAPinlessRechargeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends beneficiary plus four Decimals and returns MerchantTransferFundsResponse. No
        ''' relation between transferAmount, discountAmount, discountPercentage and
        ''' totalTransferAmount is computed or checked here: the caller supplies each figure and the
        ''' service receives all four as given.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MerchantCreditAllocation", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MerchantCreditAllocation(ByVal beneficiary As String, ByVal transferAmount As Decimal, ByVal discountAmount As Decimal, ByVal discountPercentage As Decimal, ByVal totalTransferAmount As Decimal) As MerchantTransferFundsResponse
            ' Five values in signature order. The Decimals are boxed into the Object array and
            ' serialized as decimal XML values.
            Dim results() As Object = Me.Invoke("MerchantCreditAllocation", New Object() {beneficiary, transferAmount, discountAmount, discountPercentage, totalTransferAmount})
            Return CType(results(0),MerchantTransferFundsResponse)
        End Function
        
        Public Overloads Sub MerchantCreditAllocationAsync(ByVal beneficiary As String, ByVal transferAmount As Decimal, ByVal discountAmount As Decimal, ByVal discountPercentage As Decimal, ByVal totalTransferAmount As Decimal)
            Me.MerchantCreditAllocationAsync(beneficiary, transferAmount, discountAmount, discountPercentage, totalTransferAmount, Nothing)
        End Sub
        
        ''' <summary>
        ''' The async form carries all five values plus userState and completes through
        ''' MerchantCreditAllocationCompleted.
        ''' </summary>
        Public Overloads Sub MerchantCreditAllocationAsync(ByVal beneficiary As String, ByVal transferAmount As Decimal, ByVal discountAmount As Decimal, ByVal discountPercentage As Decimal, ByVal totalTransferAmount As Decimal, ByVal userState As Object)
            If (Me.MerchantCreditAllocationOperationCompleted Is Nothing) Then
                Me.MerchantCreditAllocationOperationCompleted = AddressOf Me.OnMerchantCreditAllocationOperationCompleted
            End If
            Me.InvokeAsync("MerchantCreditAllocation", New Object() {beneficiary, transferAmount, discountAmount, discountPercentage, totalTransferAmount}, Me.MerchantCreditAllocationOperationCompleted, userState)
        End Sub
        
        Private Sub OnMerchantCreditAllocationOperationCompleted(ByVal arg As Object)
            If (Not (Me.MerchantCreditAllocationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent MerchantCreditAllocationCompleted(Me, New MerchantCreditAllocationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends balanceBeneficiary, reference and merchantReference and returns a single Boolean.
        ''' The reply carries no detail beyond that one value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MerchantTransferFundsUpdate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MerchantTransferFundsUpdate(ByVal balanceBeneficiary As String, ByVal reference As String, ByVal merchantReference As String) As Boolean
            Dim results() As Object = Me.Invoke("MerchantTransferFundsUpdate", New Object() {balanceBeneficiary, reference, merchantReference})
            ' CType converts the boxed Boolean in results(0) under the Option Strict Off
            ' conversion rules.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub MerchantTransferFundsUpdateAsync(ByVal balanceBeneficiary As String, ByVal reference As String, ByVal merchantReference As String)
            Me.MerchantTransferFundsUpdateAsync(balanceBeneficiary, reference, merchantReference, Nothing)
        End Sub
        
        ''' <summary>
        ''' Async form. The Boolean is read from MerchantTransferFundsUpdateCompletedEventArgs once
        ''' the call completes.
        ''' </summary>
        Public Overloads Sub MerchantTransferFundsUpdateAsync(ByVal balanceBeneficiary As String, ByVal reference As String, ByVal merchantReference As String, ByVal userState As Object)
            If (Me.MerchantTransferFundsUpdateOperationCompleted Is Nothing) Then
                Me.MerchantTransferFundsUpdateOperationCompleted = AddressOf Me.OnMerchantTransferFundsUpdateOperationCompleted
            End If
            Me.InvokeAsync("MerchantTransferFundsUpdate", New Object() {balanceBeneficiary, reference, merchantReference}, Me.MerchantTransferFundsUpdateOperationCompleted, userState)
        End Sub
        
        Private Sub OnMerchantTransferFundsUpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.MerchantTransferFundsUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent MerchantTransferFundsUpdateCompleted(Me, New MerchantTransferFundsUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Re-exposes the base class's protected CancelAsync as a public member. Pass the same
        ''' userState object given to an Async overload. If a handler is attached, a cancelled call
        ''' still raises its Completed event, with Cancelled set.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Both conditions must hold. Port 1023 on localhost fails the first test, and port
            ' 1024 passes it.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
