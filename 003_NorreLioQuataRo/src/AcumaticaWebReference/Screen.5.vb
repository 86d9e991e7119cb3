' Option Strict Off allows implicit narrowing conversions and late binding in this file, though
' every conversion below is an explicit CType. The members are SOAP client calls for three
' screens' operations (Clear, GetProcessStatus, GetSchema, SetSchema, Import, Export, Submit), and
' most come as a three-part set. The blocking form passes an operation name and a positional
' Object array to the inherited Invoke, which serializes them according to the method's
' SoapDocumentMethod attribute and returns the reply's values; element 0 is then cast to the
' declared type. The async form caches a delegate to its private On…OperationCompleted handler in
' a per-operation field and passes it to InvokeAsync with an optional userState. When the call
' ends, that handler turns the InvokeCompletedEventArgs into the operation's Completed event,
' using a plain AsyncCompletedEventArgs for operations that return nothing.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace AcumaticaWebReference
    
    Partial Public Class Screen
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Starts a non-blocking status request for the first screen and returns at once; the
        ''' outcome arrives through AR303010GetProcessStatusCompleted. userState is not interpreted
        ''' here and comes back as the event's UserState, so a caller can tell overlapping requests
        ''' apart.
        ''' </summary>
        Public Overloads Sub AR303010GetProcessStatusAsync(ByVal userState As Object)
            ' The callback delegate is built on first use and kept in the field, so later calls
            ' reuse one instance instead of allocating a new delegate each time.
            If (Me.AR303010GetProcessStatusOperationCompleted Is Nothing) Then
                Me.AR303010GetProcessStatusOperationCompleted = AddressOf Me.OnAR303010GetProcessStatusOperationCompleted
            End If
            ' New Object(-1) {} has upper bound -1 and so length 0, because the operation takes no
            ' parameters. The base class calls the cached delegate once the reply, a fault or a
            ' cancellation is in.
            Me.InvokeAsync("AR303010GetProcessStatus", New Object(-1) {}, Me.AR303010GetProcessStatusOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion relay that InvokeAsync calls with the finished call's
        ''' InvokeCompletedEventArgs, passed in typed as Object.
        ''' </summary>
        Private Sub OnAR303010GetProcessStatusOperationCompleted(ByVal arg As Object)
            ' AR303010GetProcessStatusCompletedEvent is the delegate VB keeps behind the event.
            ' When no handler is attached, the outcome, including any error, is dropped without
            ' notice.
            If (Not (Me.AR303010GetProcessStatusCompletedEvent) Is Nothing) Then
                ' CType relies on the base class handing this callback an
                ' InvokeCompletedEventArgs; an argument of any other type would raise
                ' InvalidCastException here.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results holds the reply's values in order, while Error, Cancelled and UserState
                ' are forwarded unchanged, so subscribers can check for failure before they read a
                ' result.
                RaiseEvent AR303010GetProcessStatusCompleted(Me, New AR303010GetProcessStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The attribute supplies the SOAPAction header and the namespace of the request and
        ''' response wrapper elements. Literal use with Wrapped style means the parameters are
        ''' written as plain XML children of one element per call, without SOAP encoding.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.acumatica.com/generic/AR303010/GetSchema", RequestNamespace:="http://www.acumatica.com/generic/", ResponseNamespace:="http://www.acumatica.com/generic/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AR303010GetSchema() As <System.Xml.Serialization.XmlElementAttribute("GetSchemaResult")> AR303010Content
            ' This call blocks the thread for the whole HTTP round trip, and a SOAP fault surfaces
            ' as an exception from Invoke. The string must equal this method's own name, because
            ' Invoke looks up the attributed method by that name to learn how to serialize.
            Dim results() As Object = Me.Invoke("AR303010GetSchema", New Object(-1) {})
            ' Element 0 of the returned array is the deserialized GetSchemaResult. If the reply
            ' leaves it out, CType of Nothing gives Nothing rather than throwing.
            Return CType(results(0),AR303010Content)
        End Function
        
        ''' <summary>
        ''' Same as calling the userState overload with Nothing, so the completed event reports a
        ''' null UserState.
        ''' </summary>
        Public Overloads Sub AR303010GetSchemaAsync()
            Me.AR303010GetSchemaAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Uses the same lazy-delegate and InvokeAsync pattern as the status request; the
        ''' deserialized AR303010Content reaches subscribers of AR303010GetSchemaCompleted.
        ''' </summary>
        Public Overloads Sub AR303010GetSchemaAsync(ByVal userState As Object)
            If (Me.AR303010GetSchemaOperationCompleted Is Nothing) Then
                Me.AR303010GetSchemaOperationCompleted = AddressOf Me.OnAR303010GetSchemaOperationCompleted
            End If
            ' Sends an empty argument array, exactly like the blocking form, so both forms produce
            ' the same request.
            Me.InvokeAsync("AR303010GetSchema", New Object(-1) {}, Me.AR303010GetSchemaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards the whole Results array, which is the array whose first element the blocking
        ''' AR303010GetSchema casts to AR303010Content.
        ''' </summary>
        Private Sub OnAR303010GetSchemaOperationCompleted(ByVal arg As Object)
            If (Not (Me.AR303010GetSchemaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AR303010GetSchemaCompleted(Me, New AR303010GetSchemaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends a content object to the service. The operation has no reply value, so the call
        ''' only waits for completion or a fault.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.acumatica.com/generic/AR303010/SetSchema", RequestNamespace:="http://www.acumatica.com/generic/", ResponseNamespace:="http://www.acumatica.com/generic/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub AR303010SetSchema(ByVal schema As AR303010Content)
            ' The one-element array lines up by position with the schema parameter. Invoke's
            ' return value is discarded because there is nothing to read.
            Me.Invoke("AR303010SetSchema", New Object() {schema})
        End Sub
        
        ''' <summary>
        ''' Forwards with a null userState, so callers cannot tell this request's completion apart
        ''' from another one started the same way.
        ''' </summary>
        Public Overloads Sub AR303010SetSchemaAsync(ByVal schema As AR303010Content)
            Me.AR303010SetSchemaAsync(schema, Nothing)
        End Sub
        
        ''' <summary>
        ''' Async counterpart of AR303010SetSchema; completion is reported through
        ''' AR303010SetSchemaCompleted.
        ''' </summary>
        Public Overloads Sub AR303010SetSchemaAsync(ByVal schema As AR303010Content, ByVal userState As Object)
            If (Me.AR303010SetSchemaOperationCompleted Is Nothing) Then
                Me.AR303010SetSchemaOperationCompleted = AddressOf Me.OnAR303010SetSchemaOperationCompleted
            End If
            ' Wraps schema in the same one-element array as the blocking form, so both forms
            ' serialize the same request.
            Me.InvokeAsync("AR303010SetSchema", New Object() {schema}, Me.AR303010SetSchemaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Operations without a reply value report completion through a plain
        ''' AsyncCompletedEventArgs, because Results carries nothing worth exposing.
        ''' </summary>
        Private Sub OnAR303010SetSchemaOperationCompleted(ByVal arg As Object)
            If (Not (Me.AR303010SetSchemaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Only Error, Cancelled and UserState are forwarded here; invokeArgs.Results is
                ' not read.
                RaiseEvent AR303010SetSchemaCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' On data, the NestingLevel 0 item attribute names each row element ArrayOfString, and the
        ''' unnamed NestingLevel 1 attribute leaves each cell under the serializer's default element
        ''' name. The return attributes wrap the reply array in an ImportResult element whose items
        ''' are also ImportResult elements.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.acumatica.com/generic/AR303010/Import", RequestNamespace:="http://www.acumatica.com/generic/", ResponseNamespace:="http://www.acumatica.com/generic/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AR303010Import( _
                    ByVal commands() As Command,  _
                    ByVal filters() As [Filter],  _
                    <System.Xml.Serialization.XmlArrayItemAttribute("ArrayOfString", NestingLevel:=0), _
                     System.Xml.Serialization.XmlArrayItemAttribute(NestingLevel:=1)> ByVal data()() As String,  _
                    ByVal includedHeaders As Boolean,  _
                    ByVal breakOnError As Boolean,  _
                    ByVal breakOnIncorrectTarget As Boolean) As <System.Xml.Serialization.XmlArrayAttribute("ImportResult"), System.Xml.Serialization.XmlArrayItemAttribute("ImportResult", NestingLevel:=0)> AR303010ImportResult()
            ' The six values are positional and must follow the parameter list exactly: commands,
            ' filters, data, includedHeaders, breakOnError, breakOnIncorrectTarget. Reordering
            ' them would pair values with the wrong parameters when Invoke serializes them.
            Dim results() As Object = Me.Invoke("AR303010Import", New Object() {commands, filters, data, includedHeaders, breakOnError, breakOnIncorrectTarget})
            ' The reply is a single array of AR303010ImportResult. CType fails only if element 0
            ' has another type, and a missing element gives Nothing.
            Return CType(results(0),AR303010ImportResult())
        End Function
        
        ''' <summary>
        ''' Async import without userState; every other argument is passed through unchanged.
        ''' </summary>
        Public Overloads Sub AR303010ImportAsync( _
                    ByVal commands() As Command,  _
                    ByVal filters() As [Filter],  _
                    ByVal data()() As String,  _
                    ByVal includedHeaders As Boolean,  _
                    ByVal breakOnError As Boolean,  _
                    ByVal breakOnIncorrectTarget As Boolean)
            ' Forwards with Nothing as userState.
            Me.AR303010ImportAsync(commands, filters, data, includedHeaders, breakOnError, breakOnIncorrectTarget, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full async import. The Boolean flags travel boxed inside the Object array, just as in
        ''' the blocking form.
        ''' </summary>
        Public Overloads Sub AR303010ImportAsync( _
                    ByVal commands() As Command,  _
                    ByVal filters() As [Filter],  _
                    ByVal data()() As String,  _
                    ByVal includedHeaders As Boolean,  _
                    ByVal breakOnError As Boolean,  _
                    ByVal breakOnIncorrectTarget As Boolean,  _
                    ByVal userState As Object)
            ' Cached on the first async import and reused afterward.
            If (Me.AR303010ImportOperationCompleted Is Nothing) Then
                Me.AR303010ImportOperationCompleted = AddressOf Me.OnAR303010ImportOperationCompleted
            End If
            ' Builds the argument array in the same order as AR303010Import, so both forms send
            ' identical requests.
            Me.InvokeAsync("AR303010Import", New Object() {commands, filters, data, includedHeaders, breakOnError, breakOnIncorrectTarget}, Me.AR303010ImportOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Relays the import outcome to AR303010ImportCompleted when that event has subscribers.
        ''' </summary>
        Private Sub OnAR303010ImportOperationCompleted(ByVal arg As Object)
            If (Not (Me.AR303010ImportCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed event args receive the full Results array, which holds the
                ' ImportResult array at index 0.
                RaiseEvent AR303010ImportCompleted(Me, New AR303010ImportCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The return attributes shape the reply as ExportResult holding ArrayOfString rows, which
        ''' is the same jagged layout that the data parameter of AR303010Import accepts.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.acumatica.com/generic/AR303010/Export", RequestNamespace:="http://www.acumatica.com/generic/", ResponseNamespace:="http://www.acumatica.com/generic/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AR303010Export( _
                    ByVal commands() As Command,  _
                    ByVal filters() As [Filter],  _
                    ByVal topCount As Integer,  _
                    ByVal includeHeaders As Boolean,  _
                    ByVal breakOnError As Boolean) As <System.Xml.Serialization.XmlArrayAttribute("ExportResult"), System.Xml.Serialization.XmlArrayItemAttribute("ArrayOfString", NestingLevel:=0), System.Xml.Serialization.XmlArrayItemAttribute(NestingLevel:=1)> String()()
            ' topCount is sent as a boxed Integer. How values such as 0 or a negative number are
            ' treated is decided by the service, because this code does not check them.
            Dim results() As Object = Me.Invoke("AR303010Export", New Object() {commands, filters, topCount, includeHeaders, breakOnError})
            ' The result is a jagged array. For example, two rows of three fields give an outer
            ' length of 2 and inner lengths of 3, and nothing in the type forces all rows to have
            ' the same length.
            Return CType(results(0),String()())
        End Function
        
        ''' <summary>
        ''' Convenience overload that passes a null userState.
        ''' </summary>
        Public Overloads Sub AR303010ExportAsync( _
                    ByVal commands() As Command,  _
                    ByVal filters() As [Filter],  _
                    ByVal topCount As Integer,  _
                    ByVal includeHeaders As Boolean,  _
                    ByVal breakOnError As Boolean)
            ' Forwards every argument in the same order, adding Nothing as userState.
            Me.AR303010ExportAsync(commands, filters, topCount, includeHeaders, breakOnError, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full async export; the rows arrive through AR303010ExportCompleted.
        ''' </summary>
        Public Overloads Sub AR303010ExportAsync( _
                    ByVal commands() As Command,  _
                    ByVal filters() As [Filter],  _
                    ByVal topCount As Integer,  _
                    ByVal includeHeaders As Boolean,  _
                    ByVal breakOnError As Boolean,  _
                    ByVal userState As Object)
            ' Built once, so repeated exports share the same callback delegate.
            If (Me.AR303010ExportOperationCompleted Is Nothing) Then
                Me.AR303010ExportOperationCompleted = AddressOf Me.OnAR303010ExportOperationCompleted
            End If
            ' Uses the same five-element positional array as the blocking export.
            Me.InvokeAsync("AR303010Export", New Object() {commands, filters, topCount, includeHeaders, breakOnError}, Me.AR303010ExportOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises the export event only when it has handlers; otherwise the exported rows are
        ''' discarded.
        ''' </summary>
        Private Sub OnAR303010ExportOperationCompleted(ByVal arg As Object)
            If (Not (Me.AR303010ExportCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is passed along whole, and its element 0 is the String()() that the
                ' blocking form returns.
                RaiseEvent AR303010ExportCompleted(Me, New AR303010ExportCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends a command batch and receives an array of content objects. Each item is serialized
        ''' as a Content element inside SubmitResult.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.acumatica.com/generic/AR303010/Submit", RequestNamespace:="http://www.acumatica.com/generic/", ResponseNamespace:="http://www.acumatica.com/generic/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AR303010Submit(ByVal commands() As Command) As <System.Xml.Serialization.XmlArrayAttribute("SubmitResult"), System.Xml.Serialization.XmlArrayItemAttribute("Content", NestingLevel:=0)> AR303010Content()
            ' The commands array is the only argument. A null array is still placed in the
            ' one-element Object array and handed to the serializer as it is.
            Dim results() As Object = Me.Invoke("AR303010Submit", New Object() {commands})
            ' Casts element 0 to AR303010Content(), which is the whole batch result as one array.
            Return CType(results(0),AR303010Content())
        End Function
        
        ''' <summary>
        ''' Convenience overload with a null userState.
        ''' </summary>
        Public Overloads Sub AR303010SubmitAsync(ByVal commands() As Command)
            Me.AR303010SubmitAsync(commands, Nothing)
        End Sub
        
        ''' <summary>
        ''' Async submit. The commands array is referenced, not copied, by the argument array built
        ''' below.
        ''' </summary>
        Public Overloads Sub AR303010SubmitAsync(ByVal commands() As Command, ByVal userState As Object)
            If (Me.AR303010SubmitOperationCompleted Is Nothing) Then
                Me.AR303010SubmitOperationCompleted = AddressOf Me.OnAR303010SubmitOperationCompleted
            End If
            ' Uses the same single-argument layout as AR303010Submit.
            Me.InvokeAsync("AR303010Submit", New Object() {commands}, Me.AR303010SubmitOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Relays the submit outcome to AR303010SubmitCompleted when that event has subscribers.
        ''' </summary>
        Private Sub OnAR303010SubmitOperationCompleted(ByVal arg As Object)
            If (Not (Me.AR303010SubmitCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Typed args carry Results, whose element 0 is the AR303010Content array.
                RaiseEvent AR303010SubmitCompleted(Me, New AR303010SubmitCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The second screen's operations repeat the first screen's set with AR303020 types and
        ''' names. Clear takes and returns nothing, so the only sign of failure is an exception from
        ''' Invoke.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.acumatica.com/generic/AR303020/Clear", RequestNamespace:="http://www.acumatica.com/generic/", ResponseNamespace:="http://www.acumatica.com/generic/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub AR303020Clear()
            ' Sends an empty argument array and ignores Invoke's return array.
            Me.Invoke("AR303020Clear", New Object(-1) {})
        End Sub
        
        ''' <summary>
        ''' Async Clear without userState.
        ''' </summary>
        Public Overloads Sub AR303020ClearAsync()
            Me.AR303020ClearAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts Clear on the second screen; completion is raised as AR303020ClearCompleted.
        ''' </summary>
        Public Overloads Sub AR303020ClearAsync(ByVal userState As Object)
            If (Me.AR303020ClearOperationCompleted Is Nothing) Then
                Me.AR303020ClearOperationCompleted = AddressOf Me.OnAR303020ClearOperationCompleted
            End If
            ' Sends no arguments, like the blocking Clear.
            Me.InvokeAsync("AR303020Clear", New Object(-1) {}, Me.AR303020ClearOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Clear has no reply value, so this relay creates no typed args.
        ''' </summary>
        Private Sub OnAR303020ClearOperationCompleted(ByVal arg As Object)
            If (Not (Me.AR303020ClearCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Plain AsyncCompletedEventArgs: a subscriber can read Error and Cancelled, but
                ' there is no result.
                RaiseEvent AR303020ClearCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking status query for the second screen. The reply is a ProcessResult read from the
        ''' GetProcessStatusResult element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.acumatica.com/generic/AR303020/GetProcessStatus", RequestNamespace:="http://www.acumatica.com/generic/", ResponseNamespace:="http://www.acumatica.com/generic/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AR303020GetProcessStatus() As <System.Xml.Serialization.XmlElementAttribute("GetProcessStatusResult")> ProcessResult
            ' Takes no parameters, hence the zero-length argument array.
            Dim results() As Object = Me.Invoke("AR303020GetProcessStatus", New Object(-1) {})
            ' Element 0 cast to ProcessResult, or Nothing when the reply leaves it out.
            Return CType(results(0),ProcessResult)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub AR303020GetProcessStatusAsync()
            Me.AR303020GetProcessStatusAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Async status query, reported through AR303020GetProcessStatusCompleted.
        ''' </summary>
        Public Overloads Sub AR303020GetProcessStatusAsync(ByVal userState As Object)
            If (Me.AR303020GetProcessStatusOperationCompleted Is Nothing) Then
                Me.AR303020GetProcessStatusOperationCompleted = AddressOf Me.OnAR303020GetProcessStatusOperationCompleted
            End If
            ' Uses the same empty argument array as the blocking query.
            Me.InvokeAsync("AR303020GetProcessStatus", New Object(-1) {}, Me.AR303020GetProcessStatusOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Drops the outcome when no handler is attached to the status event.
        ''' </summary>
        Private Sub OnAR303020GetProcessStatusOperationCompleted(ByVal arg As Object)
            If (Not (Me.AR303020GetProcessStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed status args receive Results, which holds the ProcessResult at index 0.
                RaiseEvent AR303020GetProcessStatusCompleted(Me, New AR303020GetProcessStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking schema fetch for the second screen, returning AR303020Content.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.acumatica.com/generic/AR303020/GetSchema", RequestNamespace:="http://www.acumatica.com/generic/", ResponseNamespace:="http://www.acumatica.com/generic/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AR303020GetSchema() As <System.Xml.Serialization.XmlElementAttribute("GetSchemaResult")> AR303020Content
            ' Invoke finds this method by name, so the string must match the method name exactly.
            Dim results() As Object = Me.Invoke("AR303020GetSchema", New Object(-1) {})
            ' The cast yields Nothing when the reply leaves the result out.
            Return CType(results(0),AR303020Content)
        End Function
        
        ''' <summary>
        ''' Convenience overload with a null userState.
        ''' </summary>
        Public Overloads Sub AR303020GetSchemaAsync()
            Me.AR303020GetSchemaAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Async schema fetch for the second screen.
        ''' </summary>
        Public Overloads Sub AR303020GetSchemaAsync(ByVal userState As Object)
            If (Me.AR303020GetSchemaOperationCompleted Is Nothing) Then
                Me.AR303020GetSchemaOperationCompleted = AddressOf Me.OnAR303020GetSchemaOperationCompleted
            End If
            ' Sends no arguments; the reply is deserialized into AR303020Content before the
            ' callback runs.
            Me.InvokeAsync("AR303020GetSchema", New Object(-1) {}, Me.AR303020GetSchemaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Relays the schema result when the event has subscribers.
        ''' </summary>
        Private Sub OnAR303020GetSchemaOperationCompleted(ByVal arg As Object)
            If (Not (Me.AR303020GetSchemaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The whole Results array goes to the typed args, with the content object at index
                ' 0.
                RaiseEvent AR303020GetSchemaCompleted(Me, New AR303020GetSchemaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends an AR303020Content to the service and expects no reply value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.acumatica.com/generic/AR303020/SetSchema", RequestNamespace:="http://www.acumatica.com/generic/", ResponseNamespace:="http://www.acumatica.com/generic/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub AR303020SetSchema(ByVal schema As AR303020Content)
            ' Invoke's return array is ignored; a fault is thrown as an exception.
            Me.Invoke("AR303020SetSchema", New Object() {schema})
        End Sub
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub AR303020SetSchemaAsync(ByVal schema As AR303020Content)
            Me.AR303020SetSchemaAsync(schema, Nothing)
        End Sub
        
        ''' <summary>
        ''' Async SetSchema for the second screen, reported through AR303020SetSchemaCompleted.
        ''' </summary>
        Public Overloads Sub AR303020SetSchemaAsync(ByVal schema As AR303020Content, ByVal userState As Object)
            If (Me.AR303020SetSchemaOperationCompleted Is Nothing) Then
                Me.AR303020SetSchemaOperationCompleted = AddressOf Me.OnAR303020SetSchemaOperationCompleted
            End If
            ' The schema sits alone in the argument array, matching the blocking form.
            Me.InvokeAsync("AR303020SetSchema", New Object() {schema}, Me.AR303020SetSchemaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' No result to expose, so completion reuses the plain framework args type.
        ''' </summary>
        Private Sub OnAR303020SetSchemaOperationCompleted(ByVal arg As Object)
            If (Not (Me.AR303020SetSchemaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards only Error, Cancelled and UserState.
                RaiseEvent AR303020SetSchemaCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same wire shape as AR303010Import, with rows serialized as ArrayOfString elements and
        ''' results as ImportResult items, but typed for the second screen.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.acumatica.com/generic/AR303020/Import", RequestNamespace:="http://www.acumatica.com/generic/", ResponseNamespace:="http://www.acumatica.com/generic/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AR303020Import( _
                    ByVal commands() As Command,  _
                    ByVal filters() As [Filter],  _
                    <System.Xml.Serialization.XmlArrayItemAttribute("ArrayOfString", NestingLevel:=0), _
                     System.Xml.Serialization.XmlArrayItemAttribute(NestingLevel:=1)> ByVal data()() As String,  _
                    ByVal includedHeaders As Boolean,  _
                    ByVal breakOnError As Boolean,  _
                    ByVal breakOnIncorrectTarget As Boolean) As <System.Xml.Serialization.XmlArrayAttribute("ImportResult"), System.Xml.Serialization.XmlArrayItemAttribute("ImportResult", NestingLevel:=0)> AR303020ImportResult()
            ' The argument order must match the parameter list above, because Invoke pairs values
            ' with parameters by index.
            Dim results() As Object = Me.Invoke("AR303020Import", New Object() {commands, filters, data, includedHeaders, breakOnError, breakOnIncorrectTarget})
            ' Returns the AR303020ImportResult array found at element 0.
            Return CType(results(0),AR303020ImportResult())
        End Function
        
        ''' <summary>
        ''' Async import without userState.
        ''' </summary>
        Public Overloads Sub AR303020ImportAsync( _
                    ByVal commands() As Command,  _
                    ByVal filters() As [Filter],  _
                    ByVal data()() As String,  _
                    ByVal includedHeaders As Boolean,  _
                    ByVal breakOnError As Boolean,  _
                    ByVal breakOnIncorrectTarget As Boolean)
            ' Passes Nothing as the seventh argument, userState.
            Me.AR303020ImportAsync(commands, filters, data, includedHeaders, breakOnError, breakOnIncorrectTarget, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full async import for the second screen.
        ''' </summary>
        Public Overloads Sub AR303020ImportAsync( _
                    ByVal commands() As Command,  _
                    ByVal filters() As [Filter],  _
                    ByVal data()() As String,  _
                    ByVal includedHeaders As Boolean,  _
                    ByVal breakOnError As Boolean,  _
                    ByVal breakOnIncorrectTarget As Boolean,  _
                    ByVal userState As Object)
            ' The callback is cached on the first use of the async import.
            If (Me.AR303020ImportOperationCompleted Is Nothing) Then
                Me.AR303020ImportOperationCompleted = AddressOf Me.OnAR303020ImportOperationCompleted
            End If
            ' Builds the same argument array as the blocking import.
            Me.InvokeAsync("AR303020Import", New Object() {commands, filters, data, includedHeaders, breakOnError, breakOnIncorrectTarget}, Me.AR303020ImportOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Relays the import outcome to AR303020ImportCompleted.
        ''' </summary>
        Private Sub OnAR303020ImportOperationCompleted(ByVal arg As Object)
            If (Not (Me.AR303020ImportCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Typed args receive the full Results array.
                RaiseEvent AR303020ImportCompleted(Me, New AR303020ImportCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Export for the second screen, returning rows of strings in the same jagged shape as the
        ''' first screen's export.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.acumatica.com/generic/AR303020/Export", RequestNamespace:="http://www.acumatica.com/generic/", ResponseNamespace:="http://www.acumatica.com/generic/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AR303020Export( _
                    ByVal commands() As Command,  _
                    ByVal filters() As [Filter],  _
                    ByVal topCount As Integer,  _
                    ByVal includeHeaders As Boolean,  _
                    ByVal breakOnError As Boolean) As <System.Xml.Serialization.XmlArrayAttribute("ExportResult"), System.Xml.Serialization.XmlArrayItemAttribute("ArrayOfString", NestingLevel:=0), System.Xml.Serialization.XmlArrayItemAttribute(NestingLevel:=1)> String()()
            ' topCount, includeHeaders and breakOnError are sent as they are, with no checks here.
            Dim results() As Object = Me.Invoke("AR303020Export", New Object() {commands, filters, topCount, includeHeaders, breakOnError})
            ' Casts element 0 to String()(), the exported grid.
            Return CType(results(0),String()())
        End Function
        
        ''' <summary>
        ''' Convenience overload with a null userState.
        ''' </summary>
        Public Overloads Sub AR303020ExportAsync( _
                    ByVal commands() As Command,  _
                    ByVal filters() As [Filter],  _
                    ByVal topCount As Integer,  _
                    ByVal includeHeaders As Boolean,  _
                    ByVal breakOnError As Boolean)
            ' Forwards every argument, adding Nothing as userState.
            Me.AR303020ExportAsync(commands, filters, topCount, includeHeaders, breakOnError, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full async export for the second screen.
        ''' </summary>
        Public Overloads Sub AR303020ExportAsync( _
                    ByVal commands() As Command,  _
                    ByVal filters() As [Filter],  _
                    ByVal topCount As Integer,  _
                    ByVal includeHeaders As Boolean,  _
                    ByVal breakOnError As Boolean,  _
                    ByVal userState As Object)
            ' Reuses the cached delegate after the first call.
            If (Me.AR303020ExportOperationCompleted Is Nothing) Then
                Me.AR303020ExportOperationCompleted = AddressOf Me.OnAR303020ExportOperationCompleted
            End If
            ' Positional array identical to the blocking export.
            Me.InvokeAsync("AR303020Export", New Object() {commands, filters, topCount, includeHeaders, breakOnError}, Me.AR303020ExportOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Drops the exported rows when no handler is attached.
        ''' </summary>
        Private Sub OnAR303020ExportOperationCompleted(ByVal arg As Object)
            If (Not (Me.AR303020ExportCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Typed args receive Results, with the String()() at index 0.
                RaiseEvent AR303020ExportCompleted(Me, New AR303020ExportCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Submits a command batch to the second screen and gets back one AR303020Content per item
        ''' in SubmitResult.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.acumatica.com/generic/AR303020/Submit", RequestNamespace:="http://www.acumatica.com/generic/", ResponseNamespace:="http://www.acumatica.com/generic/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AR303020Submit(ByVal commands() As Command) As <System.Xml.Serialization.XmlArrayAttribute("SubmitResult"), System.Xml.Serialization.XmlArrayItemAttribute("Content", NestingLevel:=0)> AR303020Content()
            ' commands is the only element in the argument array.
            Dim results() As Object = Me.Invoke("AR303020Submit", New Object() {commands})
            ' Returns the content array found at element 0.
            Return CType(results(0),AR303020Content())
        End Function
        
        ''' <summary>
        ''' Async submit without userState.
        ''' </summary>
        Public Overloads Sub AR303020SubmitAsync(ByVal commands() As Command)
            Me.AR303020SubmitAsync(commands, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full async submit for the second screen.
        ''' </summary>
        Public Overloads Sub AR303020SubmitAsync(ByVal commands() As Command, ByVal userState As Object)
            If (Me.AR303020SubmitOperationCompleted Is Nothing) Then
                Me.AR303020SubmitOperationCompleted = AddressOf Me.OnAR303020SubmitOperationCompleted
            End If
            ' Same single-argument layout as the blocking submit.
            Me.InvokeAsync("AR303020Submit", New Object() {commands}, Me.AR303020SubmitOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Relays the submit outcome to AR303020SubmitCompleted.
        ''' </summary>
        Private Sub OnAR303020SubmitOperationCompleted(ByVal arg As Object)
            If (Not (Me.AR303020SubmitCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Typed args receive Results, with the AR303020Content array at index 0.
                RaiseEvent AR303020SubmitCompleted(Me, New AR303020SubmitCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The third screen's set follows, starting with a Clear that takes and returns nothing.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.acumatica.com/generic/AR401000/Clear", RequestNamespace:="http://www.acumatica.com/generic/", ResponseNamespace:="http://www.acumatica.com/generic/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub AR401000Clear()
            ' Sends an empty argument array and discards Invoke's return.
            Me.Invoke("AR401000Clear", New Object(-1) {})
        End Sub
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub AR401000ClearAsync()
            Me.AR401000ClearAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Async Clear for the third screen.
        ''' </summary>
        Public Overloads Sub AR401000ClearAsync(ByVal userState As Object)
            If (Me.AR401000ClearOperationCompleted Is Nothing) Then
                Me.AR401000ClearOperationCompleted = AddressOf Me.OnAR401000ClearOperationCompleted
            End If
            ' Sends no arguments, matching the blocking form.
            Me.InvokeAsync("AR401000Clear", New Object(-1) {}, Me.AR401000ClearOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises AR401000ClearCompleted only when it has subscribers.
        ''' </summary>
        Private Sub OnAR401000ClearOperationCompleted(ByVal arg As Object)
            If (Not (Me.AR401000ClearCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Plain args, because Clear produces no result.
                RaiseEvent AR401000ClearCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking status query for the third screen, returning a ProcessResult.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.acumatica.com/generic/AR401000/GetProcessStatus", RequestNamespace:="http://www.acumatica.com/generic/", ResponseNamespace:="http://www.acumatica.com/generic/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AR401000GetProcessStatus() As <System.Xml.Serialization.XmlElementAttribute("GetProcessStatusResult")> ProcessResult
            ' Takes no parameters, hence the zero-length array.
            Dim results() As Object = Me.Invoke("AR401000GetProcessStatus", New Object(-1) {})
            ' Element 0 cast to ProcessResult.
            Return CType(results(0),ProcessResult)
        End Function
        
        ''' <summary>
        ''' Convenience overload with a null userState.
        ''' </summary>
        Public Overloads Sub AR401000GetProcessStatusAsync()
            Me.AR401000GetProcessStatusAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Async status query, reported through AR401000GetProcessStatusCompleted.
        ''' </summary>
        Public Overloads Sub AR401000GetProcessStatusAsync(ByVal userState As Object)
            If (Me.AR401000GetProcessStatusOperationCompleted Is Nothing) Then
                Me.AR401000GetProcessStatusOperationCompleted = AddressOf Me.OnAR401000GetProcessStatusOperationCompleted
            End If
            ' Sends the same empty argument array as the blocking query.
            Me.InvokeAsync("AR401000GetProcessStatus", New Object(-1) {}, Me.AR401000GetProcessStatusOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Drops the outcome when no handler is attached.
        ''' </summary>
        Private Sub OnAR401000GetProcessStatusOperationCompleted(ByVal arg As Object)
            If (Not (Me.AR401000GetProcessStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Typed status args receive the full Results array.
                RaiseEvent AR401000GetProcessStatusCompleted(Me, New AR401000GetProcessStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking schema fetch for the third screen, returning AR401000Content.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.acumatica.com/generic/AR401000/GetSchema", RequestNamespace:="http://www.acumatica.com/generic/", ResponseNamespace:="http://www.acumatica.com/generic/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AR401000GetSchema() As <System.Xml.Serialization.XmlElementAttribute("GetSchemaResult")> AR401000Content
            ' The operation name string must match this method's name for Invoke's lookup.
            Dim results() As Object = Me.Invoke("AR401000GetSchema", New Object(-1) {})
            ' Gives Nothing if the reply leaves out GetSchemaResult.
            Return CType(results(0),AR401000Content)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub AR401000GetSchemaAsync()
            Me.AR401000GetSchemaAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Async schema fetch for the third screen.
        ''' </summary>
        Public Overloads Sub AR401000GetSchemaAsync(ByVal userState As Object)
            If (Me.AR401000GetSchemaOperationCompleted Is Nothing) Then
                Me.AR401000GetSchemaOperationCompleted = AddressOf Me.OnAR401000GetSchemaOperationCompleted
            End If
            ' Sends no arguments, matching the blocking fetch.
            Me.InvokeAsync("AR401000GetSchema", New Object(-1) {}, Me.AR401000GetSchemaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Relays the schema result when the event has subscribers.
        ''' </summary>
        Private Sub OnAR401000GetSchemaOperationCompleted(ByVal arg As Object)
            If (Not (Me.AR401000GetSchemaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Typed args receive Results, with the AR401000Content at index 0.
                RaiseEvent AR401000GetSchemaCompleted(Me, New AR401000GetSchemaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends an AR401000Content and expects no reply value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.acumatica.com/generic/AR401000/SetSchema", RequestNamespace:="http://www.acumatica.com/generic/", ResponseNamespace:="http://www.acumatica.com/generic/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub AR401000SetSchema(ByVal schema As AR401000Content)
            ' Invoke's return array is discarded; failures surface as exceptions.
            Me.Invoke("AR401000SetSchema", New Object() {schema})
        End Sub
        
        ''' <summary>
        ''' Async SetSchema for the third screen without userState.
        ''' </summary>
        Public Overloads Sub AR401000SetSchemaAsync(ByVal schema As AR401000Content)
            ' Forwards the schema with Nothing as userState, so the completion event's UserState
            ' will be null.
            Me.AR401000SetSchemaAsync(schema, Nothing)
        End Sub
        
    End Class
    
End Namespace
