' Holds plain data classes that XmlSerializer maps to and from complex types in one shared XML
' namespace. Each class is either a section of the SO301000 entity or the command set for that
' section. A section class stores a DisplayName string plus Field-typed values. It reaches its own
' ServiceCommands class through its ServiceCommands property, so a section and its commands travel
' as one nested XML element. No member computes, validates or orders anything: each getter returns
' its backing field and each setter overwrites it, so any value, Nothing included, passes straight
' to serialization. Option Strict Off allows implicit narrowing conversions and late binding in
' this file, while Option Explicit On still requires declared variables.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace AcumaticaWebReference
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Partial Public Class SO301000OrderSummaryRateSelectionCurrencyUnitEquivalents
        
        ''' <summary>
        ''' A String backing field. When it is Nothing, XmlSerializer leaves the DisplayName element
        ''' out of the output. When that element is absent on input, the field stays Nothing rather
        ''' than becoming an empty string.
        ''' </summary>
        Private displayNameField As String
        
        ''' <summary>
        ''' CurrencyID and BaseCurrencyID are independent Field values. The class never relates
        ''' them, checks that they differ, or requires either one to be set before the object is
        ''' serialized.
        ''' </summary>
        Private currencyIDField As Field
        
        Private baseCurrencyIDField As Field
        
        ''' <summary>
        ''' CurrRate and ReciprocalRate are stored separately and never derived from each other
        ''' here. If they are meant to be reciprocals, for example 4 and 0.25, the caller must
        ''' assign both, because changing one leaves the other as it was.
        ''' </summary>
        Private currRateField As Field
        
        Private reciprocalRateField As Field
        
        ''' <summary>
        ''' Typed as the CurrencyUnitEquivalents command class, not the RateSelection one. The two
        ''' command classes have the same members but are distinct XML types, so one cannot stand in
        ''' for the other without a type change.
        ''' </summary>
        Private serviceCommandsField As SO301000OrderSummaryRateSelectionCurrencyUnitEquivalentsServiceCommands
        
        ''' <summary>
        ''' XML element names come from the property names, because no XmlElement attribute renames
        ''' them. Renaming a property therefore changes the XML contract. Renaming a private field
        ''' only affects serialization driven by SerializableAttribute, which works on fields.
        ''' </summary>
        Public Property DisplayName() As String
            Get
                Return Me.displayNameField
            End Get
            Set
                ' The class carries DebuggerStepThroughAttribute, so stepping in the debugger
                ' passes over this assignment instead of stopping inside the accessor.
                Me.displayNameField = value
            End Set
        End Property
        
        Public Property CurrencyID() As Field
            Get
                Return Me.currencyIDField
            End Get
            Set
                Me.currencyIDField = value
            End Set
        End Property
        
        Public Property BaseCurrencyID() As Field
            Get
                Return Me.baseCurrencyIDField
            End Get
            Set
                Me.baseCurrencyIDField = value
            End Set
        End Property
        
        Public Property CurrRate() As Field
            Get
                Return Me.currRateField
            End Get
            Set
                Me.currRateField = value
            End Set
        End Property
        
        Public Property ReciprocalRate() As Field
            Get
                Return Me.reciprocalRateField
            End Get
            Set
                Me.reciprocalRateField = value
            End Set
        End Property
        
        Public Property ServiceCommands() As SO301000OrderSummaryRateSelectionCurrencyUnitEquivalentsServiceCommands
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
    Partial Public Class SO301000OrderSummaryRateSelectionServiceCommands
        
        ''' <summary>
        ''' This command set has only DeleteRow, DialogAnswer and Attachment. It has no NewRow or
        ''' RowNumber member, unlike the command sets for approval, shipment, tax and document
        ''' details further down.
        ''' </summary>
        Private deleteRowField As DeleteRow
        
        ''' <summary>
        ''' The property is named DialogAnswer, while its type is Answer. The XML element follows
        ''' the property name, so it is written as DialogAnswer, not Answer.
        ''' </summary>
        Private dialogAnswerField As Answer
        
        Private attachmentField As Attachment
        
        ''' <summary>
        ''' Property and type share the name DeleteRow. A caller that assigns Nothing here causes
        ''' XmlSerializer to omit the element if DeleteRow is a reference type, because no
        ''' IsNullable setting asks for an explicit nil.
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
        
        ''' <summary>
        ''' Attachment is exposed the same way on most command classes in this file. Each one is a
        ''' separate property on a separate class, so setting it on one section's commands has no
        ''' effect on another section.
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
    Partial Public Class SO301000OrderSummaryRateSelection
        
        ''' <summary>
        ''' DisplayName is the only String member of this section; every other value is a Field.
        ''' Assigning a DisplayName on the section does not touch the DisplayName of the separate
        ''' CurrencyUnitEquivalents object.
        ''' </summary>
        Private displayNameField As String
        
        ''' <summary>
        ''' CurrRateTypeID holds whatever Field the caller assigns. No list of allowed rate types is
        ''' checked in this class.
        ''' </summary>
        Private currRateTypeIDField As Field
        
        ''' <summary>
        ''' EffectiveDate is declared As Field, not As Date. The compiler therefore does not enforce
        ''' a date value here, and any conversion depends on the Field type rather than on this
        ''' class.
        ''' </summary>
        Private effectiveDateField As Field
        
        ''' <summary>
        ''' Points to SO301000OrderSummaryRateSelectionServiceCommands, the set without NewRow or
        ''' RowNumber. Code that needs row positioning for this section cannot get it through this
        ''' property.
        ''' </summary>
        Private serviceCommandsField As SO301000OrderSummaryRateSelectionServiceCommands
        
        Public Property DisplayName() As String
            Get
                Return Me.displayNameField
            End Get
            Set
                Me.displayNameField = value
            End Set
        End Property
        
        Public Property CurrRateTypeID() As Field
            Get
                Return Me.currRateTypeIDField
            End Get
            Set
                Me.currRateTypeIDField = value
            End Set
        End Property
        
        Public Property EffectiveDate() As Field
            Get
                Return Me.effectiveDateField
            End Get
            Set
                Me.effectiveDateField = value
            End Set
        End Property
        
        Public Property ServiceCommands() As SO301000OrderSummaryRateSelectionServiceCommands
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
    Partial Public Class SO301000ApprovalDetailsServiceCommands
        
        ''' <summary>
        ''' Adds NewRow and RowNumber to the DeleteRow, DialogAnswer and Attachment trio. Unlike the
        ''' Shipments and TaxDetails command sets, it declares no Key member.
        ''' </summary>
        Private newRowField As NewRow
        
        ''' <summary>
        ''' RowNumber is its own type, not an Integer. This class applies no range check, so a
        ''' negative or out-of-range position is not rejected here.
        ''' </summary>
        Private rowNumberField As RowNumber
        
        Private deleteRowField As DeleteRow
        
        Private dialogAnswerField As Answer
        
        Private attachmentField As Attachment
        
        ''' <summary>
        ''' NewRow and RowNumber are separate properties with no rule tying them together. The class
        ''' allows both, one, or neither to be set at once.
        ''' </summary>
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
    Partial Public Class SO301000ApprovalDetails
        
        Private displayNameField As String
        
        ''' <summary>
        ''' Approver and ApproverName are paired but independent. Setting one never updates the
        ''' other, so a caller that changes Approver must also refresh ApproverName if the two
        ''' should agree.
        ''' </summary>
        Private approverField As Field
        
        Private approverNameField As Field
        
        ''' <summary>
        ''' ApprovedBy and ApprovedByName follow the same pattern as the Approver pair. Each is
        ''' stored and serialized on its own, with no consistency check between them.
        ''' </summary>
        Private approvedByField As Field
        
        Private approvedByNameField As Field
        
        ''' <summary>
        ''' The field name dateField needs no escaping, because only the bare word Date is a Visual
        ''' Basic keyword.
        ''' </summary>
        Private dateField As Field
        
        ''' <summary>
        ''' Status is an ordinary Field. Nothing in this class limits it to a fixed set of values or
        ''' relates it to ApprovedBy or [Date].
        ''' </summary>
        Private statusField As Field
        
        ''' <summary>
        ''' Workgroup is stored alongside the approver fields without any link to them. An approver
        ''' and a workgroup that do not belong together are not caught here.
        ''' </summary>
        Private workgroupField As Field
        
        ''' <summary>
        ''' NoteText also appears on SO301000Shipments. Each object has its own independent field,
        ''' so notes on an approval row and on a shipment row never share storage.
        ''' </summary>
        Private noteTextField As Field
        
        Private serviceCommandsField As SO301000ApprovalDetailsServiceCommands
        
        Public Property DisplayName() As String
            Get
                Return Me.displayNameField
            End Get
            Set
                Me.displayNameField = value
            End Set
        End Property
        
        Public Property Approver() As Field
            Get
                Return Me.approverField
            End Get
            Set
                Me.approverField = value
            End Set
        End Property
        
        Public Property ApproverName() As Field
            Get
                Return Me.approverNameField
            End Get
            Set
                Me.approverNameField = value
            End Set
        End Property
        
        Public Property ApprovedBy() As Field
            Get
                Return Me.approvedByField
            End Get
            Set
                Me.approvedByField = value
            End Set
        End Property
        
        Public Property ApprovedByName() As Field
            Get
                Return Me.approvedByNameField
            End Get
            Set
                Me.approvedByNameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The brackets escape the Date keyword so it can serve as a member name. Callers still
        ''' write .Date, and XmlSerializer emits the element as Date, because the brackets are not
        ''' part of the name.
        ''' </summary>
        Public Property [Date]() As Field
            Get
                Return Me.dateField
            End Get
            Set
                Me.dateField = value
            End Set
        End Property
        
        Public Property Status() As Field
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        Public Property Workgroup() As Field
            Get
                Return Me.workgroupField
            End Get
            Set
                Me.workgroupField = value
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
        
        Public Property ServiceCommands() As SO301000ApprovalDetailsServiceCommands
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
    Partial Public Class SO301000ShippingSettingsShipToInfoOverrideContactServiceCommands
        
        ''' <summary>
        ''' Same members as the bill-to contact command set. The two stay distinct types because
        ''' XmlTypeAttribute sets no TypeName, so each class name becomes its own XML type name.
        ''' </summary>
        Private deleteRowField As DeleteRow
        
        Private dialogAnswerField As Answer
        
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
    Partial Public Class SO301000ShippingSettingsShipToInfoOverrideContact
        
        Private displayNameField As String
        
        ''' <summary>
        ''' OverrideContact sits beside the contact values but does not gate them in this class.
        ''' BusinessName, Attention, Phone1 and Email are stored and serialized whatever
        ''' OverrideContact holds.
        ''' </summary>
        Private overrideContactField As Field
        
        ''' <summary>
        ''' BusinessName and Attention are separate Fields with no dependency between them. Either
        ''' can be set while the other stays Nothing.
        ''' </summary>
        Private businessNameField As Field
        
        Private attentionField As Field
        
        ''' <summary>
        ''' Phone1 accepts any Field value. No phone-number format is checked here, so validation
        ''' has to happen before assignment or on the receiving side.
        ''' </summary>
        Private phone1Field As Field
        
        ''' <summary>
        ''' Email is likewise unchecked, and an empty or malformed address is kept exactly as
        ''' assigned.
        ''' </summary>
        Private emailField As Field
        
        ''' <summary>
        ''' Typed as the ship-to contact command class. Assigning the bill-to contact command object
        ''' here does not compile, even though both classes have the same members.
        ''' </summary>
        Private serviceCommandsField As SO301000ShippingSettingsShipToInfoOverrideContactServiceCommands
        
        Public Property DisplayName() As String
            Get
                Return Me.displayNameField
            End Get
            Set
                Me.displayNameField = value
            End Set
        End Property
        
        Public Property OverrideContact() As Field
            Get
                Return Me.overrideContactField
            End Get
            Set
                Me.overrideContactField = value
            End Set
        End Property
        
        Public Property BusinessName() As Field
            Get
                Return Me.businessNameField
            End Get
            Set
                Me.businessNameField = value
            End Set
        End Property
        
        Public Property Attention() As Field
            Get
                Return Me.attentionField
            End Get
            Set
                Me.attentionField = value
            End Set
        End Property
        
        Public Property Phone1() As Field
            Get
                Return Me.phone1Field
            End Get
            Set
                Me.phone1Field = value
            End Set
        End Property
        
        Public Property Email() As Field
            Get
                Return Me.emailField
            End Get
            Set
                Me.emailField = value
            End Set
        End Property
        
        Public Property ServiceCommands() As SO301000ShippingSettingsShipToInfoOverrideContactServiceCommands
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
    Partial Public Class SO301000FinancialSettingsBillToInfoOverrideContactServiceCommands
        
        ''' <summary>
        ''' Mirrors the ship-to contact command set member for member. An edit to one does not carry
        ''' over, so both must change together if they are to keep the same shape.
        ''' </summary>
        Private deleteRowField As DeleteRow
        
        Private dialogAnswerField As Answer
        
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
    Partial Public Class SO301000FinancialSettingsBillToInfoOverrideContact
        
        ''' <summary>
        ''' Matches SO301000ShippingSettingsShipToInfoOverrideContact field for field, yet the two
        ''' are separate classes. Code that copies a contact from ship-to to bill-to has to move
        ''' each property across itself.
        ''' </summary>
        Private displayNameField As String
        
        ''' <summary>
        ''' As on the ship-to side, OverrideContact here is only data. The contact values below are
        ''' serialized regardless of its value.
        ''' </summary>
        Private overrideContactField As Field
        
        Private businessNameField As Field
        
        Private attentionField As Field
        
        Private phone1Field As Field
        
        Private emailField As Field
        
        ''' <summary>
        ''' Links the bill-to contact to its own command class. Only a
        ''' SO301000FinancialSettingsBillToInfoOverrideContactServiceCommands instance or Nothing
        ''' can be assigned.
        ''' </summary>
        Private serviceCommandsField As SO301000FinancialSettingsBillToInfoOverrideContactServiceCommands
        
        Public Property DisplayName() As String
            Get
                Return Me.displayNameField
            End Get
            Set
                Me.displayNameField = value
            End Set
        End Property
        
        Public Property OverrideContact() As Field
            Get
                Return Me.overrideContactField
            End Get
            Set
                Me.overrideContactField = value
            End Set
        End Property
        
        Public Property BusinessName() As Field
            Get
                Return Me.businessNameField
            End Get
            Set
                Me.businessNameField = value
            End Set
        End Property
        
        Public Property Attention() As Field
            Get
                Return Me.attentionField
            End Get
            Set
                Me.attentionField = value
            End Set
        End Property
        
        Public Property Phone1() As Field
            Get
                Return Me.phone1Field
            End Get
            Set
                Me.phone1Field = value
            End Set
        End Property
        
        Public Property Email() As Field
            Get
                Return Me.emailField
            End Get
            Set
                Me.emailField = value
            End Set
        End Property
        
        Public Property ServiceCommands() As SO301000FinancialSettingsBillToInfoOverrideContactServiceCommands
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
    Partial Public Class SO301000ShippingSettingsShipToInfoServiceCommands
        
        ''' <summary>
        ''' Carries the same three members as the other single-record command sets. It is separate
        ''' from SO301000FinancialSettingsBillToInfoServiceCommands so that each address section
        ''' serializes under its own XML type.
        ''' </summary>
        Private deleteRowField As DeleteRow
        
        Private dialogAnswerField As Answer
        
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
    Partial Public Class SO301000ShippingSettingsShipToInfo
        
        Private displayNameField As String
        
        ''' <summary>
        ''' OverrideAddress is carried as data only. The address fields below are kept and
        ''' serialized regardless of its value, so the class never clears them when the override is
        ''' off.
        ''' </summary>
        Private overrideAddressField As Field
        
        ''' <summary>
        ''' Validated is a settable Field with no tie to the address values. Changing AddressLine1
        ''' or PostalCode does not reset it, so a caller that edits the address must decide what
        ''' Validated should hold.
        ''' </summary>
        Private validatedField As Field
        
        ''' <summary>
        ''' AddressLine1 and AddressLine2 are independent Fields. The class does not require the
        ''' first to be filled before the second.
        ''' </summary>
        Private addressLine1Field As Field
        
        Private addressLine2Field As Field
        
        Private cityField As Field
        
        ''' <summary>
        ''' Country and State have no cross-check. A State that does not belong to the Country
        ''' passes through this class untouched.
        ''' </summary>
        Private countryField As Field
        
        Private stateField As Field
        
        ''' <summary>
        ''' PostalCode accepts any Field value. No format or length rule for the chosen Country is
        ''' applied here.
        ''' </summary>
        Private postalCodeField As Field
        
        Private serviceCommandsField As SO301000ShippingSettingsShipToInfoServiceCommands
        
        Public Property DisplayName() As String
            Get
                Return Me.displayNameField
            End Get
            Set
                Me.displayNameField = value
            End Set
        End Property
        
        Public Property OverrideAddress() As Field
            Get
                Return Me.overrideAddressField
            End Get
            Set
                Me.overrideAddressField = value
            End Set
        End Property
        
        Public Property Validated() As Field
            Get
                Return Me.validatedField
            End Get
            Set
                Me.validatedField = value
            End Set
        End Property
        
        Public Property AddressLine1() As Field
            Get
                Return Me.addressLine1Field
            End Get
            Set
                Me.addressLine1Field = value
            End Set
        End Property
        
        Public Property AddressLine2() As Field
            Get
                Return Me.addressLine2Field
            End Get
            Set
                Me.addressLine2Field = value
            End Set
        End Property
        
        Public Property City() As Field
            Get
                Return Me.cityField
            End Get
            Set
                Me.cityField = value
            End Set
        End Property
        
        Public Property Country() As Field
            Get
                Return Me.countryField
            End Get
            Set
                Me.countryField = value
            End Set
        End Property
        
        Public Property State() As Field
            Get
                Return Me.stateField
            End Get
            Set
                Me.stateField = value
            End Set
        End Property
        
        Public Property PostalCode() As Field
            Get
                Return Me.postalCodeField
            End Get
            Set
                Me.postalCodeField = value
            End Set
        End Property
        
        Public Property ServiceCommands() As SO301000ShippingSettingsShipToInfoServiceCommands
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
    Partial Public Class SO301000FinancialSettingsBillToInfoServiceCommands
        
        ''' <summary>
        ''' The bill-to address command set keeps the same three members as its ship-to counterpart.
        ''' It stays a separate type so each address section has its own XML type.
        ''' </summary>
        Private deleteRowField As DeleteRow
        
        Private dialogAnswerField As Answer
        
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
    Partial Public Class SO301000FinancialSettingsBillToInfo
        
        Private displayNameField As String
        
        ''' <summary>
        ''' Same override, validation and address layout as the ship-to address class. As there,
        ''' none of these Fields depend on one another inside this class.
        ''' </summary>
        Private overrideAddressField As Field
        
        ''' <summary>
        ''' Validated on the bill-to side is independent of Validated on the ship-to side. Each
        ''' address object tracks its own value.
        ''' </summary>
        Private validatedField As Field
        
        Private addressLine1Field As Field
        
        Private addressLine2Field As Field
        
        Private cityField As Field
        
        Private countryField As Field
        
        Private stateField As Field
        
        Private postalCodeField As Field
        
        ''' <summary>
        ''' Refers to SO301000FinancialSettingsBillToInfoServiceCommands. It does not accept the
        ''' ship-to address command class.
        ''' </summary>
        Private serviceCommandsField As SO301000FinancialSettingsBillToInfoServiceCommands
        
        Public Property DisplayName() As String
            Get
                Return Me.displayNameField
            End Get
            Set
                Me.displayNameField = value
            End Set
        End Property
        
        Public Property OverrideAddress() As Field
            Get
                Return Me.overrideAddressField
            End Get
            Set
                Me.overrideAddressField = value
            End Set
        End Property
        
        Public Property Validated() As Field
            Get
                Return Me.validatedField
            End Get
            Set
                Me.validatedField = value
            End Set
        End Property
        
        Public Property AddressLine1() As Field
            Get
                Return Me.addressLine1Field
            End Get
            Set
                Me.addressLine1Field = value
            End Set
        End Property
        
        Public Property AddressLine2() As Field
            Get
                Return Me.addressLine2Field
            End Get
            Set
                Me.addressLine2Field = value
            End Set
        End Property
        
        Public Property City() As Field
            Get
                Return Me.cityField
            End Get
            Set
                Me.cityField = value
            End Set
        End Property
        
        Public Property Country() As Field
            Get
                Return Me.countryField
            End Get
            Set
                Me.countryField = value
            End Set
        End Property
        
        Public Property State() As Field
            Get
                Return Me.stateField
            End Get
            Set
                Me.stateField = value
            End Set
        End Property
        
        Public Property PostalCode() As Field
            Get
                Return Me.postalCodeField
            End Get
            Set
                Me.postalCodeField = value
            End Set
        End Property
        
        Public Property ServiceCommands() As SO301000FinancialSettingsBillToInfoServiceCommands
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
    Partial Public Class SO301000ShipmentsServiceCommands
        
        ''' <summary>
        ''' KeyShipmentNbr and KeyShipmentType are named after ShipmentNbr and ShipmentType on
        ''' SO301000Shipments. This class holds them as separate Key values and does not link either
        ''' one to those Fields.
        ''' </summary>
        Private keyShipmentNbrField As Key
        
        ''' <summary>
        ''' The two Key members are independent, so the class allows one to be set without the
        ''' other.
        ''' </summary>
        Private keyShipmentTypeField As Key
        
        ''' <summary>
        ''' This set combines Key members with NewRow, RowNumber and the usual trio. With seven
        ''' members, it is the largest command set in this file.
        ''' </summary>
        Private newRowField As NewRow
        
        Private rowNumberField As RowNumber
        
        Private deleteRowField As DeleteRow
        
        Private dialogAnswerField As Answer
        
        Private attachmentField As Attachment
        
        Public Property KeyShipmentNbr() As Key
            Get
                Return Me.keyShipmentNbrField
            End Get
            Set
                Me.keyShipmentNbrField = value
            End Set
        End Property
        
        Public Property KeyShipmentType() As Key
            Get
                Return Me.keyShipmentTypeField
            End Get
            Set
                Me.keyShipmentTypeField = value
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
    Partial Public Class SO301000Shipments
        
        Private displayNameField As String
        
        ''' <summary>
        ''' ShipmentNbr and ShipmentType are plain Fields. Nothing here checks them against the
        ''' KeyShipmentNbr and KeyShipmentType values on the command object.
        ''' </summary>
        Private shipmentNbrField As Field
        
        Private shipmentTypeField As Field
        
        ''' <summary>
        ''' Status and Operation are separate Fields with no rule between them, so any combination
        ''' the caller sets is serialized as is.
        ''' </summary>
        Private statusField As Field
        
        Private operationField As Field
        
        ''' <summary>
        ''' OrderType and OrderNbr form a pair that this class stores but never validates. Setting
        ''' OrderNbr without OrderType is allowed.
        ''' </summary>
        Private orderTypeField As Field
        
        Private orderNbrField As Field
        
        Private shipmentDateField As Field
        
        ''' <summary>
        ''' ShippedQty, ShippedWeight and ShippedVolume are stored, not computed. A zero or negative
        ''' quantity is not rejected, and the weight and volume are never derived from the quantity.
        ''' </summary>
        Private shippedQtyField As Field
        
        Private shippedWeightField As Field
        
        Private shippedVolumeField As Field
        
        ''' <summary>
        ''' InvoiceType and InvoiceNbr, like InventoryDocType and InventoryRefNbr below, are
        ''' independent Fields. Each pair can be partly filled without error.
        ''' </summary>
        Private invoiceTypeField As Field
        
        Private invoiceNbrField As Field
        
        Private inventoryDocTypeField As Field
        
        Private inventoryRefNbrField As Field
        
        Private noteTextField As Field
        
        ''' <summary>
        ''' Typed as SO301000ShipmentsServiceCommands, the set that carries the shipment Key members
        ''' alongside row commands.
        ''' </summary>
        Private serviceCommandsField As SO301000ShipmentsServiceCommands
        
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
        
        Public Property ShipmentType() As Field
            Get
                Return Me.shipmentTypeField
            End Get
            Set
                Me.shipmentTypeField = value
            End Set
        End Property
        
        Public Property Status() As Field
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        Public Property Operation() As Field
            Get
                Return Me.operationField
            End Get
            Set
                Me.operationField = value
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
        
        Public Property ShippedWeight() As Field
            Get
                Return Me.shippedWeightField
            End Get
            Set
                Me.shippedWeightField = value
            End Set
        End Property
        
        Public Property ShippedVolume() As Field
            Get
                Return Me.shippedVolumeField
            End Get
            Set
                Me.shippedVolumeField = value
            End Set
        End Property
        
        Public Property InvoiceType() As Field
            Get
                Return Me.invoiceTypeField
            End Get
            Set
                Me.invoiceTypeField = value
            End Set
        End Property
        
        Public Property InvoiceNbr() As Field
            Get
                Return Me.invoiceNbrField
            End Get
            Set
                Me.invoiceNbrField = value
            End Set
        End Property
        
        Public Property InventoryDocType() As Field
            Get
                Return Me.inventoryDocTypeField
            End Get
            Set
                Me.inventoryDocTypeField = value
            End Set
        End Property
        
        Public Property InventoryRefNbr() As Field
            Get
                Return Me.inventoryRefNbrField
            End Get
            Set
                Me.inventoryRefNbrField = value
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
        
        Public Property ServiceCommands() As SO301000ShipmentsServiceCommands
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
    Partial Public Class SO301000TaxDetailsServiceCommands
        
        ''' <summary>
        ''' KeyTaxID is the only Key member here. Unlike every other ServiceCommands class declared
        ''' in this file, this one has no Attachment property.
        ''' </summary>
        Private keyTaxIDField As Key
        
        Private newRowField As NewRow
        
        ''' <summary>
        ''' RowNumber here is independent of KeyTaxID. The class allows both or neither to be set.
        ''' </summary>
        Private rowNumberField As RowNumber
        
        Private deleteRowField As DeleteRow
        
        Private dialogAnswerField As Answer
        
        Public Property KeyTaxID() As Key
            Get
                Return Me.keyTaxIDField
            End Get
            Set
                Me.keyTaxIDField = value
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
    Partial Public Class SO301000TaxDetails
        
        Private displayNameField As String
        
        ''' <summary>
        ''' TaxID is stored without reference to KeyTaxID on the command object, so the two can
        ''' disagree if a caller sets them differently.
        ''' </summary>
        Private taxIDField As Field
        
        ''' <summary>
        ''' TaxRate, TaxableAmount and TaxAmount are all stored, not computed. For example, if the
        ''' rate is a percentage, a taxable 200 at rate 5 would suggest 10. This class still keeps
        ''' whatever TaxAmount is assigned, even if it does not match.
        ''' </summary>
        Private taxRateField As Field
        
        Private taxableAmountField As Field
        
        Private taxAmountField As Field
        
        ''' <summary>
        ''' TaxType is a plain Field, and nothing here restricts it to particular values or ties it
        ''' to the VAT flags.
        ''' </summary>
        Private taxTypeField As Field
        
        ''' <summary>
        ''' PendingVAT, ReverseVAT, IncludeInVATExemptTotal and StatisticalVAT are four independent
        ''' Fields. The class does not stop several from being set at the same time.
        ''' </summary>
        Private pendingVATField As Field
        
        Private reverseVATField As Field
        
        Private includeInVATExemptTotalField As Field
        
        Private statisticalVATField As Field
        
        ''' <summary>
        ''' Refers to SO301000TaxDetailsServiceCommands, so any Attachment value for tax rows cannot
        ''' be sent through this property's object.
        ''' </summary>
        Private serviceCommandsField As SO301000TaxDetailsServiceCommands
        
        Public Property DisplayName() As String
            Get
                Return Me.displayNameField
            End Get
            Set
                Me.displayNameField = value
            End Set
        End Property
        
        Public Property TaxID() As Field
            Get
                Return Me.taxIDField
            End Get
            Set
                Me.taxIDField = value
            End Set
        End Property
        
        Public Property TaxRate() As Field
            Get
                Return Me.taxRateField
            End Get
            Set
                Me.taxRateField = value
            End Set
        End Property
        
        Public Property TaxableAmount() As Field
            Get
                Return Me.taxableAmountField
            End Get
            Set
                Me.taxableAmountField = value
            End Set
        End Property
        
        Public Property TaxAmount() As Field
            Get
                Return Me.taxAmountField
            End Get
            Set
                Me.taxAmountField = value
            End Set
        End Property
        
        Public Property TaxType() As Field
            Get
                Return Me.taxTypeField
            End Get
            Set
                Me.taxTypeField = value
            End Set
        End Property
        
        Public Property PendingVAT() As Field
            Get
                Return Me.pendingVATField
            End Get
            Set
                Me.pendingVATField = value
            End Set
        End Property
        
        Public Property ReverseVAT() As Field
            Get
                Return Me.reverseVATField
            End Get
            Set
                Me.reverseVATField = value
            End Set
        End Property
        
        Public Property IncludeInVATExemptTotal() As Field
            Get
                Return Me.includeInVATExemptTotalField
            End Get
            Set
                Me.includeInVATExemptTotalField = value
            End Set
        End Property
        
        Public Property StatisticalVAT() As Field
            Get
                Return Me.statisticalVATField
            End Get
            Set
                Me.statisticalVATField = value
            End Set
        End Property
        
        Public Property ServiceCommands() As SO301000TaxDetailsServiceCommands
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
    Partial Public Class SO301000PurchasingDetailsPurchasingSettingsServiceCommands
        
        ''' <summary>
        ''' Carries the same three members as the address and contact command sets. It stays a
        ''' distinct XML type named after this class.
        ''' </summary>
        Private deleteRowField As DeleteRow
        
        Private dialogAnswerField As Answer
        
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
    Partial Public Class SO301000PurchasingDetailsPurchasingSettings
        
        Private displayNameField As String
        
        ''' <summary>
        ''' The field names pOSourceField and pOSiteIDField lower-case only the first letter of
        ''' POSource and POSiteID. Because element names come from the properties, this casing does
        ''' not affect the XML.
        ''' </summary>
        Private pOSourceField As Field
        
        ''' <summary>
        ''' VendorID and POSiteID are independent of POSource. The class does not require either one
        ''' for any POSource value.
        ''' </summary>
        Private vendorIDField As Field
        
        Private pOSiteIDField As Field
        
        Private serviceCommandsField As SO301000PurchasingDetailsPurchasingSettingsServiceCommands
        
        Public Property DisplayName() As String
            Get
                Return Me.displayNameField
            End Get
            Set
                Me.displayNameField = value
            End Set
        End Property
        
        Public Property POSource() As Field
            Get
                Return Me.pOSourceField
            End Get
            Set
                Me.pOSourceField = value
            End Set
        End Property
        
        Public Property VendorID() As Field
            Get
                Return Me.vendorIDField
            End Get
            Set
                Me.vendorIDField = value
            End Set
        End Property
        
        Public Property POSiteID() As Field
            Get
                Return Me.pOSiteIDField
            End Get
            Set
                Me.pOSiteIDField = value
            End Set
        End Property
        
        Public Property ServiceCommands() As SO301000PurchasingDetailsPurchasingSettingsServiceCommands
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
    Partial Public Class SO301000DocumentDetailsServiceCommands
        
        ''' <summary>
        ''' A row-collection command set with NewRow and RowNumber but no Key member, the same shape
        ''' as the approval command set.
        ''' </summary>
        Private newRowField As NewRow
        
        Private rowNumberField As RowNumber
        
        Private deleteRowField As DeleteRow
        
        Private dialogAnswerField As Answer
        
        ''' <summary>
        ''' Attachment sits alongside the row commands, so one command object can carry a row
        ''' instruction and an attachment together. Nothing here prevents that.
        ''' </summary>
        Private attachmentField As Attachment
        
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
