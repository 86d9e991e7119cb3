' Client-side SOAP proxy in which every remote operation follows one pattern, keyed by a screen
' identifier (AR401000, AR402000, GI009999) plus an action such as Clear, GetProcessStatus,
' GetSchema, SetSchema, Import, Export or Submit. A synchronous method passes its arguments to the
' base class Invoke, which blocks until the response arrives, and casts the first returned value
' to the expected type. Async overloads start the same request through InvokeAsync and return at
' once; the shorter overload forwards Nothing as the user state. A private handler later turns the
' base class's InvokeCompletedEventArgs into the matching Completed event. Each operation has its
' own lazily created callback field and its own event, so operations share only the proxy's
' connection settings inherited from SoapHttpClientProtocol.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace AcumaticaWebReference
    
    Partial Public Class Screen
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Overloads Sub AR401000SetSchemaAsync(ByVal schema As AR401000Content, ByVal userState As Object)
            ' The callback delegate is created on the first async SetSchema call and kept in this
            ' field, so later calls on the same proxy reuse one delegate instead of allocating a
            ' new one each time.
            If (Me.AR401000SetSchemaOperationCompleted Is Nothing) Then
                ' AddressOf binds the handler to this instance, so completion is reported through
                ' the event of the proxy that started the request.
                Me.AR401000SetSchemaOperationCompleted = AddressOf Me.OnAR401000SetSchemaOperationCompleted
            End If
            ' InvokeAsync returns immediately and the request runs in the background. The
            ' userState given here comes back as UserState in the completion args, which lets a
            ' caller match results to concurrent calls. The name string must equal the synchronous
            ' method carrying the SoapDocumentMethod attribute, because the base class looks up
            ' the action and namespaces by that method name.
            Me.InvokeAsync("AR401000SetSchema", New Object() {schema}, Me.AR401000SetSchemaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Callback passed to InvokeAsync. It runs once the SetSchema request has succeeded, failed
        ''' or been cancelled, and receives its argument as Object because the callback type is
        ''' SendOrPostCallback.
        ''' </summary>
        Private Sub OnAR401000SetSchemaOperationCompleted(ByVal arg As Object)
            ' The event's backing delegate is Nothing while no handler is attached. In that case
            ' the cast and the allocation are skipped, and the outcome of the call, including any
            ' error, is dropped.
            If (Not (Me.AR401000SetSchemaCompletedEvent) Is Nothing) Then
                ' The base class passes InvokeCompletedEventArgs to its callbacks. This cast
                ' recovers the error, the cancellation flag and the caller's user state.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' SetSchema returns no value, so plain AsyncCompletedEventArgs is used. A SOAP
                ' fault or transport failure arrives in Error instead of being thrown, so handlers
                ' must check Error before assuming the schema was applied.
                RaiseEvent AR401000SetSchemaCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.acumatica.com/generic/AR401000/Import", RequestNamespace:="http://www.acumatica.com/generic/", ResponseNamespace:="http://www.acumatica.com/generic/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AR401000Import(ByVal commands() As Command, ByVal filters() As Filter, <System.Xml.Serialization.XmlArrayItemAttribute("ArrayOfString"), System.Xml.Serialization.XmlArrayItemAttribute(NestingLevel:=1)> ByVal data()() As String, ByVal includedHeaders As Boolean, ByVal breakOnError As Boolean, ByVal breakOnIncorrectTarget As Boolean) As <System.Xml.Serialization.XmlArrayAttribute("ImportResult"), System.Xml.Serialization.XmlArrayItemAttribute("ImportResult")> AR401000ImportResult()
            ' Invoke serializes the six values into the wrapped request element and blocks until
            ' the reply arrives. A SOAP fault surfaces here as an exception. Values are matched to
            ' parameters by position, so reordering this array would send them under the wrong
            ' element names.
            Dim results() As Object = Me.Invoke("AR401000Import", New Object() {commands, filters, data, includedHeaders, breakOnError, breakOnIncorrectTarget})
            ' The wrapped response holds one ImportResult array, which arrives as results(0).
            ' CType throws InvalidCastException if that element has any other type.
            Return CType(results(0), AR401000ImportResult())
        End Function
        
        '''<remarks/>
        Public Overloads Sub AR401000ImportAsync(ByVal commands() As Command, ByVal filters() As Filter, ByVal data()() As String, ByVal includedHeaders As Boolean, ByVal breakOnError As Boolean, ByVal breakOnIncorrectTarget As Boolean)
            ' Forwards Nothing as userState. The completion event then reports UserState as
            ' Nothing, so handlers cannot tell this call apart from others started through this
            ' overload.
            Me.AR401000ImportAsync(commands, filters, data, includedHeaders, breakOnError, breakOnIncorrectTarget, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub AR401000ImportAsync(ByVal commands() As Command, ByVal filters() As Filter, ByVal data()() As String, ByVal includedHeaders As Boolean, ByVal breakOnError As Boolean, ByVal breakOnIncorrectTarget As Boolean, ByVal userState As Object)
            ' Lazily creates the callback on the first async Import, in the same way as the
            ' SetSchema path.
            If (Me.AR401000ImportOperationCompleted Is Nothing) Then
                ' The delegate is stored, not recreated, so every async Import on this proxy
                ' completes through the same handler method.
                Me.AR401000ImportOperationCompleted = AddressOf Me.OnAR401000ImportOperationCompleted
            End If
            ' Sends the same parameter array as the synchronous Import, so both paths produce
            ' identical requests and differ only in how the result is delivered.
            Me.InvokeAsync("AR401000Import", New Object() {commands, filters, data, includedHeaders, breakOnError, breakOnIncorrectTarget}, Me.AR401000ImportOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for Import. Unlike the SetSchema handler, it forwards the returned
        ''' values so the event args can carry the ImportResult array.
        ''' </summary>
        Private Sub OnAR401000ImportOperationCompleted(ByVal arg As Object)
            ' Skips all work when no handler is subscribed. Results from an unobserved async
            ' Import are discarded.
            If (Not (Me.AR401000ImportCompletedEvent) Is Nothing) Then
                ' Recovers Results, Error, Cancelled and UserState from the base class's
                ' completion object.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' invokeArgs.Results is the same object array that Invoke returns on the
                ' synchronous path, so it goes to the typed args in its raw form.
                RaiseEvent AR401000ImportCompleted(Me, New AR401000ImportCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.acumatica.com/generic/AR401000/Export", RequestNamespace:="http://www.acumatica.com/generic/", ResponseNamespace:="http://www.acumatica.com/generic/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AR401000Export(ByVal commands() As Command, ByVal filters() As Filter, ByVal topCount As Integer, ByVal includeHeaders As Boolean, ByVal breakOnError As Boolean) As <System.Xml.Serialization.XmlArrayAttribute("ExportResult"), System.Xml.Serialization.XmlArrayItemAttribute("ArrayOfString"), System.Xml.Serialization.XmlArrayItemAttribute(NestingLevel:=1)> String()()
            ' topCount, includeHeaders and breakOnError are sent unchanged. Nothing here limits or
            ' validates them.
            Dim results() As Object = Me.Invoke("AR401000Export", New Object() {commands, filters, topCount, includeHeaders, breakOnError})
            ' The XmlArrayItem attributes on the return type map each ArrayOfString element to one
            ' inner String array, so result(i)(j) is the j-th string of the i-th element.
            Return CType(results(0), String()())
        End Function
        
        '''<remarks/>
        Public Overloads Sub AR401000ExportAsync(ByVal commands() As Command, ByVal filters() As Filter, ByVal topCount As Integer, ByVal includeHeaders As Boolean, ByVal breakOnError As Boolean)
            ' Short overload that delegates with Nothing as userState, so completions started here
            ' cannot be told apart by state.
            Me.AR401000ExportAsync(commands, filters, topCount, includeHeaders, breakOnError, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub AR401000ExportAsync(ByVal commands() As Command, ByVal filters() As Filter, ByVal topCount As Integer, ByVal includeHeaders As Boolean, ByVal breakOnError As Boolean, ByVal userState As Object)
            ' The Export callback is created once per proxy and then reused by every async Export.
            If (Me.AR401000ExportOperationCompleted Is Nothing) Then
                ' Binds the completion handler for Export to this instance.
                Me.AR401000ExportOperationCompleted = AddressOf Me.OnAR401000ExportOperationCompleted
            End If
            ' The argument order matches the synchronous Export: commands, filters, topCount,
            ' includeHeaders, breakOnError. Keeping it identical keeps both paths sending the same
            ' request.
            Me.InvokeAsync("AR401000Export", New Object() {commands, filters, topCount, includeHeaders, breakOnError}, Me.AR401000ExportOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs on completion of an async Export and hands the jagged string result to subscribers
        ''' through typed args.
        ''' </summary>
        Private Sub OnAR401000ExportOperationCompleted(ByVal arg As Object)
            ' No subscriber means no cast and no allocation. The exported data is then discarded.
            If (Not (Me.AR401000ExportCompletedEvent) Is Nothing) Then
                ' Unpacks the base class completion object so its parts can be re-wrapped for the
                ' public event.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is passed through as received. A handler reading the exported rows
                ' should first check Error and Cancelled on the args.
                RaiseEvent AR401000ExportCompleted(Me, New AR401000ExportCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.acumatica.com/generic/AR401000/Submit", RequestNamespace:="http://www.acumatica.com/generic/", ResponseNamespace:="http://www.acumatica.com/generic/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AR401000Submit(ByVal commands() As Command) As <System.Xml.Serialization.XmlArrayAttribute("SubmitResult"), System.Xml.Serialization.XmlArrayItemAttribute("Content")> AR401000Content()
            ' commands is placed inside a one-element Object array, so the whole Command array
            ' travels as a single parameter instead of being spread across several.
            Dim results() As Object = Me.Invoke("AR401000Submit", New Object() {commands})
            ' Submit answers with a SubmitResult array of Content elements, which is returned here
            ' as AR401000Content values.
            Return CType(results(0), AR401000Content())
        End Function
        
        '''<remarks/>
        Public Overloads Sub AR401000SubmitAsync(ByVal commands() As Command)
            ' Delegates with a Nothing user state, so completions from this overload are not
            ' distinguishable by UserState.
            Me.AR401000SubmitAsync(commands, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub AR401000SubmitAsync(ByVal commands() As Command, ByVal userState As Object)
            ' Creates the Submit callback on first use and reuses it afterwards.
            If (Me.AR401000SubmitOperationCompleted Is Nothing) Then
                ' Stores a delegate to the Submit completion handler of this instance.
                Me.AR401000SubmitOperationCompleted = AddressOf Me.OnAR401000SubmitOperationCompleted
            End If
            ' Wraps commands the same way as the synchronous Submit, so the server receives one
            ' Command array parameter.
            Me.InvokeAsync("AR401000Submit", New Object() {commands}, Me.AR401000SubmitOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for async Submit. It forwards the returned Content array through
        ''' typed event args.
        ''' </summary>
        Private Sub OnAR401000SubmitOperationCompleted(ByVal arg As Object)
            ' Does nothing when no handler is attached to SubmitCompleted.
            If (Not (Me.AR401000SubmitCompletedEvent) Is Nothing) Then
                ' Casts the callback argument back to the completion type the base class supplies.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw Results array, including the Content array at index 0 on success, goes
                ' to the typed args together with Error, Cancelled and UserState.
                RaiseEvent AR401000SubmitCompleted(Me, New AR401000SubmitCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.acumatica.com/generic/AR402000/Clear", RequestNamespace:="http://www.acumatica.com/generic/", ResponseNamespace:="http://www.acumatica.com/generic/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub AR402000Clear()
            ' New Object(-1) {} is an empty array, since an upper bound of -1 gives zero elements,
            ' and Clear takes no parameters. The reply carries no value, so the return of Invoke
            ' is ignored.
            Me.Invoke("AR402000Clear", New Object(-1) {})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub AR402000ClearAsync()
            ' Delegates with Nothing as userState.
            Me.AR402000ClearAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub AR402000ClearAsync(ByVal userState As Object)
            ' The Clear callback is created lazily and reused, as for the other operations.
            If (Me.AR402000ClearOperationCompleted Is Nothing) Then
                ' Points the callback at this proxy's Clear completion handler.
                Me.AR402000ClearOperationCompleted = AddressOf Me.OnAR402000ClearOperationCompleted
            End If
            ' Sends the same empty parameter array as the synchronous Clear.
            Me.InvokeAsync("AR402000Clear", New Object(-1) {}, Me.AR402000ClearOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for Clear. Because Clear returns nothing, only status and user state
        ''' are reported.
        ''' </summary>
        Private Sub OnAR402000ClearOperationCompleted(ByVal arg As Object)
            ' Skips the cast and allocation when no handler is attached.
            If (Not (Me.AR402000ClearCompletedEvent) Is Nothing) Then
                ' Recovers the error, cancellation flag and user state from the callback argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Plain AsyncCompletedEventArgs suffices because there is no result. Success is
                ' signalled only by Error being Nothing and Cancelled being False.
                RaiseEvent AR402000ClearCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.acumatica.com/generic/AR402000/GetProcessStatus", RequestNamespace:="http://www.acumatica.com/generic/", ResponseNamespace:="http://www.acumatica.com/generic/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AR402000GetProcessStatus() As <System.Xml.Serialization.XmlElementAttribute("GetProcessStatusResult")> ProcessResult
            ' A parameterless call whose wrapped response carries one GetProcessStatusResult
            ' element.
            Dim results() As Object = Me.Invoke("AR402000GetProcessStatus", New Object(-1) {})
            ' Casts results(0) to ProcessResult. A mismatched type raises InvalidCastException
            ' instead of returning Nothing.
            Return CType(results(0), ProcessResult)
        End Function
        
        '''<remarks/>
        Public Overloads Sub AR402000GetProcessStatusAsync()
            ' Forwards Nothing as user state to the full overload.
            Me.AR402000GetProcessStatusAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub AR402000GetProcessStatusAsync(ByVal userState As Object)
            ' Creates the GetProcessStatus callback once per proxy.
            If (Me.AR402000GetProcessStatusOperationCompleted Is Nothing) Then
                ' Binds the callback to this instance's GetProcessStatus handler.
                Me.AR402000GetProcessStatusOperationCompleted = AddressOf Me.OnAR402000GetProcessStatusOperationCompleted
            End If
            ' Starts the status request without blocking. The ProcessResult arrives later through
            ' the completed event.
            Me.InvokeAsync("AR402000GetProcessStatus", New Object(-1) {}, Me.AR402000GetProcessStatusOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for GetProcessStatus. It passes the ProcessResult on through typed
        ''' args.
        ''' </summary>
        Private Sub OnAR402000GetProcessStatusOperationCompleted(ByVal arg As Object)
            ' No subscriber means the status reply is dropped unread.
            If (Not (Me.AR402000GetProcessStatusCompletedEvent) Is Nothing) Then
                ' Unpacks the completion object from the base class.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the raw Results array. On success the ProcessResult is its first
                ' element, as on the synchronous path.
                RaiseEvent AR402000GetProcessStatusCompleted(Me, New AR402000GetProcessStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.acumatica.com/generic/AR402000/GetSchema", RequestNamespace:="http://www.acumatica.com/generic/", ResponseNamespace:="http://www.acumatica.com/generic/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AR402000GetSchema() As <System.Xml.Serialization.XmlElementAttribute("GetSchemaResult")> AR402000Content
            ' Fetches the AR402000 schema. The request has no parameters, hence the zero-length
            ' array.
            Dim results() As Object = Me.Invoke("AR402000GetSchema", New Object(-1) {})
            ' The single GetSchemaResult element is cast to AR402000Content. A SetSchema call on
            ' this screen takes the same type.
            Return CType(results(0), AR402000Content)
        End Function
        
        '''<remarks/>
        Public Overloads Sub AR402000GetSchemaAsync()
            ' Delegates with a Nothing user state.
            Me.AR402000GetSchemaAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub AR402000GetSchemaAsync(ByVal userState As Object)
            ' Creates the GetSchema callback on first use.
            If (Me.AR402000GetSchemaOperationCompleted Is Nothing) Then
                ' Stores a delegate to this proxy's GetSchema completion handler.
                Me.AR402000GetSchemaOperationCompleted = AddressOf Me.OnAR402000GetSchemaOperationCompleted
            End If
            ' Non-blocking form of GetSchema. The AR402000Content result is delivered through
            ' GetSchemaCompleted.
            Me.InvokeAsync("AR402000GetSchema", New Object(-1) {}, Me.AR402000GetSchemaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for GetSchema. It forwards the returned schema through typed args.
        ''' </summary>
        Private Sub OnAR402000GetSchemaOperationCompleted(ByVal arg As Object)
            ' Skips all work when nobody listens for GetSchemaCompleted.
            If (Not (Me.AR402000GetSchemaCompletedEvent) Is Nothing) Then
                ' Casts the callback argument to the completion type the base class supplies.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results goes into the typed args unchanged. Handlers should check Error before
                ' using the schema.
                RaiseEvent AR402000GetSchemaCompleted(Me, New AR402000GetSchemaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.acumatica.com/generic/AR402000/SetSchema", RequestNamespace:="http://www.acumatica.com/generic/", ResponseNamespace:="http://www.acumatica.com/generic/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub AR402000SetSchema(ByVal schema As AR402000Content)
            ' Sends the schema object as the only parameter. No value comes back, so a successful
            ' return means only that no fault or exception occurred.
            Me.Invoke("AR402000SetSchema", New Object() {schema})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub AR402000SetSchemaAsync(ByVal schema As AR402000Content)
            ' Delegates with Nothing as userState.
            Me.AR402000SetSchemaAsync(schema, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub AR402000SetSchemaAsync(ByVal schema As AR402000Content, ByVal userState As Object)
            ' Lazily creates the AR402000 SetSchema callback.
            If (Me.AR402000SetSchemaOperationCompleted Is Nothing) Then
                ' Binds the callback to this instance's SetSchema completion handler.
                Me.AR402000SetSchemaOperationCompleted = AddressOf Me.OnAR402000SetSchemaOperationCompleted
            End If
            ' Wraps schema in a one-element array, exactly as the synchronous SetSchema does.
            Me.InvokeAsync("AR402000SetSchema", New Object() {schema}, Me.AR402000SetSchemaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for AR402000 SetSchema. It reports only status, because the operation
        ''' returns nothing.
        ''' </summary>
        Private Sub OnAR402000SetSchemaOperationCompleted(ByVal arg As Object)
            ' Does nothing when no handler is subscribed.
            If (Not (Me.AR402000SetSchemaCompletedEvent) Is Nothing) Then
                ' Recovers error, cancellation and user state from the callback argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Uses plain AsyncCompletedEventArgs. Failures show up in Error rather than as
                ' thrown exceptions.
                RaiseEvent AR402000SetSchemaCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.acumatica.com/generic/AR402000/Import", RequestNamespace:="http://www.acumatica.com/generic/", ResponseNamespace:="http://www.acumatica.com/generic/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AR402000Import(ByVal commands() As Command, ByVal filters() As Filter, <System.Xml.Serialization.XmlArrayItemAttribute("ArrayOfString"), System.Xml.Serialization.XmlArrayItemAttribute(NestingLevel:=1)> ByVal data()() As String, ByVal includedHeaders As Boolean, ByVal breakOnError As Boolean, ByVal breakOnIncorrectTarget As Boolean) As <System.Xml.Serialization.XmlArrayAttribute("ImportResult"), System.Xml.Serialization.XmlArrayItemAttribute("ImportResult")> AR402000ImportResult()
            ' Same six-value request layout as the AR401000 Import, sent to the AR402000 Import
            ' action.
            Dim results() As Object = Me.Invoke("AR402000Import", New Object() {commands, filters, data, includedHeaders, breakOnError, breakOnIncorrectTarget})
            ' The first response value is cast to AR402000ImportResult().
            Return CType(results(0), AR402000ImportResult())
        End Function
        
        '''<remarks/>
        Public Overloads Sub AR402000ImportAsync(ByVal commands() As Command, ByVal filters() As Filter, ByVal data()() As String, ByVal includedHeaders As Boolean, ByVal breakOnError As Boolean, ByVal breakOnIncorrectTarget As Boolean)
            ' Forwards Nothing as user state to the seven-argument overload.
            Me.AR402000ImportAsync(commands, filters, data, includedHeaders, breakOnError, breakOnIncorrectTarget, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub AR402000ImportAsync(ByVal commands() As Command, ByVal filters() As Filter, ByVal data()() As String, ByVal includedHeaders As Boolean, ByVal breakOnError As Boolean, ByVal breakOnIncorrectTarget As Boolean, ByVal userState As Object)
            ' Creates the Import callback for this screen on first use.
            If (Me.AR402000ImportOperationCompleted Is Nothing) Then
                ' Stores a delegate to this instance's Import completion handler.
                Me.AR402000ImportOperationCompleted = AddressOf Me.OnAR402000ImportOperationCompleted
            End If
            ' Sends the same parameter order as the synchronous Import, so both paths produce one
            ' request shape.
            Me.InvokeAsync("AR402000Import", New Object() {commands, filters, data, includedHeaders, breakOnError, breakOnIncorrectTarget}, Me.AR402000ImportOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for AR402000 Import. It forwards the import results through typed
        ''' args.
        ''' </summary>
        Private Sub OnAR402000ImportOperationCompleted(ByVal arg As Object)
            ' No subscriber means the results are discarded.
            If (Not (Me.AR402000ImportCompletedEvent) Is Nothing) Then
                ' Unpacks the base class completion object.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes Results, Error, Cancelled and UserState to the typed args in the order
                ' their constructor takes them.
                RaiseEvent AR402000ImportCompleted(Me, New AR402000ImportCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.acumatica.com/generic/AR402000/Export", RequestNamespace:="http://www.acumatica.com/generic/", ResponseNamespace:="http://www.acumatica.com/generic/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AR402000Export(ByVal commands() As Command, ByVal filters() As Filter, ByVal topCount As Integer, ByVal includeHeaders As Boolean, ByVal breakOnError As Boolean) As <System.Xml.Serialization.XmlArrayAttribute("ExportResult"), System.Xml.Serialization.XmlArrayItemAttribute("ArrayOfString"), System.Xml.Serialization.XmlArrayItemAttribute(NestingLevel:=1)> String()()
            ' Sends commands, filters, topCount, includeHeaders and breakOnError in that order and
            ' blocks until the reply arrives.
            Dim results() As Object = Me.Invoke("AR402000Export", New Object() {commands, filters, topCount, includeHeaders, breakOnError})
            ' Returns the ExportResult array as a jagged String array, one inner array per
            ' ArrayOfString element.
            Return CType(results(0), String()())
        End Function
        
        '''<remarks/>
        Public Overloads Sub AR402000ExportAsync(ByVal commands() As Command, ByVal filters() As Filter, ByVal topCount As Integer, ByVal includeHeaders As Boolean, ByVal breakOnError As Boolean)
            ' Delegates with Nothing as userState.
            Me.AR402000ExportAsync(commands, filters, topCount, includeHeaders, breakOnError, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub AR402000ExportAsync(ByVal commands() As Command, ByVal filters() As Filter, ByVal topCount As Integer, ByVal includeHeaders As Boolean, ByVal breakOnError As Boolean, ByVal userState As Object)
            ' Lazily creates the Export callback for this screen.
            If (Me.AR402000ExportOperationCompleted Is Nothing) Then
                ' Binds the callback to the Export completion handler of this instance.
                Me.AR402000ExportOperationCompleted = AddressOf Me.OnAR402000ExportOperationCompleted
            End If
            ' Non-blocking form of the AR402000 Export, with arguments in the same order as the
            ' synchronous call.
            Me.InvokeAsync("AR402000Export", New Object() {commands, filters, topCount, includeHeaders, breakOnError}, Me.AR402000ExportOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for AR402000 Export.
        ''' </summary>
        Private Sub OnAR402000ExportOperationCompleted(ByVal arg As Object)
            ' Skips the work when ExportCompleted has no handler.
            If (Not (Me.AR402000ExportCompletedEvent) Is Nothing) Then
                ' Casts the argument to the completion object the base class provides.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the raw Results array, which holds the jagged string data at index 0 on
                ' success.
                RaiseEvent AR402000ExportCompleted(Me, New AR402000ExportCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.acumatica.com/generic/AR402000/Submit", RequestNamespace:="http://www.acumatica.com/generic/", ResponseNamespace:="http://www.acumatica.com/generic/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AR402000Submit(ByVal commands() As Command) As <System.Xml.Serialization.XmlArrayAttribute("SubmitResult"), System.Xml.Serialization.XmlArrayItemAttribute("Content")> AR402000Content()
            ' commands travels as one parameter inside a one-element Object array.
            Dim results() As Object = Me.Invoke("AR402000Submit", New Object() {commands})
            ' The SubmitResult array is returned as AR402000Content values.
            Return CType(results(0), AR402000Content())
        End Function
        
        '''<remarks/>
        Public Overloads Sub AR402000SubmitAsync(ByVal commands() As Command)
            ' Delegates with a Nothing user state.
            Me.AR402000SubmitAsync(commands, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub AR402000SubmitAsync(ByVal commands() As Command, ByVal userState As Object)
            ' Creates the Submit callback on first use and reuses it afterwards.
            If (Me.AR402000SubmitOperationCompleted Is Nothing) Then
                ' Stores a delegate to this proxy's Submit completion handler.
                Me.AR402000SubmitOperationCompleted = AddressOf Me.OnAR402000SubmitOperationCompleted
            End If
            ' Starts the Submit request in the background with the same single-parameter layout.
            Me.InvokeAsync("AR402000Submit", New Object() {commands}, Me.AR402000SubmitOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for AR402000 Submit.
        ''' </summary>
        Private Sub OnAR402000SubmitOperationCompleted(ByVal arg As Object)
            ' Does nothing when no handler is attached.
            If (Not (Me.AR402000SubmitCompletedEvent) Is Nothing) Then
                ' Recovers the results and status from the callback argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the raw Results array into the typed args for the Submit event.
                RaiseEvent AR402000SubmitCompleted(Me, New AR402000SubmitCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.acumatica.com/generic/GI009999/Clear", RequestNamespace:="http://www.acumatica.com/generic/", ResponseNamespace:="http://www.acumatica.com/generic/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub GI009999Clear()
            ' Clear for GI009999 takes no parameters, so the array is empty. Its reply carries no
            ' value.
            Me.Invoke("GI009999Clear", New Object(-1) {})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GI009999ClearAsync()
            ' Forwards Nothing as user state.
            Me.GI009999ClearAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GI009999ClearAsync(ByVal userState As Object)
            ' Lazily creates the GI009999 Clear callback.
            If (Me.GI009999ClearOperationCompleted Is Nothing) Then
                ' Binds the callback to this instance's Clear handler.
                Me.GI009999ClearOperationCompleted = AddressOf Me.OnGI009999ClearOperationCompleted
            End If
            ' Sends the same empty argument array as the synchronous Clear, without blocking.
            Me.InvokeAsync("GI009999Clear", New Object(-1) {}, Me.GI009999ClearOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for GI009999 Clear. It reports status only.
        ''' </summary>
        Private Sub OnGI009999ClearOperationCompleted(ByVal arg As Object)
            ' Skips the work when no handler is subscribed.
            If (Not (Me.GI009999ClearCompletedEvent) Is Nothing) Then
                ' Unpacks error, cancellation and user state.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Plain AsyncCompletedEventArgs is used because Clear returns nothing.
                RaiseEvent GI009999ClearCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.acumatica.com/generic/GI009999/GetProcessStatus", RequestNamespace:="http://www.acumatica.com/generic/", ResponseNamespace:="http://www.acumatica.com/generic/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GI009999GetProcessStatus() As <System.Xml.Serialization.XmlElementAttribute("GetProcessStatusResult")> ProcessResult
            ' Parameterless request whose reply holds one GetProcessStatusResult element.
            Dim results() As Object = Me.Invoke("GI009999GetProcessStatus", New Object(-1) {})
            ' Casts results(0) to ProcessResult, the same type the AR402000 status call returns.
            Return CType(results(0), ProcessResult)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GI009999GetProcessStatusAsync()
            ' Delegates with Nothing as userState.
            Me.GI009999GetProcessStatusAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GI009999GetProcessStatusAsync(ByVal userState As Object)
            ' Creates the GetProcessStatus callback for GI009999 on first use.
            If (Me.GI009999GetProcessStatusOperationCompleted Is Nothing) Then
                ' Stores a delegate to this instance's GetProcessStatus handler.
                Me.GI009999GetProcessStatusOperationCompleted = AddressOf Me.OnGI009999GetProcessStatusOperationCompleted
            End If
            ' Starts the status request in the background.
            Me.InvokeAsync("GI009999GetProcessStatus", New Object(-1) {}, Me.GI009999GetProcessStatusOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for GI009999 GetProcessStatus.
        ''' </summary>
        Private Sub OnGI009999GetProcessStatusOperationCompleted(ByVal arg As Object)
            ' Skips all work when the event has no subscribers.
            If (Not (Me.GI009999GetProcessStatusCompletedEvent) Is Nothing) Then
                ' Casts the callback argument to the base class's completion type.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the raw Results array, which holds the ProcessResult at index 0 on
                ' success.
                RaiseEvent GI009999GetProcessStatusCompleted(Me, New GI009999GetProcessStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.acumatica.com/generic/GI009999/GetSchema", RequestNamespace:="http://www.acumatica.com/generic/", ResponseNamespace:="http://www.acumatica.com/generic/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GI009999GetSchema() As <System.Xml.Serialization.XmlElementAttribute("GetSchemaResult")> GI009999Content
            ' Parameterless request for the GI009999 schema.
            Dim results() As Object = Me.Invoke("GI009999GetSchema", New Object(-1) {})
            ' Casts the single result to GI009999Content, the type SetSchema on this screen
            ' accepts.
            Return CType(results(0), GI009999Content)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GI009999GetSchemaAsync()
            ' Delegates with a Nothing user state.
            Me.GI009999GetSchemaAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GI009999GetSchemaAsync(ByVal userState As Object)
            ' Lazily creates the GetSchema callback for GI009999.
            If (Me.GI009999GetSchemaOperationCompleted Is Nothing) Then
                ' Binds the callback to this proxy's GetSchema completion handler.
                Me.GI009999GetSchemaOperationCompleted = AddressOf Me.OnGI009999GetSchemaOperationCompleted
            End If
            ' Non-blocking form of the GI009999 GetSchema.
            Me.InvokeAsync("GI009999GetSchema", New Object(-1) {}, Me.GI009999GetSchemaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler that forwards the fetched schema through typed args.
        ''' </summary>
        Private Sub OnGI009999GetSchemaOperationCompleted(ByVal arg As Object)
            ' Does nothing when no handler is attached.
            If (Not (Me.GI009999GetSchemaCompletedEvent) Is Nothing) Then
                ' Recovers the results and status from the completion object.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results goes into the typed args unchanged.
                RaiseEvent GI009999GetSchemaCompleted(Me, New GI009999GetSchemaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.acumatica.com/generic/GI009999/SetSchema", RequestNamespace:="http://www.acumatica.com/generic/", ResponseNamespace:="http://www.acumatica.com/generic/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub GI009999SetSchema(ByVal schema As GI009999Content)
            ' Sends the schema as the only parameter. The reply has no value to return.
            Me.Invoke("GI009999SetSchema", New Object() {schema})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GI009999SetSchemaAsync(ByVal schema As GI009999Content)
            ' Forwards Nothing as userState.
            Me.GI009999SetSchemaAsync(schema, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GI009999SetSchemaAsync(ByVal schema As GI009999Content, ByVal userState As Object)
            ' Creates the GI009999 SetSchema callback on first use.
            If (Me.GI009999SetSchemaOperationCompleted Is Nothing) Then
                ' Stores a delegate to this instance's SetSchema handler.
                Me.GI009999SetSchemaOperationCompleted = AddressOf Me.OnGI009999SetSchemaOperationCompleted
            End If
            ' Wraps schema in a one-element array, as the synchronous call does.
            Me.InvokeAsync("GI009999SetSchema", New Object() {schema}, Me.GI009999SetSchemaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for GI009999 SetSchema. It reports status only.
        ''' </summary>
        Private Sub OnGI009999SetSchemaOperationCompleted(ByVal arg As Object)
            ' Skips the cast and allocation when no handler is attached.
            If (Not (Me.GI009999SetSchemaCompletedEvent) Is Nothing) Then
                ' Unpacks error, cancellation and user state.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' No result exists, so plain AsyncCompletedEventArgs carries the outcome.
                RaiseEvent GI009999SetSchemaCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.acumatica.com/generic/GI009999/Import", RequestNamespace:="http://www.acumatica.com/generic/", ResponseNamespace:="http://www.acumatica.com/generic/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GI009999Import(ByVal commands() As Command, ByVal filters() As Filter, <System.Xml.Serialization.XmlArrayItemAttribute("ArrayOfString"), System.Xml.Serialization.XmlArrayItemAttribute(NestingLevel:=1)> ByVal data()() As String, ByVal includedHeaders As Boolean, ByVal breakOnError As Boolean, ByVal breakOnIncorrectTarget As Boolean) As <System.Xml.Serialization.XmlArrayAttribute("ImportResult"), System.Xml.Serialization.XmlArrayItemAttribute("ImportResult")> GI009999ImportResult()
            ' Sends the six import values in signature order and blocks until the reply or a fault
            ' arrives.
            Dim results() As Object = Me.Invoke("GI009999Import", New Object() {commands, filters, data, includedHeaders, breakOnError, breakOnIncorrectTarget})
            ' Casts the first response value to GI009999ImportResult().
            Return CType(results(0), GI009999ImportResult())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GI009999ImportAsync(ByVal commands() As Command, ByVal filters() As Filter, ByVal data()() As String, ByVal includedHeaders As Boolean, ByVal breakOnError As Boolean, ByVal breakOnIncorrectTarget As Boolean)
            ' Delegates with Nothing as user state.
            Me.GI009999ImportAsync(commands, filters, data, includedHeaders, breakOnError, breakOnIncorrectTarget, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GI009999ImportAsync(ByVal commands() As Command, ByVal filters() As Filter, ByVal data()() As String, ByVal includedHeaders As Boolean, ByVal breakOnError As Boolean, ByVal breakOnIncorrectTarget As Boolean, ByVal userState As Object)
            ' Creates the GI009999 Import callback on first use.
            If (Me.GI009999ImportOperationCompleted Is Nothing) Then
                ' Binds the callback to this instance's Import completion handler.
                Me.GI009999ImportOperationCompleted = AddressOf Me.OnGI009999ImportOperationCompleted
            End If
            ' Sends the same request as the synchronous Import, but without blocking.
            Me.InvokeAsync("GI009999Import", New Object() {commands, filters, data, includedHeaders, breakOnError, breakOnIncorrectTarget}, Me.GI009999ImportOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for GI009999 Import. It passes the results on through typed args.
        ''' </summary>
        Private Sub OnGI009999ImportOperationCompleted(ByVal arg As Object)
            ' No subscriber means the import results are dropped.
            If (Not (Me.GI009999ImportCompletedEvent) Is Nothing) Then
                ' Casts the callback argument to the base class's completion type.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards Results, Error, Cancelled and UserState to the typed args for
                ' ImportCompleted.
                RaiseEvent GI009999ImportCompleted(Me, New GI009999ImportCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
