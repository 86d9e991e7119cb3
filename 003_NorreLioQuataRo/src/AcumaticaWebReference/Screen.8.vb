' Defines plain data classes that the .NET XmlSerializer turns into and out of XML elements in the
' service's generic namespace, one class per section of the AR303000 screen plus a companion
' ServiceCommands class for each. A section class holds a DisplayName string, a set of Field-typed
' properties and one ServiceCommands property; the companion class holds command objects such as
' NewRow, RowNumber, DeleteRow, Answer, Attachment and, in two cases, Key. Callers build an
' instance, set only what they want sent, and the serializer walks the public read/write
' properties; on the way back it creates instances through the implicit parameterless constructor
' and fills them through the setters. No state is shared between instances and no call order is
' needed beyond setting properties before serializing. Option Strict Off lets this file use late
' binding and implicit narrowing conversions without compile errors.
Option Strict Off

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace AcumaticaWebReference


''' <summary>
''' Command bundle for one payment method detail row: NewRow, RowNumber, DeleteRow and DialogAnswer.
''' Serializable allows runtime serialization, DebuggerStepThrough makes the debugger step over
''' these accessors, DesignerCategory("code") opens the file in code view, and XmlType puts the type
''' in the service's namespace. No TypeName is given, so the class name itself is the XML type name,
''' and renaming the class changes what the serializer writes.
''' </summary>
<System.SerializableAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
Public Class AR303000BillingSettingsDefaultPaymentMethodPaymentMethodDetailsServiceCommands

    ''' <summary>
    ''' Holds its type's default until the setter runs; a Nothing reference here makes the
    ''' serializer leave the NewRow element out of the message.
    ''' </summary>
    Private newRowField As NewRow

    Private rowNumberField As RowNumber

    Private deleteRowField As DeleteRow

    ''' <summary>
    ''' The element is named DialogAnswer after the property, not Answer after the type, because no
    ''' XmlElement attribute overrides the name.
    ''' </summary>
    Private dialogAnswerField As Answer

    ''' <summary>
    ''' Pass-through accessor with no checks; the XmlSerializer only handles properties whose Get
    ''' and Set are both public, so removing either one drops NewRow from the XML.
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
    ''' Stores whatever RowNumber object is given; nothing here checks it against the other commands
    ''' or orders them.
    ''' </summary>
    Public Property RowNumber() As RowNumber
        Get
            Return Me.rowNumberField
        End Get
        Set
            Me.rowNumberField = value
        End Set
    End Property

    ''' <summary>
    ''' Serialized as a DeleteRow child of ServiceCommands when set; left out when Nothing.
    ''' </summary>
    Public Property DeleteRow() As DeleteRow
        Get
            Return Me.deleteRowField
        End Get
        Set
            Me.deleteRowField = value
        End Set
    End Property

    ''' <summary>
    ''' Setting this does not touch any other command field, so a caller can send an answer alone or
    ''' together with row commands.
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

''' <summary>
''' One payment method detail row: a DisplayName string, two Field values and its command bundle.
''' DisplayName is a plain String, so it serializes as a text element, while each Field property
''' serializes as a nested element built from whatever the Field object holds.
''' </summary>
<System.SerializableAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
Public Class AR303000BillingSettingsDefaultPaymentMethodPaymentMethodDetails

    Private displayNameField As String

    ''' <summary>
    ''' The long name is used as the XML element name without change; shortening the property would
    ''' make the serializer read and write a different element.
    ''' </summary>
    Private descriptionDetailIDPaymentMethodDetailDescrField As Field

    Private valueField As Field

    ''' <summary>
    ''' Links this row to its own command bundle; each row instance keeps its own reference and none
    ''' is shared through this class.
    ''' </summary>
    Private serviceCommandsField As AR303000BillingSettingsDefaultPaymentMethodPaymentMethodDetailsServiceCommands

    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set
            Me.displayNameField = value
        End Set
    End Property

    ''' <summary>
    ''' No conversion or trimming is applied; the getter returns exactly what the setter stored.
    ''' </summary>
    Public Property DescriptionDetailIDPaymentMethodDetailDescr() As Field
        Get
            Return Me.descriptionDetailIDPaymentMethodDetailDescrField
        End Get
        Set
            Me.descriptionDetailIDPaymentMethodDetailDescrField = value
        End Set
    End Property

    ''' <summary>
    ''' The property is named Value, the same name as the setter's implicit parameter.
    ''' </summary>
    Public Property Value() As Field
        Get
            Return Me.valueField
        End Get
        Set
            ' VB names are case-insensitive and the Set block's implicit parameter is called
            ' Value, so the lowercase value here binds to the incoming parameter, not to the
            ' property, and this line assigns the new value instead of recursing.
            Me.valueField = value
        End Set
    End Property

    ''' <summary>
    ''' Typed to the details-specific commands class, so a commands object of another section cannot
    ''' be assigned here even though several bundles share the same members.
    ''' </summary>
    Public Property ServiceCommands() As AR303000BillingSettingsDefaultPaymentMethodPaymentMethodDetailsServiceCommands
        Get
            Return Me.serviceCommandsField
        End Get
        Set
            Me.serviceCommandsField = value
        End Set
    End Property
End Class

''' <summary>
''' Command bundle for activity rows with five members: the four row commands plus Attachment. It
''' has the same shape as the Contacts bundle but stays a separate XML type because the type name
''' comes from the class name.
''' </summary>
<System.SerializableAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
Public Class AR303000ActivitiesServiceCommands

    Private newRowField As NewRow

    Private rowNumberField As RowNumber

    Private deleteRowField As DeleteRow

    Private dialogAnswerField As Answer

    ''' <summary>
    ''' Attachment appears only in bundles of this five-member shape and of the three-member
    ''' DeleteRow/DialogAnswer/Attachment shape; bundles with a Key member have no Attachment.
    ''' </summary>
    Private attachmentField As Attachment

    ''' <summary>
    ''' Plain accessor; a Nothing value simply means no NewRow element is written for this activity.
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

    ''' <summary>
    ''' Placed last in the class, so when set it follows the other commands in the serializer's
    ''' output order.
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

''' <summary>
''' One activity row, the widest class here: DisplayName, nineteen Field properties and the command
''' bundle. All nineteen values are Field objects, so this class does no parsing, formatting or
''' range checks of its own.
''' </summary>
<System.SerializableAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
Public Class AR303000Activities

    Private displayNameField As String

    ''' <summary>
    ''' The icon values are held as Field like every other column; nothing here treats them
    ''' differently from text columns.
    ''' </summary>
    Private isCompleteIconField As Field

    Private priorityIconField As Field

    Private reminderIconField As Field

    Private classIconField As Field

    Private typeField As Field

    Private summaryField As Field

    Private statusField As Field

    Private mailStatusField As Field

    Private releasedField As Field

    Private startDateField As Field

    Private createdAtField As Field

    Private timeSpentField As Field

    Private createdByCreatedByIDCreatorUsernameField As Field

    Private workgroupField As Field

    Private ownerField As Field

    Private projectField As Field

    Private projectTaskField As Field

    Private relatedEntityDescriptionField As Field

    Private noteTextField As Field

    Private serviceCommandsField As AR303000ActivitiesServiceCommands

    ''' <summary>
    ''' Each row class has its own DisplayName backing field; setting it on one activity has no
    ''' effect on any other instance.
    ''' </summary>
    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set
            Me.displayNameField = value
        End Set
    End Property

    Public Property IsCompleteIcon() As Field
        Get
            Return Me.isCompleteIconField
        End Get
        Set
            Me.isCompleteIconField = value
        End Set
    End Property

    Public Property PriorityIcon() As Field
        Get
            Return Me.priorityIconField
        End Get
        Set
            Me.priorityIconField = value
        End Set
    End Property

    Public Property ReminderIcon() As Field
        Get
            Return Me.reminderIconField
        End Get
        Set
            Me.reminderIconField = value
        End Set
    End Property

    Public Property ClassIcon() As Field
        Get
            Return Me.classIconField
        End Get
        Set
            Me.classIconField = value
        End Set
    End Property

    ''' <summary>
    ''' Because this property is named Type, an unqualified Type inside this class resolves to the
    ''' property rather than System.Type, so added code here that needs the system type must qualify
    ''' it.
    ''' </summary>
    Public Property Type() As Field
        Get
            Return Me.typeField
        End Get
        Set
            Me.typeField = value
        End Set
    End Property

    Public Property Summary() As Field
        Get
            Return Me.summaryField
        End Get
        Set
            Me.summaryField = value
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

    Public Property MailStatus() As Field
        Get
            Return Me.mailStatusField
        End Get
        Set
            Me.mailStatusField = value
        End Set
    End Property

    ''' <summary>
    ''' Held as a Field like the others; any true/false meaning lives inside the Field value, not in
    ''' this class.
    ''' </summary>
    Public Property Released() As Field
        Get
            Return Me.releasedField
        End Get
        Set
            Me.releasedField = value
        End Set
    End Property

    ''' <summary>
    ''' Dates are not typed as Date here; the Field object carries the value and this class never
    ''' compares or parses it.
    ''' </summary>
    Public Property StartDate() As Field
        Get
            Return Me.startDateField
        End Get
        Set
            Me.startDateField = value
        End Set
    End Property

    Public Property CreatedAt() As Field
        Get
            Return Me.createdAtField
        End Get
        Set
            Me.createdAtField = value
        End Set
    End Property

    ''' <summary>
    ''' No unit conversion happens in this class; whatever the Field holds is written as is.
    ''' </summary>
    Public Property TimeSpent() As Field
        Get
            Return Me.timeSpentField
        End Get
        Set
            Me.timeSpentField = value
        End Set
    End Property

    ''' <summary>
    ''' The repeated segments in this name are kept exactly, because the property name becomes the
    ''' element name.
    ''' </summary>
    Public Property CreatedByCreatedByIDCreatorUsername() As Field
        Get
            Return Me.createdByCreatedByIDCreatorUsernameField
        End Get
        Set
            Me.createdByCreatedByIDCreatorUsernameField = value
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

    Public Property Owner() As Field
        Get
            Return Me.ownerField
        End Get
        Set
            Me.ownerField = value
        End Set
    End Property

    Public Property Project() As Field
        Get
            Return Me.projectField
        End Get
        Set
            Me.projectField = value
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

    Public Property RelatedEntityDescription() As Field
        Get
            Return Me.relatedEntityDescriptionField
        End Get
        Set
            Me.relatedEntityDescriptionField = value
        End Set
    End Property

    ''' <summary>
    ''' NoteText also appears on the Contacts row, but the two properties are independent and belong
    ''' to different XML types.
    ''' </summary>
    Public Property NoteText() As Field
        Get
            Return Me.noteTextField
        End Get
        Set
            Me.noteTextField = value
        End Set
    End Property

    ''' <summary>
    ''' Typed to the activity commands class, so only the five-member activity bundle can be
    ''' attached here.
    ''' </summary>
    Public Property ServiceCommands() As AR303000ActivitiesServiceCommands
        Get
            Return Me.serviceCommandsField
        End Get
        Set
            Me.serviceCommandsField = value
        End Set
    End Property
End Class

''' <summary>
''' Command bundle for attribute rows: a KeyAttribute key plus the four row commands, with no
''' Attachment member.
''' </summary>
<System.SerializableAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
Public Class AR303000AttributesServiceCommands

    ''' <summary>
    ''' The brackets escape Key, a VB keyword, so the type named Key can be used; the brackets are
    ''' not part of the name.
    ''' </summary>
    Private keyAttributeField As [Key]

    Private newRowField As NewRow

    Private rowNumberField As RowNumber

    Private deleteRowField As DeleteRow

    Private dialogAnswerField As Answer

    ''' <summary>
    ''' Serialized as a KeyAttribute element; the property name, not the Key type name, decides the
    ''' element name.
    ''' </summary>
    Public Property KeyAttribute() As [Key]
        Get
            Return Me.keyAttributeField
        End Get
        Set
            Me.keyAttributeField = value
        End Set
    End Property

    ''' <summary>
    ''' Independent of KeyAttribute; the class does not require a key to be set before or after a
    ''' row command.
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
End Class

''' <summary>
''' One attribute row: DisplayName, Attribute, Required and Value Fields, and the command bundle.
''' </summary>
<System.SerializableAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
Public Class AR303000Attributes

    Private displayNameField As String

    Private attributeField As Field

    Private requiredField As Field

    Private valueField As Field

    Private serviceCommandsField As AR303000AttributesServiceCommands

    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set
            Me.displayNameField = value
        End Set
    End Property

    ''' <summary>
    ''' Inside this class the name Attribute refers to this property, so code added here that needs
    ''' System.Attribute should qualify it.
    ''' </summary>
    Public Property Attribute() As Field
        Get
            Return Me.attributeField
        End Get
        Set
            Me.attributeField = value
        End Set
    End Property

    ''' <summary>
    ''' Stored as a Field; this class applies no required-value check itself, whatever the name
    ''' suggests.
    ''' </summary>
    Public Property Required() As Field
        Get
            Return Me.requiredField
        End Get
        Set
            Me.requiredField = value
        End Set
    End Property

    ''' <summary>
    ''' Like the detail row, this property is named Value, and its setter assigns the incoming
    ''' parameter in the same way.
    ''' </summary>
    Public Property Value() As Field
        Get
            Return Me.valueField
        End Get
        Set
            Me.valueField = value
        End Set
    End Property

    ''' <summary>
    ''' Points to the attribute commands class, the one bundle that carries a KeyAttribute member.
    ''' </summary>
    Public Property ServiceCommands() As AR303000AttributesServiceCommands
        Get
            Return Me.serviceCommandsField
        End Get
        Set
            Me.serviceCommandsField = value
        End Set
    End Property
End Class

''' <summary>
''' Command bundle for payment method rows with the same four members as the detail commands class.
''' It is still a distinct XML type, so an instance of one cannot stand in for the other.
''' </summary>
<System.SerializableAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
Public Class AR303000PaymentMethodsServiceCommands

    Private newRowField As NewRow

    Private rowNumberField As RowNumber

    Private deleteRowField As DeleteRow

    Private dialogAnswerField As Answer

    ''' <summary>
    ''' A fresh PaymentMethods row leaves this Nothing until a caller sets it.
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
End Class

''' <summary>
''' One payment method row: DisplayName, six Field columns and its command bundle.
''' </summary>
<System.SerializableAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
Public Class AR303000PaymentMethods

    Private displayNameField As String

    ''' <summary>
    ''' IsDefault is a Field, not a Boolean, so nothing here stops several rows from being marked as
    ''' default.
    ''' </summary>
    Private isDefaultField As Field

    Private paymentMethodField As Field

    Private descriptionField As Field

    ''' <summary>
    ''' CashAccount lives on this row independently of CashAccountID on the default payment method
    ''' class; nothing here keeps the two in step.
    ''' </summary>
    Private cashAccountField As Field

    Private activeField As Field

    Private overrideField As Field

    Private serviceCommandsField As AR303000PaymentMethodsServiceCommands

    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set
            Me.displayNameField = value
        End Set
    End Property

    Public Property IsDefault() As Field
        Get
            Return Me.isDefaultField
        End Get
        Set
            Me.isDefaultField = value
        End Set
    End Property

    Public Property PaymentMethod() As Field
        Get
            Return Me.paymentMethodField
        End Get
        Set
            Me.paymentMethodField = value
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

    Public Property CashAccount() As Field
        Get
            Return Me.cashAccountField
        End Get
        Set
            Me.cashAccountField = value
        End Set
    End Property

    Public Property Active() As Field
        Get
            Return Me.activeField
        End Get
        Set
            Me.activeField = value
        End Set
    End Property

    ''' <summary>
    ''' Override is a VB reserved word, so it is bracketed here; the serializer still writes the
    ''' element as Override without brackets.
    ''' </summary>
    Public Property [Override]() As Field
        Get
            Return Me.overrideField
        End Get
        Set
            Me.overrideField = value
        End Set
    End Property

    ''' <summary>
    ''' Points to the four-member payment method bundle; none of its members is an Attachment.
    ''' </summary>
    Public Property ServiceCommands() As AR303000PaymentMethodsServiceCommands
        Get
            Return Me.serviceCommandsField
        End Get
        Set
            Me.serviceCommandsField = value
        End Set
    End Property
End Class

''' <summary>
''' Command bundle with three members: DeleteRow, DialogAnswer and Attachment, with no NewRow or
''' RowNumber. The credit verification, balance, GL account and shipping instruction bundles share
''' this shape.
''' </summary>
<System.SerializableAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
Public Class AR303000BillingSettingsDefaultPaymentMethodServiceCommands

    Private deleteRowField As DeleteRow

    Private dialogAnswerField As Answer

    Private attachmentField As Attachment

    ''' <summary>
    ''' Even without row-insertion commands, this bundle can still carry a DeleteRow object.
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
    ''' The Attachment slot is the only member this bundle shares with the activity and contact
    ''' bundles but not with the key-bearing ones.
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

''' <summary>
''' The default payment method section: DisplayName, four Field values and the three-member command
''' bundle.
''' </summary>
<System.SerializableAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
Public Class AR303000BillingSettingsDefaultPaymentMethod

    Private displayNameField As String

    ''' <summary>
    ''' Only the first letter of the property name is lowered to form this private name; private
    ''' fields are never serialized, so this name does not affect the XML.
    ''' </summary>
    Private cCProcessingCenterIDField As Field

    Private customerCCPIDField As Field

    Private cashAccountIDField As Field

    Private descrField As Field

    Private serviceCommandsField As AR303000BillingSettingsDefaultPaymentMethodServiceCommands

    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set
            Me.displayNameField = value
        End Set
    End Property

    Public Property CCProcessingCenterID() As Field
        Get
            Return Me.cCProcessingCenterIDField
        End Get
        Set
            Me.cCProcessingCenterIDField = value
        End Set
    End Property

    ''' <summary>
    ''' CustomerCCPID is used as the element name exactly as written.
    ''' </summary>
    Public Property CustomerCCPID() As Field
        Get
            Return Me.customerCCPIDField
        End Get
        Set
            Me.customerCCPIDField = value
        End Set
    End Property

    Public Property CashAccountID() As Field
        Get
            Return Me.cashAccountIDField
        End Get
        Set
            Me.cashAccountIDField = value
        End Set
    End Property

    ''' <summary>
    ''' The element is named Descr, unlike the Description property on the payment methods row; the
    ''' two are separate elements.
    ''' </summary>
    Public Property Descr() As Field
        Get
            Return Me.descrField
        End Get
        Set
            Me.descrField = value
        End Set
    End Property

    ''' <summary>
    ''' Typed to the three-member bundle, so NewRow and RowNumber cannot be sent for this section.
    ''' </summary>
    Public Property ServiceCommands() As AR303000BillingSettingsDefaultPaymentMethodServiceCommands
        Get
            Return Me.serviceCommandsField
        End Get
        Set
            Me.serviceCommandsField = value
        End Set
    End Property
End Class

''' <summary>
''' Three-member bundle for the credit verification section, identical in members to the default
''' payment method bundle but a separate XML type.
''' </summary>
<System.SerializableAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
Public Class AR303000GeneralInfoCreditVerificationRulesServiceCommands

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

''' <summary>
''' Credit verification section: DisplayName, four Field values and the command bundle. Balances and
''' the due date are Field objects rather than numeric or date types, so this class does no
''' arithmetic, rounding or comparison.
''' </summary>
<System.SerializableAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
Public Class AR303000GeneralInfoCreditVerificationRules

    Private displayNameField As String

    Private unreleasedBalanceField As Field

    Private openOrdersBalanceField As Field

    ''' <summary>
    ''' Held as given; this class does not derive it from the balances beside it or check it against
    ''' them.
    ''' </summary>
    Private remainingCreditLimitField As Field

    Private firstDueDateField As Field

    Private serviceCommandsField As AR303000GeneralInfoCreditVerificationRulesServiceCommands

    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set
            Me.displayNameField = value
        End Set
    End Property

    Public Property UnreleasedBalance() As Field
        Get
            Return Me.unreleasedBalanceField
        End Get
        Set
            Me.unreleasedBalanceField = value
        End Set
    End Property

    Public Property OpenOrdersBalance() As Field
        Get
            Return Me.openOrdersBalanceField
        End Get
        Set
            Me.openOrdersBalanceField = value
        End Set
    End Property

    Public Property RemainingCreditLimit() As Field
        Get
            Return Me.remainingCreditLimitField
        End Get
        Set
            Me.remainingCreditLimitField = value
        End Set
    End Property

    ''' <summary>
    ''' Stored unchanged; a Nothing value leaves FirstDueDate out of the message.
    ''' </summary>
    Public Property FirstDueDate() As Field
        Get
            Return Me.firstDueDateField
        End Get
        Set
            Me.firstDueDateField = value
        End Set
    End Property

    Public Property ServiceCommands() As AR303000GeneralInfoCreditVerificationRulesServiceCommands
        Get
            Return Me.serviceCommandsField
        End Get
        Set
            Me.serviceCommandsField = value
        End Set
    End Property
End Class

''' <summary>
''' Three-member bundle for the balance summary section.
''' </summary>
<System.SerializableAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
Public Class AR303000CustomerSummaryBalanceServiceCommands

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

''' <summary>
''' Balance summary section: DisplayName, three balance Fields and the command bundle.
''' </summary>
<System.SerializableAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
Public Class AR303000CustomerSummaryBalance

    Private displayNameField As String

    Private balanceField As Field

    ''' <summary>
    ''' Each balance is set and read independently; nothing here adds Balance and PrepaymentsBalance
    ''' together or relates them to ConsolidatedBalance.
    ''' </summary>
    Private consolidatedBalanceField As Field

    Private prepaymentsBalanceField As Field

    Private serviceCommandsField As AR303000CustomerSummaryBalanceServiceCommands

    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set
            Me.displayNameField = value
        End Set
    End Property

    Public Property Balance() As Field
        Get
            Return Me.balanceField
        End Get
        Set
            Me.balanceField = value
        End Set
    End Property

    Public Property ConsolidatedBalance() As Field
        Get
            Return Me.consolidatedBalanceField
        End Get
        Set
            Me.consolidatedBalanceField = value
        End Set
    End Property

    Public Property PrepaymentsBalance() As Field
        Get
            Return Me.prepaymentsBalanceField
        End Get
        Set
            Me.prepaymentsBalanceField = value
        End Set
    End Property

    ''' <summary>
    ''' Links to the balance summary bundle; setting it on one instance does not affect others.
    ''' </summary>
    Public Property ServiceCommands() As AR303000CustomerSummaryBalanceServiceCommands
        Get
            Return Me.serviceCommandsField
        End Get
        Set
            Me.serviceCommandsField = value
        End Set
    End Property
End Class

''' <summary>
''' Command bundle for salesperson rows and the only one with two keys, KeySalespersonID and
''' KeyLocationID, alongside the four row commands.
''' </summary>
<System.SerializableAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
Public Class AR303000SalespersonsServiceCommands

    ''' <summary>
    ''' Like the other Key member, its type name needs brackets because Key is a keyword.
    ''' </summary>
    Private keySalespersonIDField As [Key]

    Private keyLocationIDField As [Key]

    Private newRowField As NewRow

    Private rowNumberField As RowNumber

    Private deleteRowField As DeleteRow

    Private dialogAnswerField As Answer

    ''' <summary>
    ''' Set and serialized independently of KeyLocationID; this class does not require both keys
    ''' together.
    ''' </summary>
    Public Property KeySalespersonID() As [Key]
        Get
            Return Me.keySalespersonIDField
        End Get
        Set
            Me.keySalespersonIDField = value
        End Set
    End Property

    ''' <summary>
    ''' Declared after KeySalespersonID, so when both are set it follows that key in the
    ''' serializer's output.
    ''' </summary>
    Public Property KeyLocationID() As [Key]
        Get
            Return Me.keyLocationIDField
        End Get
        Set
            Me.keyLocationIDField = value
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

''' <summary>
''' One salesperson row: DisplayName, five Field columns and the command bundle. SalespersonID and
''' LocationID share their names with the two Key members of the bundle, but nothing here copies
''' values between them.
''' </summary>
<System.SerializableAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
Public Class AR303000Salespersons

    Private displayNameField As String

    Private salespersonIDField As Field

    Private nameField As Field

    Private locationIDField As Field

    Private locationNameField As Field

    Private defaultField As Field

    Private serviceCommandsField As AR303000SalespersonsServiceCommands

    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set
            Me.displayNameField = value
        End Set
    End Property

    Public Property SalespersonID() As Field
        Get
            Return Me.salespersonIDField
        End Get
        Set
            Me.salespersonIDField = value
        End Set
    End Property

    ''' <summary>
    ''' The name duplicates the Contacts row property, but each belongs to its own class and XML
    ''' type.
    ''' </summary>
    Public Property Name() As Field
        Get
            Return Me.nameField
        End Get
        Set
            Me.nameField = value
        End Set
    End Property

    Public Property LocationID() As Field
        Get
            Return Me.locationIDField
        End Get
        Set
            Me.locationIDField = value
        End Set
    End Property

    Public Property LocationName() As Field
        Get
            Return Me.locationNameField
        End Get
        Set
            Me.locationNameField = value
        End Set
    End Property

    ''' <summary>
    ''' Default is a VB reserved word, so the property is bracketed; the serializer writes it as
    ''' Default.
    ''' </summary>
    Public Property [Default]() As Field
        Get
            Return Me.defaultField
        End Get
        Set
            Me.defaultField = value
        End Set
    End Property

    Public Property ServiceCommands() As AR303000SalespersonsServiceCommands
        Get
            Return Me.serviceCommandsField
        End Get
        Set
            Me.serviceCommandsField = value
        End Set
    End Property
End Class

''' <summary>
''' Five-member bundle for contact rows, with the same members as the activity bundle.
''' </summary>
<System.SerializableAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
Public Class AR303000ContactsServiceCommands

    Private newRowField As NewRow

    Private rowNumberField As RowNumber

    Private deleteRowField As DeleteRow

    Private dialogAnswerField As Answer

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

    ''' <summary>
    ''' Attachment sits last in the declaration order, as in the activity bundle.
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

''' <summary>
''' One contact row: DisplayName, seven Field columns and the command bundle.
''' </summary>
<System.SerializableAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
Public Class AR303000Contacts

    Private displayNameField As String

    ''' <summary>
    ''' Active is a Field here, as on the payment methods row; the class does not filter or check
    ''' it.
    ''' </summary>
    Private activeField As Field

    Private positionField As Field

    Private nameField As Field

    Private cityField As Field

    Private emailField As Field

    ''' <summary>
    ''' The digit in Phone1 is part of the element name; there is no Phone2 in this class.
    ''' </summary>
    Private phone1Field As Field

    Private noteTextField As Field

    Private serviceCommandsField As AR303000ContactsServiceCommands

    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set
            Me.displayNameField = value
        End Set
    End Property

    Public Property Active() As Field
        Get
            Return Me.activeField
        End Get
        Set
            Me.activeField = value
        End Set
    End Property

    Public Property Position() As Field
        Get
            Return Me.positionField
        End Get
        Set
            Me.positionField = value
        End Set
    End Property

    Public Property Name() As Field
        Get
            Return Me.nameField
        End Get
        Set
            Me.nameField = value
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

    Public Property Email() As Field
        Get
            Return Me.emailField
        End Get
        Set
            Me.emailField = value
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

    Public Property NoteText() As Field
        Get
            Return Me.noteTextField
        End Get
        Set
            Me.noteTextField = value
        End Set
    End Property

    ''' <summary>
    ''' Points to the five-member contact bundle.
    ''' </summary>
    Public Property ServiceCommands() As AR303000ContactsServiceCommands
        Get
            Return Me.serviceCommandsField
        End Get
        Set
            Me.serviceCommandsField = value
        End Set
    End Property
End Class

''' <summary>
''' Three-member bundle for the GL accounts section.
''' </summary>
<System.SerializableAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
Public Class AR303000GLAccountsServiceCommands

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

''' <summary>
''' GL accounts section: DisplayName and four Account/Sub Field pairs, AR, Sales, Discount and
''' Freight, plus the command bundle. Each half of a pair is set on its own; nothing requires the
''' Sub to be set when its Account is.
''' </summary>
<System.SerializableAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
Public Class AR303000GLAccounts

    Private displayNameField As String

    Private aRAccountField As Field

    Private aRSubField As Field

    Private salesAccountField As Field

    Private salesSubField As Field

    Private discountAccountField As Field

    Private discountSubField As Field

    Private freightAccountField As Field

    Private freightSubField As Field

    Private serviceCommandsField As AR303000GLAccountsServiceCommands

    Public Property DisplayName() As String
        Get
            Return Me.displayNameField
        End Get
        Set
            Me.displayNameField = value
        End Set
    End Property

    ''' <summary>
    ''' Declared first among the pairs, so ARAccount and ARSub lead the serializer's output for this
    ''' section.
    ''' </summary>
    Public Property ARAccount() As Field
        Get
            Return Me.aRAccountField
        End Get
        Set
            Me.aRAccountField = value
        End Set
    End Property

    Public Property ARSub() As Field
        Get
            Return Me.aRSubField
        End Get
        Set
            Me.aRSubField = value
        End Set
    End Property

    Public Property SalesAccount() As Field
        Get
            Return Me.salesAccountField
        End Get
        Set
            Me.salesAccountField = value
        End Set
    End Property

    Public Property SalesSub() As Field
        Get
            Return Me.salesSubField
        End Get
        Set
            Me.salesSubField = value
        End Set
    End Property

    Public Property DiscountAccount() As Field
        Get
            Return Me.discountAccountField
        End Get
        Set
            Me.discountAccountField = value
        End Set
    End Property

    Public Property DiscountSub() As Field
        Get
            Return Me.discountSubField
        End Get
        Set
            Me.discountSubField = value
        End Set
    End Property

    ''' <summary>
    ''' The last pair, FreightAccount and FreightSub, follows the discount pair in output order.
    ''' </summary>
    Public Property FreightAccount() As Field
        Get
            Return Me.freightAccountField
        End Get
        Set
            Me.freightAccountField = value
        End Set
    End Property

    Public Property FreightSub() As Field
        Get
            Return Me.freightSubField
        End Get
        Set
            Me.freightSubField = value
        End Set
    End Property

    ''' <summary>
    ''' Typed to the GL accounts bundle, so only DeleteRow, DialogAnswer and Attachment can travel
    ''' with it.
    ''' </summary>
    Public Property ServiceCommands() As AR303000GLAccountsServiceCommands
        Get
            Return Me.serviceCommandsField
        End Get
        Set
            Me.serviceCommandsField = value
        End Set
    End Property
End Class

''' <summary>
''' Three-member bundle for the shipping instructions section, shaped like the other
''' DeleteRow/DialogAnswer/Attachment bundles. No section class declared here has a property of this
''' type.
''' </summary>
<System.SerializableAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
Public Class AR303000DeliverySettingsShippingInstructionsServiceCommands

    Private deleteRowField As DeleteRow

    Private dialogAnswerField As Answer

    Private attachmentField As Attachment

    ''' <summary>
    ''' Plain accessor; like every property here it does no validation and simply stores what it is
    ''' given.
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
    ''' Serialized as an Attachment child when set and left out when Nothing.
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
