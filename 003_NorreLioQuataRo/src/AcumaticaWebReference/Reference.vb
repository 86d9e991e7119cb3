Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Web.Services.Description
Imports System.Xml.Serialization

Namespace AcumaticaWebReference
    
    Partial Public Class Screen
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callback for the asynchronous submit. The argument is cast to
        ''' InvokeCompletedEventArgs without a type check, so any other object passed here throws
        ''' InvalidCastException. Results, Error, Cancelled and UserState are passed on unchanged,
        ''' so a handler must check Error and Cancelled before it reads the results.
        ''' </summary>
        Private Sub OnSO303000SubmitOperationCompleted(ByVal arg As Object)
            ' With no handler attached the completion is dropped quietly. No event args are built
            ' and nothing is raised.
            If (Not (Me.SO303000SubmitCompletedEvent) Is Nothing) Then
                ' The cast runs only after a subscriber is found, so with no handler attached an
                ' argument of the wrong type goes unnoticed. SO303000SubmitCompletedEvent is the
                ' hidden delegate field VB builds for the SO303000SubmitCompleted event. It is
                ' Nothing until the first AddHandler and becomes Nothing again after the last
                ' RemoveHandler.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A new event args object is built for every completion, and the sender is Me, so
                ' a handler shared by several Screen instances can tell which client finished.
                ' Handlers run on the thread that invoked this callback, one after another in the
                ' order they were attached. An exception from one handler stops the rest and
                ' leaves this method.
                RaiseEvent SO303000SubmitCompleted(Me, New SO303000SubmitCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The base CancelAsync is protected, so this makes it public on Screen. The request is
        ''' handed to the base class, which cancels the pending asynchronous call that was started
        ''' with the same userState.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Shadows hides the base member by name instead of overriding it, so a call through a
            ' Screen-typed reference binds here. Nothing is done besides forwarding, so all
            ' bookkeeping of pending calls stays in the base class.
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing returns false here, before the Uri constructor runs, because that
            ' constructor throws ArgumentNullException on Nothing.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                ' Both an unset URL and an empty one give false without any parsing, so a missing
                ' address counts as not local rather than as an error.
                Return false
            End If
            ' A relative or malformed URL throws UriFormatException here instead of returning
            ' false.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                ' The compare is ordinal and ignores case, so "LOCALHOST" and "LocalHost" match.
                ' No name resolution takes place, so an alias or address that points at this
                ' machine does not match.
                Return true
            End If
            ' Every other absolute URL ends here: a remote host, a loopback address written as
            ' digits, or localhost on a port below 1024.
            Return false
        End Function
    End Class
    
    
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(Parameter)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(DeleteRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(NewRow)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RowNumber)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(Answer)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(Field)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(Attachment)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(Value)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(Action)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(Key)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(EveryValue)),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Partial Public Class Command
        
        ''' <summary>
        ''' Base of the command hierarchy. The XmlInclude list on this class lets XmlSerializer
        ''' write and read the listed derived types wherever a Command is declared. An instance of a
        ''' subclass missing from that list makes serialization throw InvalidOperationException.
        ''' </summary>
        Private fieldNameField As String
        
        ''' <summary>
        ''' Like FieldName, a Nothing here is left out of the serialized command, because
        ''' XmlSerializer skips reference members that hold Nothing.
        ''' </summary>
        Private objectNameField As String
        
        ''' <summary>
        ''' Every command carries its payload as text. Numbers, dates and flags have to be turned
        ''' into strings before they are stored here and parsed again when read back.
        ''' </summary>
        Private valueField As String
        
        ''' <summary>
        ''' This initializer must stay equal to the DefaultValue on Commit. XmlSerializer leaves the
        ''' element out when the value equals the default, so a message without the element reads
        ''' back as false only while the two agree.
        ''' </summary>
        Private commitField As Boolean = false
        
        ''' <summary>
        ''' A Boolean field with no initializer would already be False. The explicit False keeps it
        ''' visibly in step with DefaultValue(false) on IgnoreError.
        ''' </summary>
        Private ignoreErrorField As Boolean = false
        
        ''' <summary>
        ''' Commands can chain through LinkedCommand, and the serializer writes the whole chain
        ''' nested inside this element. A chain that loops back on itself makes XmlSerializer throw
        ''' when it detects the circular reference.
        ''' </summary>
        Private linkedCommandField As Command
        
        ''' <summary>
        ''' Written as a nested element only when set. A Nothing descriptor is left out like the
        ''' other reference members.
        ''' </summary>
        Private descriptorField As ElementDescriptor
        
        ''' <summary>
        ''' A name left as Nothing is left out of the XML rather than sent as an empty element.
        ''' </summary>
        Public Property FieldName() As String
            Get
                ' The accessors in this class only read and store their backing fields, with no
                ' validation. Any string, including an empty one, is kept and later serialized as
                ' it is.
                Return Me.fieldNameField
            End Get
            Set
                Me.fieldNameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Uses the same plain store and the same rule of leaving out Nothing as FieldName.
        ''' </summary>
        Public Property ObjectName() As String
            Get
                Return Me.objectNameField
            End Get
            Set
                Me.objectNameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Inside this setter, value is the implicit setter argument, not this property or the
        ''' Value class. VB names are not case-sensitive, and the parameter takes precedence.
        ''' </summary>
        Public Property Value() As String
            Get
                ' Returns whatever was last stored. On a command read from a response this is the
                ' text the serializer found, or Nothing when the element was absent.
                Return Me.valueField
            End Get
            Set
                Me.valueField = value
            End Set
        End Property
        
        ''' <summary>
        ''' When Commit is false the element is left out of the request, so only true is actually
        ''' sent.
        ''' </summary>
        <System.ComponentModel.DefaultValueAttribute(false)>  _
        Public Property Commit() As Boolean
            Get
                ' Reads False both when it was never set and when a received message had no Commit
                ' element. The two cases cannot be told apart.
                Return Me.commitField
            End Get
            Set
                ' Only once True is stored here does the serializer write a Commit element for
                ' this command.
                Me.commitField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Follows the same rule as Commit. False is never written, so the field initializer and
        ''' this default must match.
        ''' </summary>
        <System.ComponentModel.DefaultValueAttribute(false)>  _
        Public Property IgnoreError() As Boolean
            Get
                ' A received message without an IgnoreError element leaves the field at the False
                ' of its initializer.
                Return Me.ignoreErrorField
            End Get
            Set
                ' Storing True is the only way to make IgnoreError appear in the outgoing XML.
                Me.ignoreErrorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The setter stores the reference, not a copy, so later changes to the linked command
        ''' still show up when this one is serialized. A command object linked from two places is
        ''' written out twice, once at each place.
        ''' </summary>
        Public Property LinkedCommand() As Command
            Get
                ' Serialization follows the links until it reaches a command whose LinkedCommand
                ' is Nothing, so storing Nothing here ends the chain.
                Return Me.linkedCommandField
            End Get
            Set
                Me.linkedCommandField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Holds a reference like LinkedCommand, so changes made to the descriptor after it is
        ''' assigned are seen when the command is written.
        ''' </summary>
        Public Property Descriptor() As ElementDescriptor
            Get
                Return Me.descriptorField
            End Get
            Set
                Me.descriptorField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Partial Public Class SO303000ImportResult
        
        ''' <summary>
        ''' Result for one imported record. Processed has no DefaultValue, so it is always written,
        ''' false included.
        ''' </summary>
        Private processedField As Boolean
        
        ''' <summary>
        ''' Keeps the error text exactly as received. A response without an error element leaves
        ''' Nothing here, so a check for only an empty string misses that case.
        ''' </summary>
        Private errorField As String
        
        Private keysField As SO303000PrimaryKey
        
        ''' <summary>
        ''' The field has no initializer, so a response that lacks the Processed element still reads
        ''' back as False, the Boolean default.
        ''' </summary>
        Public Property Processed() As Boolean
            Get
                Return Me.processedField
            End Get
            Set
                Me.processedField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The brackets are needed because Error is a VB keyword. Callers may write result.Error or
        ''' result.[Error].
        ''' </summary>
        Public Property [Error]() As String
            Get
                ' Error and Processed are separate members that are read independently. Having one
                ' set does not change the other.
                Return Me.errorField
            End Get
            Set
                Me.errorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Identifies the record this result belongs to. It is Nothing when the response carries no
        ''' key element.
        ''' </summary>
        Public Property Keys() As SO303000PrimaryKey
            Get
                ' The key parts are Value objects, so a result can report per-part detail through
                ' Keys.Type.Message or Keys.ReferenceNbr.IsError alongside Error.
                Return Me.keysField
            End Get
            Set
                Me.keysField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Partial Public Class SO303000PrimaryKey
        
        ''' <summary>
        ''' Both key parts are Value instances. Each one can carry its own Message and IsError flag
        ''' besides the key text.
        ''' </summary>
        Private typeField As Value
        
        ''' <summary>
        ''' ReferenceNbr is typed Value, not Field, so a key read back offers Message and IsError
        ''' directly, without a cast.
        ''' </summary>
        Private referenceNbrField As Value
        
        ''' <summary>
        ''' Bracketed because Type is a VB keyword.
        ''' </summary>
        Public Property [Type]() As Value
            Get
                ' Returns Nothing until a Value is assigned or read in, so code that reads
                ' Type.Value needs a Nothing check first.
                Return Me.typeField
            End Get
            Set
                Me.typeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Type and this member are the only two members of the key. If one is Nothing, the key is
        ''' serialized with just the other.
        ''' </summary>
        Public Property ReferenceNbr() As Value
            Get
                Return Me.referenceNbrField
            End Get
            Set
                Me.referenceNbrField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Partial Public Class Value
        Inherits Field
        
        ''' <summary>
        ''' A Field that also carries a message and an error flag. Command and Field both list this
        ''' class with XmlInclude, so it can stand wherever either base type is declared. The
        ''' serializer then marks the element with an xsi:type attribute.
        ''' </summary>
        Private messageField As String
        
        ''' <summary>
        ''' Kept equal to the DefaultValue on IsError. False is never written, and a missing element
        ''' reads back as false.
        ''' </summary>
        Private isErrorField As Boolean = false
        
        ''' <summary>
        ''' Message sits beside the inherited Value string. Both are plain strings, and either can
        ''' be Nothing without affecting the other.
        ''' </summary>
        Public Property Message() As String
            Get
                Return Me.messageField
            End Get
            Set
                Me.messageField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Follows the DefaultValue rule used by Commit on Command: IsError appears in the XML only
        ''' when it is True.
        ''' </summary>
        <System.ComponentModel.DefaultValueAttribute(false)>  _
        Public Property IsError() As Boolean
            Get
                ' A Value read from a response with no IsError element reports False, which looks
                ' the same as an explicit false.
                Return Me.isErrorField
            End Get
            Set
                Me.isErrorField = value
            End Set
        End Property
    End Class
    
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(Attachment)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(Value)),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Partial Public Class Field
        Inherits Command
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Partial Public Class SO303000PaymentInformationCreditCardProcessingInfoServiceCommands
        
        ''' <summary>
        ''' Each slot holds at most one service command of its kind. A slot left as Nothing is not
        ''' serialized, so only the commands actually set reach the server.
        ''' </summary>
        Private keyTranNbrField As Key
        
        ''' <summary>
        ''' Every slot in this class holds a single object. A second assignment replaces the first,
        ''' because nothing here queues several commands of one kind.
        ''' </summary>
        Private newRowField As NewRow
        
        ''' <summary>
        ''' Used together with NewRow or DeleteRow to address a single detail row. It is left
        ''' Nothing when no row is being targeted.
        ''' </summary>
        Private rowNumberField As RowNumber
        
        ''' <summary>
        ''' The class does not stop DeleteRow and NewRow from both being set, so whatever
        ''' combination is set is serialized together.
        ''' </summary>
        Private deleteRowField As DeleteRow
        
        ''' <summary>
        ''' Like the other slots, DialogAnswer is written only when it is not Nothing.
        ''' </summary>
        Private dialogAnswerField As Answer
        
        ''' <summary>
        ''' KeyTranNbr is typed Key, while TranNbr on the record is typed Field. They are separate
        ''' objects, and setting one does not fill the other.
        ''' </summary>
        Public Property KeyTranNbr() As Key
            Get
                Return Me.keyTranNbrField
            End Get
            Set
                Me.keyTranNbrField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The property shares its name with its type. VB resolves NewRow as the type in the As
        ''' clause and as the member in Me.NewRow.
        ''' </summary>
        Public Property NewRow() As NewRow
            Get
                Return Me.newRowField
            End Get
            Set
                Me.newRowField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Has the same name as its type, RowNumber, just as NewRow does.
        ''' </summary>
        Public Property RowNumber() As RowNumber
            Get
                Return Me.rowNumberField
            End Get
            Set
                Me.rowNumberField = value
            End Set
        End Property
        
        Public Property DeleteRow() As DeleteRow
            Get
                Return Me.deleteRowField
            End Get
            Set
                Me.deleteRowField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The property is named DialogAnswer while its type is Answer, so the element name follows
        ''' the property, not the type.
        ''' </summary>
        Public Property DialogAnswer() As Answer
            Get
                Return Me.dialogAnswerField
            End Get
            Set
                Me.dialogAnswerField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Partial Public Class SO303000PaymentInformationCreditCardProcessingInfo
        
        ''' <summary>
        ''' Card processing record. DisplayName is a plain string. Every other member is a Field
        ''' naming one screen element, used to set a value or to read one back.
        ''' </summary>
        Private displayNameField As String
        
        ''' <summary>
        ''' Each Field member holds its own Field instance. Leaving one Nothing leaves that element
        ''' out, so a request can carry only the elements it needs.
        ''' </summary>
        Private tranNbrField As Field
        
        Private procCenterField As Field
        
        Private tranTypeField As Field
        
        Private tranStatusField As Field
        
        Private tranAmountField As Field
        
        Private referencedTranNbrField As Field
        
        Private procCenterTranNbrField As Field
        
        Private procCenterAuthNbrField As Field
        
        ''' <summary>
        ''' The backing field starts with a lowercase p, but XmlSerializer builds element names from
        ''' public members, so the element follows the property name PCResponseReason.
        ''' </summary>
        Private pCResponseReasonField As Field
        
        Private tranTimeField As Field
        
        Private procStatusField As Field
        
        ''' <summary>
        ''' The backing field starts with a lowercase c, but serialization uses the public property
        ''' name CVVVerification.
        ''' </summary>
        Private cVVVerificationField As Field
        
        Private errorSourceField As Field
        
        Private errorTextField As Field
        
        ''' <summary>
        ''' Row-level commands for this record. When it is Nothing, no service command is sent with
        ''' the record.
        ''' </summary>
        Private serviceCommandsField As SO303000PaymentInformationCreditCardProcessingInfoServiceCommands
        
        ''' <summary>
        ''' DisplayName is the only plain String member here. It carries no Commit, IgnoreError or
        ''' LinkedCommand and cannot be chained the way the Field members can.
        ''' </summary>
        Public Property DisplayName() As String
            Get
                Return Me.displayNameField
            End Get
            Set
                Me.displayNameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' An instance of Value, which inherits Field, can also be stored here. The serializer then
        ''' tags the element with its real type.
        ''' </summary>
        Public Property TranNbr() As Field
            Get
                Return Me.tranNbrField
            End Get
            Set
                Me.tranNbrField = value
            End Set
        End Property
        
        Public Property ProcCenter() As Field
            Get
                Return Me.procCenterField
            End Get
            Set
                Me.procCenterField = value
            End Set
        End Property
        
        Public Property TranType() As Field
            Get
                Return Me.tranTypeField
            End Get
            Set
                Me.tranTypeField = value
            End Set
        End Property
        
        Public Property TranStatus() As Field
            Get
                Return Me.tranStatusField
            End Get
            Set
                Me.tranStatusField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The amount travels as text in Value. Nothing in this class formats or checks it, so the
        ''' string stored is the string sent.
        ''' </summary>
        Public Property TranAmount() As Field
            Get
                Return Me.tranAmountField
            End Get
            Set
                Me.tranAmountField = value
            End Set
        End Property
        
        Public Property ReferencedTranNbr() As Field
            Get
                Return Me.referencedTranNbrField
            End Get
            Set
                Me.referencedTranNbrField = value
            End Set
        End Property
        
        Public Property ProcCenterTranNbr() As Field
            Get
                Return Me.procCenterTranNbrField
            End Get
            Set
                Me.procCenterTranNbrField = value
            End Set
        End Property
        
        Public Property ProcCenterAuthNbr() As Field
            Get
                Return Me.procCenterAuthNbrField
            End Get
            Set
                Me.procCenterAuthNbrField = value
            End Set
        End Property
        
        Public Property PCResponseReason() As Field
            Get
                Return Me.pCResponseReasonField
            End Get
            Set
                Me.pCResponseReasonField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Like the amounts, the time is stored as a string inside the Field. Nothing here parses
        ''' or checks it.
        ''' </summary>
        Public Property TranTime() As Field
            Get
                Return Me.tranTimeField
            End Get
            Set
                Me.tranTimeField = value
            End Set
        End Property
        
        Public Property ProcStatus() As Field
            Get
                Return Me.procStatusField
            End Get
            Set
                Me.procStatusField = value
            End Set
        End Property
        
        Public Property CVVVerification() As Field
            Get
                Return Me.cVVVerificationField
            End Get
            Set
                Me.cVVVerificationField = value
            End Set
        End Property
        
        ''' <summary>
        ''' ErrorSource and ErrorText are Fields like the rest, separate from the Message and
        ''' IsError that a Value carries. A Value stored here would carry both.
        ''' </summary>
        Public Property ErrorSource() As Field
            Get
                Return Me.errorSourceField
            End Get
            Set
                Me.errorSourceField = value
            End Set
        End Property
        
        Public Property ErrorText() As Field
            Get
                Return Me.errorTextField
            End Get
            Set
                Me.errorTextField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Setting this to Nothing sends the record with no row commands, while the Field members
        ''' are still written.
        ''' </summary>
        Public Property ServiceCommands() As SO303000PaymentInformationCreditCardProcessingInfoServiceCommands
            Get
                Return Me.serviceCommandsField
            End Get
            Set
                Me.serviceCommandsField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Partial Public Class SO303000FreightDetailsServiceCommands
        
        ''' <summary>
        ''' Unlike the card processing commands, this set also has an Attachment slot, so files can
        ''' be attached to freight records.
        ''' </summary>
        Private keyShipmentNbrField As Key
        
        ''' <summary>
        ''' Same pattern as the card processing commands. Each slot is sent only when set, and a new
        ''' assignment replaces the old object.
        ''' </summary>
        Private newRowField As NewRow
        
        Private rowNumberField As RowNumber
        
        Private deleteRowField As DeleteRow
        
        Private dialogAnswerField As Answer
        
        ''' <summary>
        ''' The card processing commands have no slot of this type, so a freight command set is not
        ''' interchangeable with a card one.
        ''' </summary>
        Private attachmentField As Attachment
        
        ''' <summary>
        ''' Typed Key, separate from the Field in ShipmentNbr on the record. Setting one does not
        ''' fill the other.
        ''' </summary>
        Public Property KeyShipmentNbr() As Key
            Get
                Return Me.keyShipmentNbrField
            End Get
            Set
                Me.keyShipmentNbrField = value
            End Set
        End Property
        
        Public Property NewRow() As NewRow
            Get
                Return Me.newRowField
            End Get
            Set
                Me.newRowField = value
            End Set
        End Property
        
        Public Property RowNumber() As RowNumber
            Get
                Return Me.rowNumberField
            End Get
            Set
                Me.rowNumberField = value
            End Set
        End Property
        
        Public Property DeleteRow() As DeleteRow
            Get
                Return Me.deleteRowField
            End Get
            Set
                Me.deleteRowField = value
            End Set
        End Property
        
        Public Property DialogAnswer() As Answer
            Get
                Return Me.dialogAnswerField
            End Get
            Set
                Me.dialogAnswerField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The property has the same name as its type, as NewRow and RowNumber do. Inside the
        ''' class, Attachment refers to the property.
        ''' </summary>
        Public Property Attachment() As Attachment
            Get
                Return Me.attachmentField
            End Get
            Set
                Me.attachmentField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Partial Public Class SO303000FreightDetails
        
        ''' <summary>
        ''' Freight record. Weight, volume and the freight amounts are Fields, so their values
        ''' travel as strings in Command.Value rather than as numbers.
        ''' </summary>
        Private displayNameField As String
        
        ''' <summary>
        ''' Every member after DisplayName is a Field, so each one can carry its own Commit,
        ''' IgnoreError and LinkedCommand.
        ''' </summary>
        Private shipmentNbrField As Field
        
        Private shippingTermsField As Field
        
        Private shippingZoneIDField As Field
        
        Private shipViaField As Field
        
        Private weightField As Field
        
        Private volumeField As Field
        
        Private lineTotalField As Field
        
        Private freightCostField As Field
        
        Private freightAmtField As Field
        
        Private premiumFreightAmtField As Field
        
        Private totalFreightAmtField As Field
        
        Private accountField As Field
        
        Private descriptionField As Field
        
        ''' <summary>
        ''' The backing field needs no brackets. Only the public name Sub clashes with the keyword.
        ''' </summary>
        Private subField As Field
        
        Private projectTaskField As Field
        
        Private taxCategoryField As Field
        
        ''' <summary>
        ''' Holds a Field like the others, so the note is plain text in Value.
        ''' </summary>
        Private noteTextField As Field
        
        ''' <summary>
        ''' Row-level commands for freight. The key here is the shipment number, matching
        ''' ShipmentNbr above.
        ''' </summary>
        Private serviceCommandsField As SO303000FreightDetailsServiceCommands
        
        Public Property DisplayName() As String
            Get
                Return Me.displayNameField
            End Get
            Set
                Me.displayNameField = value
            End Set
        End Property
        
        Public Property ShipmentNbr() As Field
            Get
                Return Me.shipmentNbrField
            End Get
            Set
                Me.shipmentNbrField = value
            End Set
        End Property
        
        Public Property ShippingTerms() As Field
            Get
                Return Me.shippingTermsField
            End Get
            Set
                Me.shippingTermsField = value
            End Set
        End Property
        
        Public Property ShippingZoneID() As Field
            Get
                Return Me.shippingZoneIDField
            End Get
            Set
                Me.shippingZoneIDField = value
            End Set
        End Property
        
        Public Property ShipVia() As Field
            Get
                Return Me.shipViaField
            End Get
            Set
                Me.shipViaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Weight and Volume are strings inside their Fields. No unit or number format is enforced
        ''' by this class.
        ''' </summary>
        Public Property Weight() As Field
            Get
                Return Me.weightField
            End Get
            Set
                Me.weightField = value
            End Set
        End Property
        
        Public Property Volume() As Field
            Get
                Return Me.volumeField
            End Get
            Set
                Me.volumeField = value
            End Set
        End Property
        
        Public Property LineTotal() As Field
            Get
                Return Me.lineTotalField
            End Get
            Set
                Me.lineTotalField = value
            End Set
        End Property
        
        ''' <summary>
        ''' FreightCost, FreightAmt, PremiumFreightAmt and TotalFreightAmt are independent Fields.
        ''' Nothing in this class adds the parts to fill the total.
        ''' </summary>
        Public Property FreightCost() As Field
            Get
                Return Me.freightCostField
            End Get
            Set
                Me.freightCostField = value
            End Set
        End Property
        
        Public Property FreightAmt() As Field
            Get
                Return Me.freightAmtField
            End Get
            Set
                Me.freightAmtField = value
            End Set
        End Property
        
        Public Property PremiumFreightAmt() As Field
            Get
                Return Me.premiumFreightAmtField
            End Get
            Set
                Me.premiumFreightAmtField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Setting this total does not touch the individual freight amounts, and changing them does
        ''' not update it.
        ''' </summary>
        Public Property TotalFreightAmt() As Field
            Get
                Return Me.totalFreightAmtField
            End Get
            Set
                Me.totalFreightAmtField = value
            End Set
        End Property
        
        Public Property Account() As Field
            Get
                Return Me.accountField
            End Get
            Set
                Me.accountField = value
            End Set
        End Property
        
        Public Property Description() As Field
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Bracketed because Sub is a VB keyword.
        ''' </summary>
        Public Property [Sub]() As Field
            Get
                Return Me.subField
            End Get
            Set
                Me.subField = value
            End Set
        End Property
        
        Public Property ProjectTask() As Field
            Get
                Return Me.projectTaskField
            End Get
            Set
                Me.projectTaskField = value
            End Set
        End Property
        
        Public Property TaxCategory() As Field
            Get
                Return Me.taxCategoryField
            End Get
            Set
                Me.taxCategoryField = value
            End Set
        End Property
        
        Public Property NoteText() As Field
            Get
                Return Me.noteTextField
            End Get
            Set
                Me.noteTextField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nothing here means no freight row commands are written for this record.
        ''' </summary>
        Public Property ServiceCommands() As SO303000FreightDetailsServiceCommands
            Get
                Return Me.serviceCommandsField
            End Get
            Set
                Me.serviceCommandsField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Partial Public Class SO303000DiscountDetailsServiceCommands
        
        ''' <summary>
        ''' Discount rows are keyed by two keys, order type and order number. Both must be set to
        ''' address one row.
        ''' </summary>
        Private keyOrderTypeField As Key
        
        ''' <summary>
        ''' Each key is its own slot. Setting KeyOrderType does not copy anything into KeyOrderNbr.
        ''' </summary>
        Private keyOrderNbrField As Key
        
        ''' <summary>
        ''' NewRow, RowNumber, DeleteRow and DialogAnswer behave as in the other command sets. Each
        ''' one is written only when set.
        ''' </summary>
        Private newRowField As NewRow
        
        Private rowNumberField As RowNumber
        
        Private deleteRowField As DeleteRow
        
        Private dialogAnswerField As Answer
        
        ''' <summary>
        ''' Typed Key, apart from the OrderType Field on the record. A value put in one is not seen
        ''' in the other.
        ''' </summary>
        Public Property KeyOrderType() As Key
            Get
                Return Me.keyOrderTypeField
            End Get
            Set
                Me.keyOrderTypeField = value
            End Set
        End Property
        
        Public Property KeyOrderNbr() As Key
            Get
                Return Me.keyOrderNbrField
            End Get
            Set
                Me.keyOrderNbrField = value
            End Set
        End Property
        
        Public Property NewRow() As NewRow
            Get
                Return Me.newRowField
            End Get
            Set
                Me.newRowField = value
            End Set
        End Property
        
        Public Property RowNumber() As RowNumber
            Get
                Return Me.rowNumberField
            End Get
            Set
                Me.rowNumberField = value
            End Set
        End Property
        
        Public Property DeleteRow() As DeleteRow
            Get
                Return Me.deleteRowField
            End Get
            Set
                Me.deleteRowField = value
            End Set
        End Property
        
        Public Property DialogAnswer() As Answer
            Get
                Return Me.dialogAnswerField
            End Get
            Set
                Me.dialogAnswerField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Partial Public Class SO303000DiscountDetails
        
        ''' <summary>
        ''' Discount record. The amounts, quantities and flags are all Fields, so each one travels
        ''' as a string.
        ''' </summary>
        Private displayNameField As String
        
        ''' <summary>
        ''' SkipDiscount is a Field, so its flag is sent as text in Value, not as a Boolean.
        ''' </summary>
        Private skipDiscountField As Field
        
        Private orderTypeField As Field
        
        Private orderNbrField As Field
        
        Private discountCodeField As Field
        
        Private sequenceIDField As Field
        
        ''' <summary>
        ''' The backing field uses a plain name. Only the public property needs brackets.
        ''' </summary>
        Private typeField As Field
        
        Private manualDiscountField As Field
        
        Private discountableAmtField As Field
        
        Private discountableQtyField As Field
        
        Private discountAmtField As Field
        
        ''' <summary>
        ''' Discount and DiscountAmt are separate Fields. No code here derives one from the other.
        ''' </summary>
        Private discountField As Field
        
        Private freeItemField As Field
        
        ''' <summary>
        ''' FreeItemQty is a string inside its Field, and nothing in this class ties it to FreeItem.
        ''' </summary>
        Private freeItemQtyField As Field
        
        ''' <summary>
        ''' Commands for one discount row. Its two keys correspond to OrderType and OrderNbr above.
        ''' </summary>
        Private serviceCommandsField As SO303000DiscountDetailsServiceCommands
        
        Public Property DisplayName() As String
            Get
                Return Me.displayNameField
            End Get
            Set
                Me.displayNameField = value
            End Set
        End Property
        
        Public Property SkipDiscount() As Field
            Get
                Return Me.skipDiscountField
            End Get
            Set
                Me.skipDiscountField = value
            End Set
        End Property
        
        Public Property OrderType() As Field
            Get
                Return Me.orderTypeField
            End Get
            Set
                Me.orderTypeField = value
            End Set
        End Property
        
        Public Property OrderNbr() As Field
            Get
                Return Me.orderNbrField
            End Get
            Set
                Me.orderNbrField = value
            End Set
        End Property
        
        Public Property DiscountCode() As Field
            Get
                Return Me.discountCodeField
            End Get
            Set
                Me.discountCodeField = value
            End Set
        End Property
        
        Public Property SequenceID() As Field
            Get
                Return Me.sequenceIDField
            End Get
            Set
                Me.sequenceIDField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Bracketed because Type is a VB keyword.
        ''' </summary>
        Public Property [Type]() As Field
            Get
                Return Me.typeField
            End Get
            Set
                Me.typeField = value
            End Set
        End Property
        
        Public Property ManualDiscount() As Field
            Get
                Return Me.manualDiscountField
            End Get
            Set
                Me.manualDiscountField = value
            End Set
        End Property
        
        Public Property DiscountableAmt() As Field
            Get
                Return Me.discountableAmtField
            End Get
            Set
                Me.discountableAmtField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Quantities, like amounts, travel as text, so the caller controls their number format.
        ''' </summary>
        Public Property DiscountableQty() As Field
            Get
                Return Me.discountableQtyField
            End Get
            Set
                Me.discountableQtyField = value
            End Set
        End Property
        
        Public Property DiscountAmt() As Field
            Get
                Return Me.discountAmtField
            End Get
            Set
                Me.discountAmtField = value
            End Set
        End Property
        
        Public Property Discount() As Field
            Get
                Return Me.discountField
            End Get
            Set
                Me.discountField = value
            End Set
        End Property
        
        Public Property FreeItem() As Field
            Get
                Return Me.freeItemField
            End Get
            Set
                Me.freeItemField = value
            End Set
        End Property
        
        Public Property FreeItemQty() As Field
            Get
                Return Me.freeItemQtyField
            End Get
            Set
                Me.freeItemQtyField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Leaving this Nothing writes the discount record without row commands.
        ''' </summary>
        Public Property ServiceCommands() As SO303000DiscountDetailsServiceCommands
            Get
                Return Me.serviceCommandsField
            End Get
            Set
                Me.serviceCommandsField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Partial Public Class SO303000AddOrderServiceCommands
        
        ''' <summary>
        ''' Added-order rows take three keys: order type, order number and shipment number. Leaving
        ''' one Nothing drops it from the request.
        ''' </summary>
        Private keyOrderTypeField As Key
        
        ''' <summary>
        ''' The order number key slot is independent of the order type and shipment keys, and each
        ''' is written only when set.
        ''' </summary>
        Private keyOrderNbrField As Key
        
        ''' <summary>
        ''' The freight commands also use a slot named KeyShipmentNbr, but the two belong to
        ''' different classes and cannot be swapped.
        ''' </summary>
        Private keyShipmentNbrField As Key
        
        Private newRowField As NewRow
        
        Private rowNumberField As RowNumber
        
        Private deleteRowField As DeleteRow
        
        Private dialogAnswerField As Answer
        
        ''' <summary>
        ''' Typed Key, apart from the OrderType Field on the added-order record.
        ''' </summary>
        Public Property KeyOrderType() As Key
            Get
                Return Me.keyOrderTypeField
            End Get
            Set
                Me.keyOrderTypeField = value
            End Set
        End Property
        
        Public Property KeyOrderNbr() As Key
            Get
                Return Me.keyOrderNbrField
            End Get
            Set
                Me.keyOrderNbrField = value
            End Set
        End Property
        
        Public Property KeyShipmentNbr() As Key
            Get
                Return Me.keyShipmentNbrField
            End Get
            Set
                Me.keyShipmentNbrField = value
            End Set
        End Property
        
        Public Property NewRow() As NewRow
            Get
                Return Me.newRowField
            End Get
            Set
                Me.newRowField = value
            End Set
        End Property
        
        Public Property RowNumber() As RowNumber
            Get
                Return Me.rowNumberField
            End Get
            Set
                Me.rowNumberField = value
            End Set
        End Property
        
        Public Property DeleteRow() As DeleteRow
            Get
                Return Me.deleteRowField
            End Get
            Set
                Me.deleteRowField = value
            End Set
        End Property
        
        Public Property DialogAnswer() As Answer
            Get
                Return Me.dialogAnswerField
            End Get
            Set
                Me.dialogAnswerField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Partial Public Class SO303000AddOrder
        
        ''' <summary>
        ''' Added-order record. Selected is a Field like the others, so its flag travels as text.
        ''' </summary>
        Private displayNameField As String
        
        ''' <summary>
        ''' Selected is the first Field here. Like every Field member, it is left out of the XML
        ''' while Nothing.
        ''' </summary>
        Private selectedField As Field
        
        Private orderTypeField As Field
        
        Private orderNbrField As Field
        
        Private shipmentNbrField As Field
        
        Private customerField As Field
        
        Private locationField As Field
        
        ''' <summary>
        ''' The date is text inside the Field. Nothing here parses it or fixes its format.
        ''' </summary>
        Private shipmentDateField As Field
        
        ''' <summary>
        ''' ShippedQty is stored as a string and is not checked against any other member.
        ''' </summary>
        Private shippedQtyField As Field
        
        ''' <summary>
        ''' Commands for one added-order row. Its three keys correspond to OrderType, OrderNbr and
        ''' ShipmentNbr above.
        ''' </summary>
        Private serviceCommandsField As SO303000AddOrderServiceCommands
        
        Public Property DisplayName() As String
            Get
                Return Me.displayNameField
            End Get
            Set
                Me.displayNameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Storing a Field with Value set to some text is the only way to send Selected. The class
        ''' has no Boolean member for it.
        ''' </summary>
        Public Property Selected() As Field
            Get
                Return Me.selectedField
            End Get
            Set
                Me.selectedField = value
            End Set
        End Property
        
        Public Property OrderType() As Field
            Get
                Return Me.orderTypeField
            End Get
            Set
                Me.orderTypeField = value
            End Set
        End Property
        
        Public Property OrderNbr() As Field
            Get
                Return Me.orderNbrField
            End Get
            Set
                Me.orderNbrField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The shipment number on this record is a Field, separate from KeyShipmentNbr in the
        ''' command set.
        ''' </summary>
        Public Property ShipmentNbr() As Field
            Get
                Return Me.shipmentNbrField
            End Get
            Set
                Me.shipmentNbrField = value
            End Set
        End Property
        
        Public Property Customer() As Field
            Get
                Return Me.customerField
            End Get
            Set
                Me.customerField = value
            End Set
        End Property
        
        Public Property Location() As Field
            Get
                Return Me.locationField
            End Get
            Set
                Me.locationField = value
            End Set
        End Property
        
        Public Property ShipmentDate() As Field
            Get
                Return Me.shipmentDateField
            End Get
            Set
                Me.shipmentDateField = value
            End Set
        End Property
        
        Public Property ShippedQty() As Field
            Get
                Return Me.shippedQtyField
            End Get
            Set
                Me.shippedQtyField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nothing here means no added-order row commands are written.
        ''' </summary>
        Public Property ServiceCommands() As SO303000AddOrderServiceCommands
            Get
                Return Me.serviceCommandsField
            End Get
            Set
                Me.serviceCommandsField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Partial Public Class SO303000TotalsServiceCommands
        
        ''' <summary>
        ''' This set has no key, NewRow or RowNumber slot. Only delete, dialog answer and attachment
        ''' commands can be sent for the totals.
        ''' </summary>
        Private deleteRowField As DeleteRow
        
        ''' <summary>
        ''' DialogAnswer works as in the other sets and is written only when set.
        ''' </summary>
        Private dialogAnswerField As Answer
        
        ''' <summary>
        ''' An attachment slot appears here and in the freight commands, but not in the card
        ''' processing, discount or added-order commands.
        ''' </summary>
        Private attachmentField As Attachment
        
        ''' <summary>
        ''' This DeleteRow slot is the same type as in the row-keyed sets, but here it goes without
        ''' any key or row number.
        ''' </summary>
        Public Property DeleteRow() As DeleteRow
            Get
                Return Me.deleteRowField
            End Get
            Set
                Me.deleteRowField = value
            End Set
        End Property
        
        Public Property DialogAnswer() As Answer
            Get
                Return Me.dialogAnswerField
            End Get
            Set
                Me.dialogAnswerField = value
            End Set
        End Property
        
        Public Property Attachment() As Attachment
            Get
                Return Me.attachmentField
            End Get
            Set
                Me.attachmentField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Partial Public Class SO303000Totals
        
        ''' <summary>
        ''' Totals record. Every amount is a Field carried as text.
        ''' </summary>
        Private displayNameField As String
        
        ''' <summary>
        ''' Totals fields are all Fields. Nothing in this class sums LineTotal, MiscTotal,
        ''' DiscountTotal, TaxTotal and the freight values.
        ''' </summary>
        Private lineTotalField As Field
        
        Private miscTotalField As Field
        
        Private discountTotalField As Field
        
        Private taxTotalField As Field
        
        Private freightField As Field
        
        Private premiumFreightField As Field
        
        Private paymentTotalField As Field
        
        Private capturedAmountField As Field
        
        ''' <summary>
        ''' Commands for the totals. This set offers no row addressing.
        ''' </summary>
        Private serviceCommandsField As SO303000TotalsServiceCommands
        
        Public Property DisplayName() As String
            Get
                Return Me.displayNameField
            End Get
            Set
                Me.displayNameField = value
            End Set
        End Property
        
        Public Property LineTotal() As Field
            Get
                Return Me.lineTotalField
            End Get
            Set
                Me.lineTotalField = value
            End Set
        End Property
        
        Public Property MiscTotal() As Field
            Get
                Return Me.miscTotalField
            End Get
            Set
                Me.miscTotalField = value
            End Set
        End Property
        
        Public Property DiscountTotal() As Field
            Get
                Return Me.discountTotalField
            End Get
            Set
                Me.discountTotalField = value
            End Set
        End Property
        
        Public Property TaxTotal() As Field
            Get
                Return Me.taxTotalField
            End Get
            Set
                Me.taxTotalField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Freight here is its own Field, with no link to the freight record's TotalFreightAmt. The
        ''' two classes share no state.
        ''' </summary>
        Public Property Freight() As Field
            Get
                Return Me.freightField
            End Get
            Set
                Me.freightField = value
            End Set
        End Property
        
        Public Property PremiumFreight() As Field
            Get
                Return Me.premiumFreightField
            End Get
            Set
                Me.premiumFreightField = value
            End Set
        End Property
        
        ''' <summary>
        ''' PaymentTotal and CapturedAmount are independent strings. No check keeps one within the
        ''' other.
        ''' </summary>
        Public Property PaymentTotal() As Field
            Get
                Return Me.paymentTotalField
            End Get
            Set
                Me.paymentTotalField = value
            End Set
        End Property
        
        Public Property CapturedAmount() As Field
            Get
                Return Me.capturedAmountField
            End Get
            Set
                Me.capturedAmountField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nothing here means no command is sent with the totals. Its Field members are still
        ''' written.
        ''' </summary>
        Public Property ServiceCommands() As SO303000TotalsServiceCommands
            Get
                Return Me.serviceCommandsField
            End Get
            Set
                Me.serviceCommandsField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Partial Public Class SO303000PaymentInformationServiceCommands
        
        ''' <summary>
        ''' Has the same three slots as the totals commands, with no key or row addressing.
        ''' </summary>
        Private deleteRowField As DeleteRow
        
        ''' <summary>
        ''' The payment commands match the totals commands slot for slot, but they are different
        ''' types and cannot be swapped.
        ''' </summary>
        Private dialogAnswerField As Answer
        
        ''' <summary>
        ''' Written only when set. A new assignment replaces the earlier attachment instead of
        ''' adding a second one.
        ''' </summary>
        Private attachmentField As Attachment
        
        Public Property DeleteRow() As DeleteRow
            Get
                Return Me.deleteRowField
            End Get
            Set
                Me.deleteRowField = value
            End Set
        End Property
        
        Public Property DialogAnswer() As Answer
            Get
                Return Me.dialogAnswerField
            End Get
            Set
                Me.dialogAnswerField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Returns the stored reference, so changes made to the returned attachment show up when
        ''' the commands are next serialized.
        ''' </summary>
        Public Property Attachment() As Attachment
            Get
                Return Me.attachmentField
            End Get
            Set
                Me.attachmentField = value
            End Set
        End Property
    End Class
End Namespace
