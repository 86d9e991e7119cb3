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
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.acumatica.com/generic/GI009999/Export", RequestNamespace:="http://www.acumatica.com/generic/", ResponseNamespace:="http://www.acumatica.com/generic/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GI009999Export(ByVal commands() As Command, ByVal filters() As Filter, ByVal topCount As Integer, ByVal includeHeaders As Boolean, ByVal breakOnError As Boolean) As <System.Xml.Serialization.XmlArrayAttribute("ExportResult"), System.Xml.Serialization.XmlArrayItemAttribute("ArrayOfString"), System.Xml.Serialization.XmlArrayItemAttribute(NestingLevel:=1)> String()()
            ' Invoke finds this method's SOAP attributes by the name string, then writes the
            ' object array in parameter order as child elements of the wrapped request. For
            ' example, commands, filters, topCount 50, includeHeaders True and breakOnError False
            ' become five elements in that order, so the array must stay aligned with the
            ' signature.
            Dim results() As Object = Me.Invoke("GI009999Export", New Object() {commands, filters, topCount, includeHeaders, breakOnError})
            ' Element 0 of the returned array is the deserialized return value. ExportResult holds
            ' one ArrayOfString per outer entry and one string per inner entry, so a reply with
            ' two ArrayOfString elements of three strings each becomes an outer array of length 2
            ' whose members have length 3. A SOAP fault makes Invoke throw before this cast runs.
            Return CType(results(0),String()())
        End Function

        '''<remarks/>
        Public Overloads Sub GI009999ExportAsync(ByVal commands() As Command, ByVal filters() As Filter, ByVal topCount As Integer, ByVal includeHeaders As Boolean, ByVal breakOnError As Boolean)
            ' Passing Nothing as userState leaves the completed event's UserState empty, so a
            ' handler cannot tell apart several exports started through this overload.
            Me.GI009999ExportAsync(commands, filters, topCount, includeHeaders, breakOnError, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub GI009999ExportAsync(ByVal commands() As Command, ByVal filters() As Filter, ByVal topCount As Integer, ByVal includeHeaders As Boolean, ByVal breakOnError As Boolean, ByVal userState As Object)
            ' The callback delegate is built on the first asynchronous call and then reused by
            ' every later one on this proxy instance, so all GI009999Export completions go through
            ' the same private handler.
            If (Me.GI009999ExportOperationCompleted Is Nothing) Then
                Me.GI009999ExportOperationCompleted = AddressOf Me.OnGI009999ExportOperationCompleted
            End If
            ' InvokeAsync returns at once. When the reply or an error arrives, it calls the stored
            ' callback through the synchronization context captured when the call started, for
            ' example the UI thread of a Windows Forms application, and passes userState through
            ' unchanged.
            Me.InvokeAsync("GI009999Export", New Object() {commands, filters, topCount, includeHeaders, breakOnError}, Me.GI009999ExportOperationCompleted, userState)
        End Sub

        Private Sub OnGI009999ExportOperationCompleted(ByVal arg As Object)
            ' GI009999ExportCompletedEvent is the hidden delegate field that Visual Basic creates
            ' for the GI009999ExportCompleted event. With no handler attached it is Nothing, and
            ' the outcome, including any exception held in Error, is dropped without notice.
            If (Not (Me.GI009999ExportCompletedEvent) Is Nothing) Then
                ' The argument arrives typed as Object because the callback is a
                ' SendOrPostCallback; InvokeAsync supplies an InvokeCompletedEventArgs, which this
                ' cast recovers.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are handed to the operation's own
                ' event-args type, so subscribers receive the export data alongside the standard
                ' completion fields.
                RaiseEvent GI009999ExportCompleted(Me, New GI009999ExportCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.acumatica.com/generic/GI009999/Submit", RequestNamespace:="http://www.acumatica.com/generic/", ResponseNamespace:="http://www.acumatica.com/generic/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GI009999Submit(ByVal commands() As Command) As <System.Xml.Serialization.XmlArrayAttribute("SubmitResult"), System.Xml.Serialization.XmlArrayItemAttribute("Content")> GI009999Content()
            ' Only the commands array is sent. The reply's SubmitResult element holds Content
            ' elements, and the return attributes map each one to an array entry.
            Dim results() As Object = Me.Invoke("GI009999Submit", New Object() {commands})
            ' A reply with three Content elements yields a GI009999Content array of length 3.
            Return CType(results(0),GI009999Content())
        End Function

        '''<remarks/>
        Public Overloads Sub GI009999SubmitAsync(ByVal commands() As Command)
            ' This overload is the only submit path that leaves UserState as Nothing.
            Me.GI009999SubmitAsync(commands, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub GI009999SubmitAsync(ByVal commands() As Command, ByVal userState As Object)
            ' This follows the same lazy set-up as the export callback but uses its own field, so
            ' submit and export completions never share a handler.
            If (Me.GI009999SubmitOperationCompleted Is Nothing) Then
                Me.GI009999SubmitOperationCompleted = AddressOf Me.OnGI009999SubmitOperationCompleted
            End If
            ' The argument array has one element because the operation takes only commands. It
            ' must match the count and order that the synchronous GI009999Submit declares, since
            ' InvokeAsync reads the attributes of that method.
            Me.InvokeAsync("GI009999Submit", New Object() {commands}, Me.GI009999SubmitOperationCompleted, userState)
        End Sub

        Private Sub OnGI009999SubmitOperationCompleted(ByVal arg As Object)
            ' With no subscriber, the content returned by the submit is never surfaced, even
            ' though the request has already been sent.
            If (Not (Me.GI009999SubmitCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Element 0 of invokeArgs.Results holds the same Content array that the
                ' synchronous GI009999Submit would return.
                RaiseEvent GI009999SubmitCompleted(Me, New GI009999SubmitCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.acumatica.com/generic/SO301000/Clear", RequestNamespace:="http://www.acumatica.com/generic/", ResponseNamespace:="http://www.acumatica.com/generic/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub SO301000Clear()
            ' New Object(-1) {} has an upper bound of -1, which makes it an empty array because
            ' Clear takes no arguments. Clear also returns nothing, so the array that Invoke gives
            ' back is not read.
            Me.Invoke("SO301000Clear", New Object(-1) {})
        End Sub

        '''<remarks/>
        Public Overloads Sub SO301000ClearAsync()
            ' The parameterless form reaches the same InvokeAsync path with UserState left as
            ' Nothing.
            Me.SO301000ClearAsync(Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub SO301000ClearAsync(ByVal userState As Object)
            ' Each SO301000 operation keeps a separate callback field, so a Clear and a Submit in
            ' flight at the same time report through different events.
            If (Me.SO301000ClearOperationCompleted Is Nothing) Then
                Me.SO301000ClearOperationCompleted = AddressOf Me.OnSO301000ClearOperationCompleted
            End If
            ' This is again an empty argument array, matching the synchronous SO301000Clear
            ' signature whose SOAP attributes InvokeAsync reads.
            Me.InvokeAsync("SO301000Clear", New Object(-1) {}, Me.SO301000ClearOperationCompleted, userState)
        End Sub

        Private Sub OnSO301000ClearOperationCompleted(ByVal arg As Object)
            ' Checking for subscribers first avoids building an event-args object that nobody
            ' would read.
            If (Not (Me.SO301000ClearCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Clear has no return value, so the plain AsyncCompletedEventArgs carries only
                ' Error, Cancelled and UserState, and invokeArgs.Results is not used. A handler
                ' learns whether the clear failed only by checking Error.
                RaiseEvent SO301000ClearCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.acumatica.com/generic/SO301000/GetProcessStatus", RequestNamespace:="http://www.acumatica.com/generic/", ResponseNamespace:="http://www.acumatica.com/generic/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SO301000GetProcessStatus() As <System.Xml.Serialization.XmlElementAttribute("GetProcessStatusResult")> ProcessResult
            Dim results() As Object = Me.Invoke("SO301000GetProcessStatus", New Object(-1) {})
            ' The result is declared as a single GetProcessStatusResult element, mapped with
            ' XmlElement rather than XmlArray, so element 0 is one ProcessResult object and not an
            ' array.
            Return CType(results(0),ProcessResult)
        End Function

        '''<remarks/>
        Public Overloads Sub SO301000GetProcessStatusAsync()
            ' Status requests started here carry no userState, so overlapping polls cannot be
            ' matched to their replies in the handler.
            Me.SO301000GetProcessStatusAsync(Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub SO301000GetProcessStatusAsync(ByVal userState As Object)
            If (Me.SO301000GetProcessStatusOperationCompleted Is Nothing) Then
                Me.SO301000GetProcessStatusOperationCompleted = AddressOf Me.OnSO301000GetProcessStatusOperationCompleted
            End If
            Me.InvokeAsync("SO301000GetProcessStatus", New Object(-1) {}, Me.SO301000GetProcessStatusOperationCompleted, userState)
        End Sub

        Private Sub OnSO301000GetProcessStatusOperationCompleted(ByVal arg As Object)
            ' A status request started asynchronously can only be observed through this event,
            ' because InvokeAsync gives no value back to the caller.
            If (Not (Me.SO301000GetProcessStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Element 0 of invokeArgs.Results is the ProcessResult that the synchronous
                ' SO301000GetProcessStatus would have returned.
                RaiseEvent SO301000GetProcessStatusCompleted(Me, New SO301000GetProcessStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.acumatica.com/generic/SO301000/GetSchema", RequestNamespace:="http://www.acumatica.com/generic/", ResponseNamespace:="http://www.acumatica.com/generic/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SO301000GetSchema() As <System.Xml.Serialization.XmlElementAttribute("GetSchemaResult")> SO301000Content
            ' The SO301000Content returned here is the type that SO301000SetSchema accepts and the
            ' element type of SO301000Submit's result array, so a schema fetched here can be
            ' passed straight back to SetSchema.
            Dim results() As Object = Me.Invoke("SO301000GetSchema", New Object(-1) {})
            ' A fault makes Invoke throw first, so this cast only ever sees a deserialized body.
            Return CType(results(0),SO301000Content)
        End Function

        '''<remarks/>
        Public Overloads Sub SO301000GetSchemaAsync()
            Me.SO301000GetSchemaAsync(Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub SO301000GetSchemaAsync(ByVal userState As Object)
            If (Me.SO301000GetSchemaOperationCompleted Is Nothing) Then
                Me.SO301000GetSchemaOperationCompleted = AddressOf Me.OnSO301000GetSchemaOperationCompleted
            End If
            ' This sends an empty argument array, like the other argument-free screen calls.
            Me.InvokeAsync("SO301000GetSchema", New Object(-1) {}, Me.SO301000GetSchemaOperationCompleted, userState)
        End Sub

        Private Sub OnSO301000GetSchemaOperationCompleted(ByVal arg As Object)
            If (Not (Me.SO301000GetSchemaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Element 0 of invokeArgs.Results holds the SO301000Content schema that the
                ' synchronous call would have returned.
                RaiseEvent SO301000GetSchemaCompleted(Me, New SO301000GetSchemaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.acumatica.com/generic/SO301000/SetSchema", RequestNamespace:="http://www.acumatica.com/generic/", ResponseNamespace:="http://www.acumatica.com/generic/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub SO301000SetSchema(ByVal schema As SO301000Content)
            ' The schema object is serialized as the single argument element. As a Sub, this
            ' method reads no result from the reply, and a fault still surfaces as an exception
            ' from Invoke.
            Me.Invoke("SO301000SetSchema", New Object() {schema})
        End Sub

        '''<remarks/>
        Public Overloads Sub SO301000SetSchemaAsync(ByVal schema As SO301000Content)
            Me.SO301000SetSchemaAsync(schema, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub SO301000SetSchemaAsync(ByVal schema As SO301000Content, ByVal userState As Object)
            If (Me.SO301000SetSchemaOperationCompleted Is Nothing) Then
                Me.SO301000SetSchemaOperationCompleted = AddressOf Me.OnSO301000SetSchemaOperationCompleted
            End If
            ' The schema reference is the only element of the argument array, in the position the
            ' synchronous SO301000SetSchema declares.
            Me.InvokeAsync("SO301000SetSchema", New Object() {schema}, Me.SO301000SetSchemaOperationCompleted, userState)
        End Sub

        Private Sub OnSO301000SetSchemaOperationCompleted(ByVal arg As Object)
            If (Not (Me.SO301000SetSchemaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' SetSchema completion, like Clear, reports only Error, Cancelled and UserState.
                RaiseEvent SO301000SetSchemaCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.acumatica.com/generic/SO301000/Import", RequestNamespace:="http://www.acumatica.com/generic/", ResponseNamespace:="http://www.acumatica.com/generic/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SO301000Import(ByVal commands() As Command, ByVal filters() As Filter, <System.Xml.Serialization.XmlArrayItemAttribute("ArrayOfString"), System.Xml.Serialization.XmlArrayItemAttribute(NestingLevel:=1)> ByVal data()() As String, ByVal includedHeaders As Boolean, ByVal breakOnError As Boolean, ByVal breakOnIncorrectTarget As Boolean) As <System.Xml.Serialization.XmlArrayAttribute("ImportResult"), System.Xml.Serialization.XmlArrayItemAttribute("ImportResult")> SO301000ImportResult()
            ' The six values go out in parameter order. The attributes on data wrap each outer
            ' entry in an ArrayOfString element with one string child per inner entry, so data
            ' holding {"A","B"} and {"C","D"} is sent as two ArrayOfString elements of two strings
            ' each. In wrapped style, parameter names become element names, so renaming
            ' includedHeaders would change the element sent even though Export spells its flag
            ' includeHeaders.
            Dim results() As Object = Me.Invoke("SO301000Import", New Object() {commands, filters, data, includedHeaders, breakOnError, breakOnIncorrectTarget})
            ' Each ImportResult item inside the outer ImportResult element becomes one
            ' SO301000ImportResult in the returned array.
            Return CType(results(0),SO301000ImportResult())
        End Function

        '''<remarks/>
        Public Overloads Sub SO301000ImportAsync(ByVal commands() As Command, ByVal filters() As Filter, ByVal data()() As String, ByVal includedHeaders As Boolean, ByVal breakOnError As Boolean, ByVal breakOnIncorrectTarget As Boolean)
            Me.SO301000ImportAsync(commands, filters, data, includedHeaders, breakOnError, breakOnIncorrectTarget, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub SO301000ImportAsync(ByVal commands() As Command, ByVal filters() As Filter, ByVal data()() As String, ByVal includedHeaders As Boolean, ByVal breakOnError As Boolean, ByVal breakOnIncorrectTarget As Boolean, ByVal userState As Object)
            If (Me.SO301000ImportOperationCompleted Is Nothing) Then
                Me.SO301000ImportOperationCompleted = AddressOf Me.OnSO301000ImportOperationCompleted
            End If
            ' The asynchronous form sends the same six-element argument array, including the
            ' jagged data, which is serialized using the attributes on the synchronous
            ' SO301000Import.
            Me.InvokeAsync("SO301000Import", New Object() {commands, filters, data, includedHeaders, breakOnError, breakOnIncorrectTarget}, Me.SO301000ImportOperationCompleted, userState)
        End Sub

        Private Sub OnSO301000ImportOperationCompleted(ByVal arg As Object)
            If (Not (Me.SO301000ImportCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Element 0 of invokeArgs.Results carries the SO301000ImportResult array. When
                ' Error is set, the handler has to read the failure from Error.
                RaiseEvent SO301000ImportCompleted(Me, New SO301000ImportCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.acumatica.com/generic/SO301000/Export", RequestNamespace:="http://www.acumatica.com/generic/", ResponseNamespace:="http://www.acumatica.com/generic/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SO301000Export(ByVal commands() As Command, ByVal filters() As Filter, ByVal topCount As Integer, ByVal includeHeaders As Boolean, ByVal breakOnError As Boolean) As <System.Xml.Serialization.XmlArrayAttribute("ExportResult"), System.Xml.Serialization.XmlArrayItemAttribute("ArrayOfString"), System.Xml.Serialization.XmlArrayItemAttribute(NestingLevel:=1)> String()()
            ' This uses the same argument layout as GI009999Export. topCount goes out as a plain
            ' Integer with no check, so a value of 0 or below is left for the service to
            ' interpret.
            Dim results() As Object = Me.Invoke("SO301000Export", New Object() {commands, filters, topCount, includeHeaders, breakOnError})
            ' The String()() cast matches because the return attributes already shape the reply as
            ' nested string arrays.
            Return CType(results(0),String()())
        End Function

        '''<remarks/>
        Public Overloads Sub SO301000ExportAsync(ByVal commands() As Command, ByVal filters() As Filter, ByVal topCount As Integer, ByVal includeHeaders As Boolean, ByVal breakOnError As Boolean)
            ' This overload supplies Nothing as userState and otherwise passes all five export
            ' arguments through unchanged.
            Me.SO301000ExportAsync(commands, filters, topCount, includeHeaders, breakOnError, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub SO301000ExportAsync(ByVal commands() As Command, ByVal filters() As Filter, ByVal topCount As Integer, ByVal includeHeaders As Boolean, ByVal breakOnError As Boolean, ByVal userState As Object)
            If (Me.SO301000ExportOperationCompleted Is Nothing) Then
                Me.SO301000ExportOperationCompleted = AddressOf Me.OnSO301000ExportOperationCompleted
            End If
            ' The argument array has five elements, in the same order as the synchronous
            ' SO301000Export signature.
            Me.InvokeAsync("SO301000Export", New Object() {commands, filters, topCount, includeHeaders, breakOnError}, Me.SO301000ExportOperationCompleted, userState)
        End Sub

        Private Sub OnSO301000ExportOperationCompleted(ByVal arg As Object)
            If (Not (Me.SO301000ExportCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The exported arrays reach subscribers through SO301000ExportCompletedEventArgs,
                ' together with Error, Cancelled and UserState.
                RaiseEvent SO301000ExportCompleted(Me, New SO301000ExportCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.acumatica.com/generic/SO301000/Submit", RequestNamespace:="http://www.acumatica.com/generic/", ResponseNamespace:="http://www.acumatica.com/generic/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SO301000Submit(ByVal commands() As Command) As <System.Xml.Serialization.XmlArrayAttribute("SubmitResult"), System.Xml.Serialization.XmlArrayItemAttribute("Content")> SO301000Content()
            ' Submit returns an array of the same SO301000Content type that GetSchema returns as a
            ' single object, with one entry per Content element in SubmitResult; two Content
            ' elements give an array of length 2.
            Dim results() As Object = Me.Invoke("SO301000Submit", New Object() {commands})
            Return CType(results(0),SO301000Content())
        End Function

        '''<remarks/>
        Public Overloads Sub SO301000SubmitAsync(ByVal commands() As Command)
            Me.SO301000SubmitAsync(commands, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub SO301000SubmitAsync(ByVal commands() As Command, ByVal userState As Object)
            If (Me.SO301000SubmitOperationCompleted Is Nothing) Then
                Me.SO301000SubmitOperationCompleted = AddressOf Me.OnSO301000SubmitOperationCompleted
            End If
            ' The commands array is the only argument and is wrapped in a one-element object
            ' array.
            Me.InvokeAsync("SO301000Submit", New Object() {commands}, Me.SO301000SubmitOperationCompleted, userState)
        End Sub

        Private Sub OnSO301000SubmitOperationCompleted(ByVal arg As Object)
            ' A submit that completes with no handler attached loses both the returned content and
            ' any exception in Error.
            If (Not (Me.SO301000SubmitCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Element 0 of invokeArgs.Results matches the SO301000Content array that the
                ' synchronous SO301000Submit returns.
                RaiseEvent SO301000SubmitCompleted(Me, New SO301000SubmitCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.acumatica.com/generic/SO303000/Clear", RequestNamespace:="http://www.acumatica.com/generic/", ResponseNamespace:="http://www.acumatica.com/generic/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub SO303000Clear()
            ' SO303000Clear follows the pattern of SO301000Clear but carries its own SOAPAction.
            ' The two screens keep fully separate methods, callback fields and events.
            Me.Invoke("SO303000Clear", New Object(-1) {})
        End Sub

        '''<remarks/>
        Public Overloads Sub SO303000ClearAsync()
            Me.SO303000ClearAsync(Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub SO303000ClearAsync(ByVal userState As Object)
            If (Me.SO303000ClearOperationCompleted Is Nothing) Then
                Me.SO303000ClearOperationCompleted = AddressOf Me.OnSO303000ClearOperationCompleted
            End If
            ' This sends an empty argument array with the SO303000Clear callback. The name string
            ' must match the synchronous method above.
            Me.InvokeAsync("SO303000Clear", New Object(-1) {}, Me.SO303000ClearOperationCompleted, userState)
        End Sub

        Private Sub OnSO303000ClearOperationCompleted(ByVal arg As Object)
            If (Not (Me.SO303000ClearCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Only the completion fields are reported, because Clear returns nothing.
                RaiseEvent SO303000ClearCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.acumatica.com/generic/SO303000/GetProcessStatus", RequestNamespace:="http://www.acumatica.com/generic/", ResponseNamespace:="http://www.acumatica.com/generic/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SO303000GetProcessStatus() As <System.Xml.Serialization.XmlElementAttribute("GetProcessStatusResult")> ProcessResult
            Dim results() As Object = Me.Invoke("SO303000GetProcessStatus", New Object(-1) {})
            ' This uses the same single-element ProcessResult mapping as the SO301000 status call,
            ' so both screens share the ProcessResult type.
            Return CType(results(0),ProcessResult)
        End Function

        '''<remarks/>
        Public Overloads Sub SO303000GetProcessStatusAsync()
            Me.SO303000GetProcessStatusAsync(Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub SO303000GetProcessStatusAsync(ByVal userState As Object)
            If (Me.SO303000GetProcessStatusOperationCompleted Is Nothing) Then
                Me.SO303000GetProcessStatusOperationCompleted = AddressOf Me.OnSO303000GetProcessStatusOperationCompleted
            End If
            ' The argument-free status request is sent with the callback that leads to
            ' SO303000GetProcessStatusCompleted.
            Me.InvokeAsync("SO303000GetProcessStatus", New Object(-1) {}, Me.SO303000GetProcessStatusOperationCompleted, userState)
        End Sub

        Private Sub OnSO303000GetProcessStatusOperationCompleted(ByVal arg As Object)
            If (Not (Me.SO303000GetProcessStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Element 0 of invokeArgs.Results is the ProcessResult for this screen's status
                ' request.
                RaiseEvent SO303000GetProcessStatusCompleted(Me, New SO303000GetProcessStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.acumatica.com/generic/SO303000/GetSchema", RequestNamespace:="http://www.acumatica.com/generic/", ResponseNamespace:="http://www.acumatica.com/generic/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SO303000GetSchema() As <System.Xml.Serialization.XmlElementAttribute("GetSchemaResult")> SO303000Content
            Dim results() As Object = Me.Invoke("SO303000GetSchema", New Object(-1) {})
            ' This returns SO303000Content, a different type from SO301000Content, so a schema
            ' from one screen cannot be passed to the other screen's SetSchema.
            Return CType(results(0),SO303000Content)
        End Function

        '''<remarks/>
        Public Overloads Sub SO303000GetSchemaAsync()
            Me.SO303000GetSchemaAsync(Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub SO303000GetSchemaAsync(ByVal userState As Object)
            If (Me.SO303000GetSchemaOperationCompleted Is Nothing) Then
                Me.SO303000GetSchemaOperationCompleted = AddressOf Me.OnSO303000GetSchemaOperationCompleted
            End If
            ' This is an empty argument array, like SO303000Clear.
            Me.InvokeAsync("SO303000GetSchema", New Object(-1) {}, Me.SO303000GetSchemaOperationCompleted, userState)
        End Sub

        Private Sub OnSO303000GetSchemaOperationCompleted(ByVal arg As Object)
            If (Not (Me.SO303000GetSchemaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Element 0 of invokeArgs.Results holds the SO303000Content that the synchronous
                ' SO303000GetSchema would return.
                RaiseEvent SO303000GetSchemaCompleted(Me, New SO303000GetSchemaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.acumatica.com/generic/SO303000/SetSchema", RequestNamespace:="http://www.acumatica.com/generic/", ResponseNamespace:="http://www.acumatica.com/generic/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub SO303000SetSchema(ByVal schema As SO303000Content)
            ' Sends the SO303000Content schema as the single argument; no value comes back, and a
            ' fault is thrown by Invoke.
            Me.Invoke("SO303000SetSchema", New Object() {schema})
        End Sub

        '''<remarks/>
        Public Overloads Sub SO303000SetSchemaAsync(ByVal schema As SO303000Content)
            Me.SO303000SetSchemaAsync(schema, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub SO303000SetSchemaAsync(ByVal schema As SO303000Content, ByVal userState As Object)
            If (Me.SO303000SetSchemaOperationCompleted Is Nothing) Then
                Me.SO303000SetSchemaOperationCompleted = AddressOf Me.OnSO303000SetSchemaOperationCompleted
            End If
            ' The schema is the only argument element, matching the synchronous SO303000SetSchema.
            Me.InvokeAsync("SO303000SetSchema", New Object() {schema}, Me.SO303000SetSchemaOperationCompleted, userState)
        End Sub

        Private Sub OnSO303000SetSchemaOperationCompleted(ByVal arg As Object)
            If (Not (Me.SO303000SetSchemaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' SetSchema completion carries no result, only Error, Cancelled and UserState.
                RaiseEvent SO303000SetSchemaCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.acumatica.com/generic/SO303000/Import", RequestNamespace:="http://www.acumatica.com/generic/", ResponseNamespace:="http://www.acumatica.com/generic/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SO303000Import(ByVal commands() As Command, ByVal filters() As Filter, <System.Xml.Serialization.XmlArrayItemAttribute("ArrayOfString"), System.Xml.Serialization.XmlArrayItemAttribute(NestingLevel:=1)> ByVal data()() As String, ByVal includedHeaders As Boolean, ByVal breakOnError As Boolean, ByVal breakOnIncorrectTarget As Boolean) As <System.Xml.Serialization.XmlArrayAttribute("ImportResult"), System.Xml.Serialization.XmlArrayItemAttribute("ImportResult")> SO303000ImportResult()
            ' This uses the same six-argument layout as SO301000Import, including the
            ' ArrayOfString mapping for data and the includedHeaders element name.
            Dim results() As Object = Me.Invoke("SO303000Import", New Object() {commands, filters, data, includedHeaders, breakOnError, breakOnIncorrectTarget})
            ' Each ImportResult item element becomes one SO303000ImportResult.
            Return CType(results(0),SO303000ImportResult())
        End Function

        '''<remarks/>
        Public Overloads Sub SO303000ImportAsync(ByVal commands() As Command, ByVal filters() As Filter, ByVal data()() As String, ByVal includedHeaders As Boolean, ByVal breakOnError As Boolean, ByVal breakOnIncorrectTarget As Boolean)
            Me.SO303000ImportAsync(commands, filters, data, includedHeaders, breakOnError, breakOnIncorrectTarget, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub SO303000ImportAsync(ByVal commands() As Command, ByVal filters() As Filter, ByVal data()() As String, ByVal includedHeaders As Boolean, ByVal breakOnError As Boolean, ByVal breakOnIncorrectTarget As Boolean, ByVal userState As Object)
            If (Me.SO303000ImportOperationCompleted Is Nothing) Then
                Me.SO303000ImportOperationCompleted = AddressOf Me.OnSO303000ImportOperationCompleted
            End If
            ' The argument order must stay identical to the synchronous SO303000Import, whose
            ' attributes drive serialization of this call.
            Me.InvokeAsync("SO303000Import", New Object() {commands, filters, data, includedHeaders, breakOnError, breakOnIncorrectTarget}, Me.SO303000ImportOperationCompleted, userState)
        End Sub

        Private Sub OnSO303000ImportOperationCompleted(ByVal arg As Object)
            If (Not (Me.SO303000ImportCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Element 0 of invokeArgs.Results carries the SO303000ImportResult array for
                ' subscribers.
                RaiseEvent SO303000ImportCompleted(Me, New SO303000ImportCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.acumatica.com/generic/SO303000/Export", RequestNamespace:="http://www.acumatica.com/generic/", ResponseNamespace:="http://www.acumatica.com/generic/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SO303000Export(ByVal commands() As Command, ByVal filters() As Filter, ByVal topCount As Integer, ByVal includeHeaders As Boolean, ByVal breakOnError As Boolean) As <System.Xml.Serialization.XmlArrayAttribute("ExportResult"), System.Xml.Serialization.XmlArrayItemAttribute("ArrayOfString"), System.Xml.Serialization.XmlArrayItemAttribute(NestingLevel:=1)> String()()
            Dim results() As Object = Me.Invoke("SO303000Export", New Object() {commands, filters, topCount, includeHeaders, breakOnError})
            ' The reply maps to nested string arrays under the same ExportResult and ArrayOfString
            ' rules as the other exports.
            Return CType(results(0),String()())
        End Function

        '''<remarks/>
        Public Overloads Sub SO303000ExportAsync(ByVal commands() As Command, ByVal filters() As Filter, ByVal topCount As Integer, ByVal includeHeaders As Boolean, ByVal breakOnError As Boolean)
            Me.SO303000ExportAsync(commands, filters, topCount, includeHeaders, breakOnError, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub SO303000ExportAsync(ByVal commands() As Command, ByVal filters() As Filter, ByVal topCount As Integer, ByVal includeHeaders As Boolean, ByVal breakOnError As Boolean, ByVal userState As Object)
            If (Me.SO303000ExportOperationCompleted Is Nothing) Then
                Me.SO303000ExportOperationCompleted = AddressOf Me.OnSO303000ExportOperationCompleted
            End If
            ' The five export arguments go out in the synchronous method's order, with the
            ' SO303000Export callback attached.
            Me.InvokeAsync("SO303000Export", New Object() {commands, filters, topCount, includeHeaders, breakOnError}, Me.SO303000ExportOperationCompleted, userState)
        End Sub

        Private Sub OnSO303000ExportOperationCompleted(ByVal arg As Object)
            If (Not (Me.SO303000ExportCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The exported arrays, together with Error, Cancelled and UserState, are handed to
                ' SO303000ExportCompletedEventArgs.
                RaiseEvent SO303000ExportCompleted(Me, New SO303000ExportCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.acumatica.com/generic/SO303000/Submit", RequestNamespace:="http://www.acumatica.com/generic/", ResponseNamespace:="http://www.acumatica.com/generic/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SO303000Submit(ByVal commands() As Command) As <System.Xml.Serialization.XmlArrayAttribute("SubmitResult"), System.Xml.Serialization.XmlArrayItemAttribute("Content")> SO303000Content()
            Dim results() As Object = Me.Invoke("SO303000Submit", New Object() {commands})
            ' The result items are SO303000Content, the same type that GetSchema returns for this
            ' screen.
            Return CType(results(0),SO303000Content())
        End Function

        '''<remarks/>
        Public Overloads Sub SO303000SubmitAsync(ByVal commands() As Command)
            ' This overload leaves UserState as Nothing for the completion event.
            Me.SO303000SubmitAsync(commands, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub SO303000SubmitAsync(ByVal commands() As Command, ByVal userState As Object)
            If (Me.SO303000SubmitOperationCompleted Is Nothing) Then
                Me.SO303000SubmitOperationCompleted = AddressOf Me.OnSO303000SubmitOperationCompleted
            End If
            ' This sends the same one-element argument array as SO303000Submit, and the outcome
            ' arrives only through the stored callback.
            Me.InvokeAsync("SO303000Submit", New Object() {commands}, Me.SO303000SubmitOperationCompleted, userState)
        End Sub

    End Class

End Namespace
