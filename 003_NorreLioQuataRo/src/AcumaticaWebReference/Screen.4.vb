' Client-side SOAP proxy members that turn ordinary method calls into web service operations:
' session calls (scenario lookup, login, logout, business date, locale, schema mode) and screen
' operations for AR303000 and AR303010. Each operation has a blocking form, which passes its
' method name and a boxed argument array to the base class Invoke and casts the first returned
' element. Each also has two asynchronous overloads, which pass the same arguments to InvokeAsync.
' The async path caches one completion delegate per operation, and that callback wraps the base
' class's InvokeCompletedEventArgs in typed event arguments before raising the public Completed
' event. The attributes on each method fix the SOAP action, namespaces and XML element names, and
' the code enforces no call order between operations.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace AcumaticaWebReference
    
    Partial Public Class Screen
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Public completion events for the SO303000 schema, import, export and submit operations,
        ''' so subscribers can receive the outcome of those asynchronous calls through the handler
        ''' delegate types named here.
        ''' </summary>
        Public Event SO303000SetSchemaCompleted As SO303000SetSchemaCompletedEventHandler
        
        Public Event SO303000ImportCompleted As SO303000ImportCompletedEventHandler
        
        Public Event SO303000ExportCompleted As SO303000ExportCompletedEventHandler
        
        Public Event SO303000SubmitCompleted As SO303000SubmitCompletedEventHandler
        
        ''' <summary>
        ''' The action and namespaces must match the service binding exactly. Wrapped style puts the
        ''' scenario argument inside a request element named after the operation, and Literal use
        ''' means XmlSerializer writes it without SOAP encoding.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.acumatica.com/generic/GetScenario", RequestNamespace:="http://www.acumatica.com/generic/", ResponseNamespace:="http://www.acumatica.com/generic/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetScenario(ByVal scenario As String) As Command()
            ' Invoke finds this method's attribute metadata through the name string, so the string
            ' must equal the method name and the array order must equal the parameter order. A
            ' SOAP fault reaches the caller as an exception here, not as a return value.
            Dim results() As Object = Me.Invoke("GetScenario", New Object() {scenario})
            ' results(0) holds the deserialized return value; CType lets Nothing pass through
            ' unchanged, so an absent result reaches the caller as Nothing rather than an empty
            ' array.
            Return CType(results(0),Command())
        End Function
        
        ''' <summary>
        ''' Passing Nothing as user state leaves the completion event without a caller token, so a
        ''' handler cannot tell overlapping GetScenario calls apart.
        ''' </summary>
        Public Overloads Sub GetScenarioAsync(ByVal scenario As String)
            Me.GetScenarioAsync(scenario, Nothing)
        End Sub
        
        Public Overloads Sub GetScenarioAsync(ByVal scenario As String, ByVal userState As Object)
            ' The delegate field is filled on the first async call and reused afterwards, so
            ' repeated calls do not allocate a new delegate each time.
            If (Me.GetScenarioOperationCompleted Is Nothing) Then
                Me.GetScenarioOperationCompleted = AddressOf Me.OnGetScenarioOperationCompleted
            End If
            ' InvokeAsync returns at once and later calls the cached callback with
            ' InvokeCompletedEventArgs. A non-null userState also serves as the key for
            ' CancelAsync, so concurrent calls should each pass a distinct one.
            Me.InvokeAsync("GetScenario", New Object() {scenario}, Me.GetScenarioOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once per asynchronous GetScenario call, whether it succeeded, failed or was
        ''' cancelled.
        ''' </summary>
        Private Sub OnGetScenarioOperationCompleted(ByVal arg As Object)
            ' GetScenarioCompletedEvent is the hidden backing field Visual Basic creates for the
            ' GetScenarioCompleted event. It is Nothing while no handler is attached, in which
            ' case the outcome, including any error, is dropped without building arguments.
            If (Not (Me.GetScenarioCompletedEvent) Is Nothing) Then
                ' The Object parameter always carries InvokeCompletedEventArgs from the base
                ' class, which is why this direct cast is used.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Errors are not thrown here; they travel to the handler in the Error property
                ' alongside Results, the Cancelled flag and the caller's UserState.
                RaiseEvent GetScenarioCompleted(Me, New GetScenarioCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The user name and password become the two wrapped child elements of the Login request,
        ''' in this order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.acumatica.com/generic/Login", RequestNamespace:="http://www.acumatica.com/generic/", ResponseNamespace:="http://www.acumatica.com/generic/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Login(ByVal name As String, ByVal password As String) As LoginResult
            Dim results() As Object = Me.Invoke("Login", New Object() {name, password})
            ' The LoginResult is returned as the server reports it; no status is checked here, so
            ' the caller must inspect it.
            Return CType(results(0),LoginResult)
        End Function
        
        Public Overloads Sub LoginAsync(ByVal name As String, ByVal password As String)
            Me.LoginAsync(name, password, Nothing)
        End Sub
        
        Public Overloads Sub LoginAsync(ByVal name As String, ByVal password As String, ByVal userState As Object)
            If (Me.LoginOperationCompleted Is Nothing) Then
                Me.LoginOperationCompleted = AddressOf Me.OnLoginOperationCompleted
            End If
            ' The argument order matches the blocking Login, and the result arrives through
            ' OnLoginOperationCompleted rather than a return value.
            Me.InvokeAsync("Login", New Object() {name, password}, Me.LoginOperationCompleted, userState)
        End Sub
        
        Private Sub OnLoginOperationCompleted(ByVal arg As Object)
            If (Not (Me.LoginCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' LoginCompletedEventArgs is built from Results, so handlers read the LoginResult
                ' there, and UserState comes back unchanged to match the reply to its request.
                RaiseEvent LoginCompleted(Me, New LoginCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.acumatica.com/generic/Logout", RequestNamespace:="http://www.acumatica.com/generic/", ResponseNamespace:="http://www.acumatica.com/generic/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub Logout()
            ' New Object(-1) {} is a zero-length array, with upper bound -1. Logout has no
            ' parameters, but Invoke still expects an array, and nothing is read back because the
            ' operation returns no value.
            Me.Invoke("Logout", New Object(-1) {})
        End Sub
        
        Public Overloads Sub LogoutAsync()
            Me.LogoutAsync(Nothing)
        End Sub
        
        Public Overloads Sub LogoutAsync(ByVal userState As Object)
            If (Me.LogoutOperationCompleted Is Nothing) Then
                Me.LogoutOperationCompleted = AddressOf Me.OnLogoutOperationCompleted
            End If
            ' The same empty argument array is used as in the blocking Logout, so both paths send
            ' an identical request.
            Me.InvokeAsync("Logout", New Object(-1) {}, Me.LogoutOperationCompleted, userState)
        End Sub
        
        Private Sub OnLogoutOperationCompleted(ByVal arg As Object)
            If (Not (Me.LogoutCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' With no return value, plain AsyncCompletedEventArgs is enough: only Error,
                ' Cancelled and UserState are passed on, and invokeArgs.Results is ignored.
                RaiseEvent LogoutCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.acumatica.com/generic/SetBusinessDate", RequestNamespace:="http://www.acumatica.com/generic/", ResponseNamespace:="http://www.acumatica.com/generic/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub SetBusinessDate(ByVal [date] As Date)
            ' [date] is bracketed because Date is a Visual Basic keyword. XmlSerializer writes the
            ' value as an XML dateTime, so its time part and Kind are part of what is sent.
            Me.Invoke("SetBusinessDate", New Object() {[date]})
        End Sub
        
        Public Overloads Sub SetBusinessDateAsync(ByVal [date] As Date)
            Me.SetBusinessDateAsync([date], Nothing)
        End Sub
        
        Public Overloads Sub SetBusinessDateAsync(ByVal [date] As Date, ByVal userState As Object)
            If (Me.SetBusinessDateOperationCompleted Is Nothing) Then
                Me.SetBusinessDateOperationCompleted = AddressOf Me.OnSetBusinessDateOperationCompleted
            End If
            ' Same single-argument array as the blocking call; completion is reported through
            ' SetBusinessDateCompleted with no result payload.
            Me.InvokeAsync("SetBusinessDate", New Object() {[date]}, Me.SetBusinessDateOperationCompleted, userState)
        End Sub
        
        Private Sub OnSetBusinessDateOperationCompleted(ByVal arg As Object)
            If (Not (Me.SetBusinessDateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SetBusinessDateCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.acumatica.com/generic/SetLocaleName", RequestNamespace:="http://www.acumatica.com/generic/", ResponseNamespace:="http://www.acumatica.com/generic/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub SetLocaleName(ByVal localeName As String)
            ' The locale name is sent exactly as given; empty strings or Nothing are not rejected
            ' here, so any validation happens on the server.
            Me.Invoke("SetLocaleName", New Object() {localeName})
        End Sub
        
        Public Overloads Sub SetLocaleNameAsync(ByVal localeName As String)
            Me.SetLocaleNameAsync(localeName, Nothing)
        End Sub
        
        Public Overloads Sub SetLocaleNameAsync(ByVal localeName As String, ByVal userState As Object)
            If (Me.SetLocaleNameOperationCompleted Is Nothing) Then
                Me.SetLocaleNameOperationCompleted = AddressOf Me.OnSetLocaleNameOperationCompleted
            End If
            Me.InvokeAsync("SetLocaleName", New Object() {localeName}, Me.SetLocaleNameOperationCompleted, userState)
        End Sub
        
        Private Sub OnSetLocaleNameOperationCompleted(ByVal arg As Object)
            If (Not (Me.SetLocaleNameCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SetLocaleNameCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.acumatica.com/generic/SetSchemaMode", RequestNamespace:="http://www.acumatica.com/generic/", ResponseNamespace:="http://www.acumatica.com/generic/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub SetSchemaMode(ByVal mode As SchemaMode)
            ' XmlSerializer writes the SchemaMode value as its enum member name, unless the enum
            ' declares XmlEnum names, so renaming a member changes the text sent.
            Me.Invoke("SetSchemaMode", New Object() {mode})
        End Sub
        
        Public Overloads Sub SetSchemaModeAsync(ByVal mode As SchemaMode)
            Me.SetSchemaModeAsync(mode, Nothing)
        End Sub
        
        Public Overloads Sub SetSchemaModeAsync(ByVal mode As SchemaMode, ByVal userState As Object)
            If (Me.SetSchemaModeOperationCompleted Is Nothing) Then
                Me.SetSchemaModeOperationCompleted = AddressOf Me.OnSetSchemaModeOperationCompleted
            End If
            Me.InvokeAsync("SetSchemaMode", New Object() {mode}, Me.SetSchemaModeOperationCompleted, userState)
        End Sub
        
        Private Sub OnSetSchemaModeOperationCompleted(ByVal arg As Object)
            If (Not (Me.SetSchemaModeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' As with the other void operations, only error, cancellation and user state reach
                ' SetSchemaModeCompleted handlers.
                RaiseEvent SetSchemaModeCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Screen operations put the screen code in the SOAP action path, while the Invoke name
        ''' joins screen code and operation into one identifier. Both must stay consistent with the
        ''' method name and this attribute.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.acumatica.com/generic/AR303000/Clear", RequestNamespace:="http://www.acumatica.com/generic/", ResponseNamespace:="http://www.acumatica.com/generic/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub AR303000Clear()
            ' Sends an empty request body; Clear takes no arguments and returns nothing.
            Me.Invoke("AR303000Clear", New Object(-1) {})
        End Sub
        
        Public Overloads Sub AR303000ClearAsync()
            Me.AR303000ClearAsync(Nothing)
        End Sub
        
        Public Overloads Sub AR303000ClearAsync(ByVal userState As Object)
            If (Me.AR303000ClearOperationCompleted Is Nothing) Then
                Me.AR303000ClearOperationCompleted = AddressOf Me.OnAR303000ClearOperationCompleted
            End If
            Me.InvokeAsync("AR303000Clear", New Object(-1) {}, Me.AR303000ClearOperationCompleted, userState)
        End Sub
        
        Private Sub OnAR303000ClearOperationCompleted(ByVal arg As Object)
            If (Not (Me.AR303000ClearCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Clear completes with AsyncCompletedEventArgs because there is no result to hand
                ' over.
                RaiseEvent AR303000ClearCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.acumatica.com/generic/AR303000/GetProcessStatus", RequestNamespace:="http://www.acumatica.com/generic/", ResponseNamespace:="http://www.acumatica.com/generic/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AR303000GetProcessStatus() As <System.Xml.Serialization.XmlElementAttribute("GetProcessStatusResult")> ProcessResult
            Dim results() As Object = Me.Invoke("AR303000GetProcessStatus", New Object(-1) {})
            ' The ProcessResult comes back as the server reports it; this proxy does not poll or
            ' wait for the process.
            Return CType(results(0),ProcessResult)
        End Function
        
        Public Overloads Sub AR303000GetProcessStatusAsync()
            Me.AR303000GetProcessStatusAsync(Nothing)
        End Sub
        
        Public Overloads Sub AR303000GetProcessStatusAsync(ByVal userState As Object)
            If (Me.AR303000GetProcessStatusOperationCompleted Is Nothing) Then
                Me.AR303000GetProcessStatusOperationCompleted = AddressOf Me.OnAR303000GetProcessStatusOperationCompleted
            End If
            Me.InvokeAsync("AR303000GetProcessStatus", New Object(-1) {}, Me.AR303000GetProcessStatusOperationCompleted, userState)
        End Sub
        
        Private Sub OnAR303000GetProcessStatusOperationCompleted(ByVal arg As Object)
            If (Not (Me.AR303000GetProcessStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Unlike the void operations, this callback wraps Results in
                ' AR303000GetProcessStatusCompletedEventArgs so handlers can read the
                ' ProcessResult.
                RaiseEvent AR303000GetProcessStatusCompleted(Me, New AR303000GetProcessStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.acumatica.com/generic/AR303000/GetSchema", RequestNamespace:="http://www.acumatica.com/generic/", ResponseNamespace:="http://www.acumatica.com/generic/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AR303000GetSchema() As <System.Xml.Serialization.XmlElementAttribute("GetSchemaResult")> AR303000Content
            Dim results() As Object = Me.Invoke("AR303000GetSchema", New Object(-1) {})
            Return CType(results(0),AR303000Content)
        End Function
        
        Public Overloads Sub AR303000GetSchemaAsync()
            Me.AR303000GetSchemaAsync(Nothing)
        End Sub
        
        Public Overloads Sub AR303000GetSchemaAsync(ByVal userState As Object)
            If (Me.AR303000GetSchemaOperationCompleted Is Nothing) Then
                Me.AR303000GetSchemaOperationCompleted = AddressOf Me.OnAR303000GetSchemaOperationCompleted
            End If
            Me.InvokeAsync("AR303000GetSchema", New Object(-1) {}, Me.AR303000GetSchemaOperationCompleted, userState)
        End Sub
        
        Private Sub OnAR303000GetSchemaOperationCompleted(ByVal arg As Object)
            If (Not (Me.AR303000GetSchemaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AR303000GetSchemaCompleted(Me, New AR303000GetSchemaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.acumatica.com/generic/AR303000/SetSchema", RequestNamespace:="http://www.acumatica.com/generic/", ResponseNamespace:="http://www.acumatica.com/generic/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub AR303000SetSchema(ByVal schema As AR303000Content)
            ' The same AR303000Content type that AR303000GetSchema returns is sent back here, so
            ' an object obtained from that call can be passed straight in.
            Me.Invoke("AR303000SetSchema", New Object() {schema})
        End Sub
        
        Public Overloads Sub AR303000SetSchemaAsync(ByVal schema As AR303000Content)
            Me.AR303000SetSchemaAsync(schema, Nothing)
        End Sub
        
        Public Overloads Sub AR303000SetSchemaAsync(ByVal schema As AR303000Content, ByVal userState As Object)
            If (Me.AR303000SetSchemaOperationCompleted Is Nothing) Then
                Me.AR303000SetSchemaOperationCompleted = AddressOf Me.OnAR303000SetSchemaOperationCompleted
            End If
            Me.InvokeAsync("AR303000SetSchema", New Object() {schema}, Me.AR303000SetSchemaOperationCompleted, userState)
        End Sub
        
        Private Sub OnAR303000SetSchemaOperationCompleted(ByVal arg As Object)
            If (Not (Me.AR303000SetSchemaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AR303000SetSchemaCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.acumatica.com/generic/AR303000/Import", RequestNamespace:="http://www.acumatica.com/generic/", ResponseNamespace:="http://www.acumatica.com/generic/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AR303000Import(ByVal commands() As Command, ByVal filters() As Filter, <System.Xml.Serialization.XmlArrayItemAttribute("ArrayOfString"), System.Xml.Serialization.XmlArrayItemAttribute(NestingLevel:=1)> ByVal data()() As String, ByVal includedHeaders As Boolean, ByVal breakOnError As Boolean, ByVal breakOnIncorrectTarget As Boolean) As <System.Xml.Serialization.XmlArrayAttribute("ImportResult"), System.Xml.Serialization.XmlArrayItemAttribute("ImportResult")> AR303000ImportResult()
            ' All six arguments are boxed in declaration order; the three flags are sent as
            ' separate parameters. For example, 3 rows with includedHeaders True are sent as 3
            ' rows plus the flag, and the proxy does no header handling itself.
            Dim results() As Object = Me.Invoke("AR303000Import", New Object() {commands, filters, data, includedHeaders, breakOnError, breakOnIncorrectTarget})
            Return CType(results(0),AR303000ImportResult())
        End Function
        
        Public Overloads Sub AR303000ImportAsync(ByVal commands() As Command, ByVal filters() As Filter, ByVal data()() As String, ByVal includedHeaders As Boolean, ByVal breakOnError As Boolean, ByVal breakOnIncorrectTarget As Boolean)
            Me.AR303000ImportAsync(commands, filters, data, includedHeaders, breakOnError, breakOnIncorrectTarget, Nothing)
        End Sub
        
        Public Overloads Sub AR303000ImportAsync(ByVal commands() As Command, ByVal filters() As Filter, ByVal data()() As String, ByVal includedHeaders As Boolean, ByVal breakOnError As Boolean, ByVal breakOnIncorrectTarget As Boolean, ByVal userState As Object)
            If (Me.AR303000ImportOperationCompleted Is Nothing) Then
                Me.AR303000ImportOperationCompleted = AddressOf Me.OnAR303000ImportOperationCompleted
            End If
            ' The argument array is built the same way as in the blocking AR303000Import, so both
            ' paths serialize identical requests.
            Me.InvokeAsync("AR303000Import", New Object() {commands, filters, data, includedHeaders, breakOnError, breakOnIncorrectTarget}, Me.AR303000ImportOperationCompleted, userState)
        End Sub
        
        Private Sub OnAR303000ImportOperationCompleted(ByVal arg As Object)
            If (Not (Me.AR303000ImportCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers read the AR303000ImportResult array from
                ' AR303000ImportCompletedEventArgs, which is built from Results.
                RaiseEvent AR303000ImportCompleted(Me, New AR303000ImportCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.acumatica.com/generic/AR303000/Export", RequestNamespace:="http://www.acumatica.com/generic/", ResponseNamespace:="http://www.acumatica.com/generic/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AR303000Export(ByVal commands() As Command, ByVal filters() As Filter, ByVal topCount As Integer, ByVal includeHeaders As Boolean, ByVal breakOnError As Boolean) As <System.Xml.Serialization.XmlArrayAttribute("ExportResult"), System.Xml.Serialization.XmlArrayItemAttribute("ArrayOfString"), System.Xml.Serialization.XmlArrayItemAttribute(NestingLevel:=1)> String()()
            ' topCount is forwarded as an Integer with no range check, so what zero or negative
            ' values mean is decided by the server.
            Dim results() As Object = Me.Invoke("AR303000Export", New Object() {commands, filters, topCount, includeHeaders, breakOnError})
            Return CType(results(0),String()())
        End Function
        
        Public Overloads Sub AR303000ExportAsync(ByVal commands() As Command, ByVal filters() As Filter, ByVal topCount As Integer, ByVal includeHeaders As Boolean, ByVal breakOnError As Boolean)
            Me.AR303000ExportAsync(commands, filters, topCount, includeHeaders, breakOnError, Nothing)
        End Sub
        
        Public Overloads Sub AR303000ExportAsync(ByVal commands() As Command, ByVal filters() As Filter, ByVal topCount As Integer, ByVal includeHeaders As Boolean, ByVal breakOnError As Boolean, ByVal userState As Object)
            If (Me.AR303000ExportOperationCompleted Is Nothing) Then
                Me.AR303000ExportOperationCompleted = AddressOf Me.OnAR303000ExportOperationCompleted
            End If
            ' Five arguments plus the user state; the array order must match the blocking
            ' AR303000Export.
            Me.InvokeAsync("AR303000Export", New Object() {commands, filters, topCount, includeHeaders, breakOnError}, Me.AR303000ExportOperationCompleted, userState)
        End Sub
        
        Private Sub OnAR303000ExportOperationCompleted(ByVal arg As Object)
            If (Not (Me.AR303000ExportCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' AR303000ExportCompletedEventArgs receives Results, so handlers get the same
                ' jagged string array the blocking call returns.
                RaiseEvent AR303000ExportCompleted(Me, New AR303000ExportCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.acumatica.com/generic/AR303000/Submit", RequestNamespace:="http://www.acumatica.com/generic/", ResponseNamespace:="http://www.acumatica.com/generic/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AR303000Submit(ByVal commands() As Command) As <System.Xml.Serialization.XmlArrayAttribute("SubmitResult"), System.Xml.Serialization.XmlArrayItemAttribute("Content")> AR303000Content()
            Dim results() As Object = Me.Invoke("AR303000Submit", New Object() {commands})
            ' An empty SubmitResult element gives an empty array, while a missing one lets Nothing
            ' pass through the cast.
            Return CType(results(0),AR303000Content())
        End Function
        
        Public Overloads Sub AR303000SubmitAsync(ByVal commands() As Command)
            Me.AR303000SubmitAsync(commands, Nothing)
        End Sub
        
        Public Overloads Sub AR303000SubmitAsync(ByVal commands() As Command, ByVal userState As Object)
            If (Me.AR303000SubmitOperationCompleted Is Nothing) Then
                Me.AR303000SubmitOperationCompleted = AddressOf Me.OnAR303000SubmitOperationCompleted
            End If
            Me.InvokeAsync("AR303000Submit", New Object() {commands}, Me.AR303000SubmitOperationCompleted, userState)
        End Sub
        
        Private Sub OnAR303000SubmitOperationCompleted(ByVal arg As Object)
            If (Not (Me.AR303000SubmitCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' AR303000SubmitCompletedEventArgs carries the returned contents, or the error, to
                ' subscribers.
                RaiseEvent AR303000SubmitCompleted(Me, New AR303000SubmitCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' AR303010 operations repeat the AR303000 pattern with their own action paths and Invoke
        ''' names; only the screen code differs.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.acumatica.com/generic/AR303010/Clear", RequestNamespace:="http://www.acumatica.com/generic/", ResponseNamespace:="http://www.acumatica.com/generic/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub AR303010Clear()
            Me.Invoke("AR303010Clear", New Object(-1) {})
        End Sub
        
        Public Overloads Sub AR303010ClearAsync()
            Me.AR303010ClearAsync(Nothing)
        End Sub
        
        Public Overloads Sub AR303010ClearAsync(ByVal userState As Object)
            If (Me.AR303010ClearOperationCompleted Is Nothing) Then
                Me.AR303010ClearOperationCompleted = AddressOf Me.OnAR303010ClearOperationCompleted
            End If
            ' AR303010Clear has its own delegate field and completion method, so its events never
            ' mix with AR303000Clear.
            Me.InvokeAsync("AR303010Clear", New Object(-1) {}, Me.AR303010ClearOperationCompleted, userState)
        End Sub
        
        Private Sub OnAR303010ClearOperationCompleted(ByVal arg As Object)
            If (Not (Me.AR303010ClearCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' No result is produced, so only error, cancellation and user state are reported.
                RaiseEvent AR303010ClearCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.acumatica.com/generic/AR303010/GetProcessStatus", RequestNamespace:="http://www.acumatica.com/generic/", ResponseNamespace:="http://www.acumatica.com/generic/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AR303010GetProcessStatus() As <System.Xml.Serialization.XmlElementAttribute("GetProcessStatusResult")> ProcessResult
            Dim results() As Object = Me.Invoke("AR303010GetProcessStatus", New Object(-1) {})
            ' Returns the deserialized ProcessResult, or Nothing when the response carries none.
            Return CType(results(0),ProcessResult)
        End Function
        
        Public Overloads Sub AR303010GetProcessStatusAsync()
            ' Forwards to the overload that takes a user state, passing Nothing, so completions
            ' from this overload cannot be told apart by token.
            Me.AR303010GetProcessStatusAsync(Nothing)
        End Sub
        
    End Class
    
End Namespace
