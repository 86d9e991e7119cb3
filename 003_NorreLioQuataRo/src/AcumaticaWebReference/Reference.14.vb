' Plain data classes carry one customer record's screen sections to and from an XML web service,
' each serialized by XmlSerializer under the generic namespace named in its XmlType attribute.
' Each section class holds a DisplayName string, a set of Field-typed values and a ServiceCommands
' property typed to its own companion class. Most companions hold DeleteRow, DialogAnswer and
' Attachment slots, and the customer summary companion adds key, every-value and filter members.
' No class holds logic: every property reads or writes one private backing field with no checks,
' so whatever the caller sets, including Nothing, is what the serializer sees. No call order is
' required; properties may be set in any order before serializing, and XmlSerializer can equally
' fill them when it reads XML.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace AcumaticaWebReference
    
    ''' <summary>
    ''' The same attributes sit on every class below. GeneratedCode records the producing tool name
    ''' and version string. Serializable allows runtime serialization of the private fields, and
    ''' DebuggerStepThrough makes the debugger step over these accessors. DesignerCategory("code")
    ''' opens the file in the code editor rather than a designer. XmlType places the type in the
    ''' generic namespace and, since no TypeName is given, names the XML type after the class. This
    ''' class is the default-payment-method section of the billing settings: one Field value beside
    ''' DisplayName, plus its own ServiceCommands companion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class AR303000BillingSettingsDefaultPaymentMethodDefaultPaymentMethod
        
        ''' <summary>
        ''' Kept as a plain String rather than a Field, so it serializes as simple text; it starts
        ''' as Nothing, and XmlSerializer writes no element for a Nothing reference by default.
        ''' </summary>
        Private displayNameField As String
        
        ''' <summary>
        ''' Starts as Nothing like every field in this file. No class declares a constructor, so VB
        ''' supplies the public parameterless one that XmlSerializer needs to create instances while
        ''' reading.
        ''' </summary>
        Private defaultPaymentMethodField As Field
        
        ''' <summary>
        ''' Typed to this section's own companion class. The other ServiceCommands classes have the
        ''' same members but are distinct types, so assigning one section's commands object here
        ''' fails to compile even with Option Strict Off.
        ''' </summary>
        Private serviceCommandsField As AR303000BillingSettingsDefaultPaymentMethodDefaultPaymentMethodServiceCommands
        
        ''' <summary>
        ''' The element name comes from the property name because no XmlElement attribute overrides
        ''' it, so renaming this property renames the element in the serialized XML.
        ''' </summary>
        Public Property DisplayName() As String
            Get
                ' Returns exactly what was last stored; nothing is created lazily, so a fresh
                ' instance returns Nothing.
                Return Me.displayNameField
            End Get
            Set
                ' Stores the value as given with no trimming or validation; a caller who wants the
                ' element left out of the XML assigns Nothing.
                Me.displayNameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The only data value of this section; whatever is assigned is serialized as an element
        ''' named DefaultPaymentMethod.
        ''' </summary>
        Public Property DefaultPaymentMethod() As Field
            Get
                Return Me.defaultPaymentMethodField
            End Get
            Set
                Me.defaultPaymentMethodField = value
            End Set
        End Property
        
        ''' <summary>
        ''' On a fresh instance this returns Nothing, so a caller must assign a new companion object
        ''' before setting its members, or a NullReferenceException follows.
        ''' </summary>
        Public Property ServiceCommands() As AR303000BillingSettingsDefaultPaymentMethodDefaultPaymentMethodServiceCommands
            Get
                Return Me.serviceCommandsField
            End Get
            Set
                Me.serviceCommandsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Command companion for the print-and-email section. Its three members match those of every
    ''' other companion except the customer summary one, yet it remains a separate XML type named
    ''' after this class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class AR303000BillingSettingsPrintAndEmailSettingsServiceCommands
        
        ''' <summary>
        ''' Like every command slot, it stays Nothing until a caller assigns it, and while Nothing
        ''' it is left out of the XML.
        ''' </summary>
        Private deleteRowField As DeleteRow
        
        Private dialogAnswerField As Answer
        
        Private attachmentField As Attachment
        
        ''' <summary>
        ''' Named after its own type, so the element name DeleteRow comes from the property and
        ''' would stay the same if the type were renamed.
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
        ''' The property name DialogAnswer differs from its type Answer, and the element takes the
        ''' property name, not the type name.
        ''' </summary>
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
    ''' Print-and-email section of the billing settings. It holds eight Field values covering
    ''' invoices, dunning letters and statements, plus statement type and multi-currency statements,
    ''' alongside DisplayName and ServiceCommands.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class AR303000BillingSettingsPrintAndEmailSettings
        
        Private displayNameField As String
        
        ''' <summary>
        ''' Send-by-email and print values come in pairs for each document kind; the class keeps
        ''' them as independent Field objects and enforces no relation between the two members of a
        ''' pair.
        ''' </summary>
        Private sendInvoicesByEmailField As Field
        
        Private printInvoicesField As Field
        
        Private sendDunningLettersByEmailField As Field
        
        Private printDunningLettersField As Field
        
        Private sendStatementsByEmailField As Field
        
        Private printStatementsField As Field
        
        ''' <summary>
        ''' Held as a generic Field like the flags around it, so nothing here limits which statement
        ''' types may be sent.
        ''' </summary>
        Private statementTypeField As Field
        
        Private multiCurrencyStatementsField As Field
        
        Private serviceCommandsField As AR303000BillingSettingsPrintAndEmailSettingsServiceCommands
        
        Public Property DisplayName() As String
            Get
                Return Me.displayNameField
            End Get
            Set
                Me.displayNameField = value
            End Set
        End Property
        
        Public Property SendInvoicesByEmail() As Field
            Get
                Return Me.sendInvoicesByEmailField
            End Get
            Set
                ' A setter raises no change notification and updates no other member, so setting
                ' SendInvoicesByEmail leaves PrintInvoices exactly as it was.
                Me.sendInvoicesByEmailField = value
            End Set
        End Property
        
        Public Property PrintInvoices() As Field
            Get
                Return Me.printInvoicesField
            End Get
            Set
                Me.printInvoicesField = value
            End Set
        End Property
        
        Public Property SendDunningLettersByEmail() As Field
            Get
                Return Me.sendDunningLettersByEmailField
            End Get
            Set
                ' The same applies to the dunning-letter pair: each setter writes only its own
                ' backing field.
                Me.sendDunningLettersByEmailField = value
            End Set
        End Property
        
        Public Property PrintDunningLetters() As Field
            Get
                Return Me.printDunningLettersField
            End Get
            Set
                Me.printDunningLettersField = value
            End Set
        End Property
        
        Public Property SendStatementsByEmail() As Field
            Get
                Return Me.sendStatementsByEmailField
            End Get
            Set
                Me.sendStatementsByEmailField = value
            End Set
        End Property
        
        Public Property PrintStatements() As Field
            Get
                Return Me.printStatementsField
            End Get
            Set
                Me.printStatementsField = value
            End Set
        End Property
        
        Public Property StatementType() As Field
            Get
                Return Me.statementTypeField
            End Get
            Set
                Me.statementTypeField = value
            End Set
        End Property
        
        Public Property MultiCurrencyStatements() As Field
            Get
                Return Me.multiCurrencyStatementsField
            End Get
            Set
                Me.multiCurrencyStatementsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Must be assigned before its DeleteRow, DialogAnswer or Attachment can be set, because
        ''' the getter hands back Nothing until then.
        ''' </summary>
        Public Property ServiceCommands() As AR303000BillingSettingsPrintAndEmailSettingsServiceCommands
            Get
                Return Me.serviceCommandsField
            End Get
            Set
                Me.serviceCommandsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Companion for the parent-info section, with the same three command slots as the others but
    ''' its own XML type name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class AR303000BillingSettingsParentInfoServiceCommands
        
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
    ''' Parent-account section: a ParentAccount value plus two consolidation values. The class does
    ''' not tie the consolidation values to whether ParentAccount is set, so any combination can be
    ''' sent.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class AR303000BillingSettingsParentInfo
        
        Private displayNameField As String
        
        Private parentAccountField As Field
        
        ''' <summary>
        ''' An independent Field, so consolidating the balance and consolidating statements are set
        ''' and serialized separately.
        ''' </summary>
        Private consolidateBalanceField As Field
        
        Private consolidateStatementsField As Field
        
        Private serviceCommandsField As AR303000BillingSettingsParentInfoServiceCommands
        
        Public Property DisplayName() As String
            Get
                Return Me.displayNameField
            End Get
            Set
                Me.displayNameField = value
            End Set
        End Property
        
        Public Property ParentAccount() As Field
            Get
                Return Me.parentAccountField
            End Get
            Set
                ' Stores the value as given; the class checks no account against anything.
                Me.parentAccountField = value
            End Set
        End Property
        
        Public Property ConsolidateBalance() As Field
            Get
                Return Me.consolidateBalanceField
            End Get
            Set
                Me.consolidateBalanceField = value
            End Set
        End Property
        
        Public Property ConsolidateStatements() As Field
            Get
                Return Me.consolidateStatementsField
            End Get
            Set
                Me.consolidateStatementsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Typed to the parent-info companion, which is a different class from the billing
        ''' sections' companions despite the matching members.
        ''' </summary>
        Public Property ServiceCommands() As AR303000BillingSettingsParentInfoServiceCommands
            Get
                Return Me.serviceCommandsField
            End Get
            Set
                Me.serviceCommandsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Companion for the bill-to address section; its XML type name follows this class name, not
    ''' its members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class AR303000BillingSettingsBillToAddressSameAsMainServiceCommands
        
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
    ''' Bill-to address section holding only SameAsMain. It is a separate type from the bill-to
    ''' contact section below even though both have identical members, so instances of one cannot
    ''' stand in for the other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class AR303000BillingSettingsBillToAddressSameAsMain
        
        Private displayNameField As String
        
        ''' <summary>
        ''' The section's single data value. When it is Nothing, the serialized section carries at
        ''' most DisplayName and ServiceCommands.
        ''' </summary>
        Private sameAsMainField As Field
        
        Private serviceCommandsField As AR303000BillingSettingsBillToAddressSameAsMainServiceCommands
        
        Public Property DisplayName() As String
            Get
                Return Me.displayNameField
            End Get
            Set
                Me.displayNameField = value
            End Set
        End Property
        
        Public Property SameAsMain() As Field
            Get
                Return Me.sameAsMainField
            End Get
            Set
                Me.sameAsMainField = value
            End Set
        End Property
        
        Public Property ServiceCommands() As AR303000BillingSettingsBillToAddressSameAsMainServiceCommands
            Get
                Return Me.serviceCommandsField
            End Get
            Set
                Me.serviceCommandsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Companion for the bill-to contact section, mirroring the address companion above member for
    ''' member.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class AR303000BillingSettingsBillToContactSameAsMainServiceCommands
        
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
    ''' Bill-to contact section, shaped like the address section: DisplayName, one SameAsMain value
    ''' and its own companion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class AR303000BillingSettingsBillToContactSameAsMain
        
        Private displayNameField As String
        
        Private sameAsMainField As Field
        
        Private serviceCommandsField As AR303000BillingSettingsBillToContactSameAsMainServiceCommands
        
        Public Property DisplayName() As String
            Get
                Return Me.displayNameField
            End Get
            Set
                Me.displayNameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shares the name SameAsMain with the address section's property, but each lives in its
        ''' own class, so setting one leaves the other untouched.
        ''' </summary>
        Public Property SameAsMain() As Field
            Get
                Return Me.sameAsMainField
            End Get
            Set
                Me.sameAsMainField = value
            End Set
        End Property
        
        Public Property ServiceCommands() As AR303000BillingSettingsBillToContactSameAsMainServiceCommands
            Get
                Return Me.serviceCommandsField
            End Get
            Set
                Me.serviceCommandsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Companion for the credit verification rules section.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class AR303000GeneralInfoCreditVerificationRulesCreditVerificationServiceCommands
        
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
    ''' Credit verification rules section holding CreditVerification, CreditLimit and
    ''' CreditDaysPastDue values. Because limits travel as Field objects, no numeric range or sign
    ''' is checked here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class AR303000GeneralInfoCreditVerificationRulesCreditVerification
        
        Private displayNameField As String
        
        Private creditVerificationField As Field
        
        ''' <summary>
        ''' Any Field object is accepted, including Nothing; Nothing drops the element from the XML
        ''' rather than sending an empty limit.
        ''' </summary>
        Private creditLimitField As Field
        
        Private creditDaysPastDueField As Field
        
        Private serviceCommandsField As AR303000GeneralInfoCreditVerificationRulesCreditVerificationServiceCommands
        
        Public Property DisplayName() As String
            Get
                Return Me.displayNameField
            End Get
            Set
                Me.displayNameField = value
            End Set
        End Property
        
        Public Property CreditVerification() As Field
            Get
                Return Me.creditVerificationField
            End Get
            Set
                Me.creditVerificationField = value
            End Set
        End Property
        
        Public Property CreditLimit() As Field
            Get
                Return Me.creditLimitField
            End Get
            Set
                Me.creditLimitField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Kept separate from CreditLimit, so either may be set without the other.
        ''' </summary>
        Public Property CreditDaysPastDue() As Field
            Get
                Return Me.creditDaysPastDueField
            End Get
            Set
                Me.creditDaysPastDueField = value
            End Set
        End Property
        
        Public Property ServiceCommands() As AR303000GeneralInfoCreditVerificationRulesCreditVerificationServiceCommands
            Get
                Return Me.serviceCommandsField
            End Get
            Set
                Me.serviceCommandsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Companion for the financial settings section, holding the same three command slots.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class AR303000GeneralInfoFinancialSettingsServiceCommands
        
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
    ''' The largest section, with twelve Field values. Some come in natural pairs, such as
    ''' CurrencyID with EnableCurrencyOverride, CurrRateType with EnableRateOverride, and
    ''' WriteOffLimit with EnableWriteOffs. The class keeps each one as an independent Field and
    ''' applies none of these relations itself.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class AR303000GeneralInfoFinancialSettings
        
        Private displayNameField As String
        
        ''' <summary>
        ''' Used as the name stands; stored and serialized like any other Field in the section.
        ''' </summary>
        Private donorField As Field
        
        Private customerClassField As Field
        
        Private termsField As Field
        
        Private statementCycleIDField As Field
        
        Private autoApplyPaymentsField As Field
        
        Private applyOverdueChargesField As Field
        
        Private enableWriteOffsField As Field
        
        ''' <summary>
        ''' Not linked to EnableWriteOffs: a limit can be assigned while the enable value is Nothing
        ''' or absent.
        ''' </summary>
        Private writeOffLimitField As Field
        
        Private currencyIDField As Field
        
        ''' <summary>
        ''' The override switch and CurrencyID are separate members. Setting one changes neither the
        ''' other nor CurrRateType.
        ''' </summary>
        Private enableCurrencyOverrideField As Field
        
        Private currRateTypeField As Field
        
        Private enableRateOverrideField As Field
        
        Private serviceCommandsField As AR303000GeneralInfoFinancialSettingsServiceCommands
        
        Public Property DisplayName() As String
            Get
                Return Me.displayNameField
            End Get
            Set
                Me.displayNameField = value
            End Set
        End Property
        
        Public Property Donor() As Field
            Get
                Return Me.donorField
            End Get
            Set
                Me.donorField = value
            End Set
        End Property
        
        Public Property CustomerClass() As Field
            Get
                Return Me.customerClassField
            End Get
            Set
                Me.customerClassField = value
            End Set
        End Property
        
        Public Property Terms() As Field
            Get
                Return Me.termsField
            End Get
            Set
                Me.termsField = value
            End Set
        End Property
        
        Public Property StatementCycleID() As Field
            Get
                Return Me.statementCycleIDField
            End Get
            Set
                Me.statementCycleIDField = value
            End Set
        End Property
        
        Public Property AutoApplyPayments() As Field
            Get
                Return Me.autoApplyPaymentsField
            End Get
            Set
                Me.autoApplyPaymentsField = value
            End Set
        End Property
        
        Public Property ApplyOverdueCharges() As Field
            Get
                Return Me.applyOverdueChargesField
            End Get
            Set
                Me.applyOverdueChargesField = value
            End Set
        End Property
        
        Public Property EnableWriteOffs() As Field
            Get
                Return Me.enableWriteOffsField
            End Get
            Set
                Me.enableWriteOffsField = value
            End Set
        End Property
        
        Public Property WriteOffLimit() As Field
            Get
                Return Me.writeOffLimitField
            End Get
            Set
                Me.writeOffLimitField = value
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
        
        Public Property EnableCurrencyOverride() As Field
            Get
                Return Me.enableCurrencyOverrideField
            End Get
            Set
                Me.enableCurrencyOverrideField = value
            End Set
        End Property
        
        Public Property CurrRateType() As Field
            Get
                Return Me.currRateTypeField
            End Get
            Set
                Me.currRateTypeField = value
            End Set
        End Property
        
        Public Property EnableRateOverride() As Field
            Get
                Return Me.enableRateOverrideField
            End Get
            Set
                Me.enableRateOverrideField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Points to the financial settings companion; it must be created and assigned before any
        ''' command slot can be set through it.
        ''' </summary>
        Public Property ServiceCommands() As AR303000GeneralInfoFinancialSettingsServiceCommands
            Get
                Return Me.serviceCommandsField
            End Get
            Set
                Me.serviceCommandsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Companion for the general info section.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class AR303000GeneralInfoServiceCommands
        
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
    ''' General info section with only an AccountRef value. The credit verification and financial
    ''' settings classes carry GeneralInfo in their names, but they are not members of this class,
    ''' and nothing here links to them. For example, an instance with just AccountRef assigned
    ''' serializes one AccountRef element and omits DisplayName and ServiceCommands, since both are
    ''' Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class AR303000GeneralInfo
        
        Private displayNameField As String
        
        Private accountRefField As Field
        
        Private serviceCommandsField As AR303000GeneralInfoServiceCommands
        
        Public Property DisplayName() As String
            Get
                Return Me.displayNameField
            End Get
            Set
                Me.displayNameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The element is named AccountRef after the property; it is the only Field this section
        ''' carries.
        ''' </summary>
        Public Property AccountRef() As Field
            Get
                Return Me.accountRefField
            End Get
            Set
                Me.accountRefField = value
            End Set
        End Property
        
        Public Property ServiceCommands() As AR303000GeneralInfoServiceCommands
            Get
                Return Me.serviceCommandsField
            End Get
            Set
                Me.serviceCommandsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' The only companion with more than the three common command slots. It adds KeyCustomerID of
    ''' type Key, EveryCustomerID of type EveryValue and four filter Fields, declared ahead of
    ''' DeleteRow, DialogAnswer and Attachment.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class AR303000CustomerSummaryServiceCommands
        
        ''' <summary>
        ''' Typed as Key, unlike the Field values of the sections, and the class treats it as a
        ''' plain slot to assign.
        ''' </summary>
        Private keyCustomerIDField As Key
        
        ''' <summary>
        ''' Typed as EveryValue and stored unchanged; the class does not relate it to KeyCustomerID,
        ''' so both can be set at once.
        ''' </summary>
        Private everyCustomerIDField As EveryValue
        
        ''' <summary>
        ''' The filter values are plain Field objects like the section values. Setting several
        ''' filters just stores several objects, and this class does no combining.
        ''' </summary>
        Private filterPhone1Field As Field
        
        Private filterCityField As Field
        
        Private filterCountryField As Field
        
        Private filterEmailField As Field
        
        Private deleteRowField As DeleteRow
        
        Private dialogAnswerField As Answer
        
        Private attachmentField As Attachment
        
        Public Property KeyCustomerID() As Key
            Get
                Return Me.keyCustomerIDField
            End Get
            Set
                ' Stores the Key as given. No check ties it to the summary's CustomerID value.
                Me.keyCustomerIDField = value
            End Set
        End Property
        
        Public Property EveryCustomerID() As EveryValue
            Get
                Return Me.everyCustomerIDField
            End Get
            Set
                Me.everyCustomerIDField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Phone, city, country and email filters each write only their own backing field, so they
        ''' can be set in any combination or order.
        ''' </summary>
        Public Property FilterPhone1() As Field
            Get
                Return Me.filterPhone1Field
            End Get
            Set
                Me.filterPhone1Field = value
            End Set
        End Property
        
        Public Property FilterCity() As Field
            Get
                Return Me.filterCityField
            End Get
            Set
                Me.filterCityField = value
            End Set
        End Property
        
        Public Property FilterCountry() As Field
            Get
                Return Me.filterCountryField
            End Get
            Set
                Me.filterCountryField = value
            End Set
        End Property
        
        Public Property FilterEmail() As Field
            Get
                Return Me.filterEmailField
            End Get
            Set
                Me.filterEmailField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The common command slots follow the customer-specific ones, with the same names as in
        ''' every other companion.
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
    
    ''' <summary>
    ''' Customer summary section with CustomerID, CustomerName, Status and NoteText values. Its
    ''' companion is the larger CustomerSummaryServiceCommands class, so the key and filter slots
    ''' are reached through ServiceCommands here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class AR303000CustomerSummary
        
        Private displayNameField As String
        
        Private customerIDField As Field
        
        Private customerNameField As Field
        
        Private statusField As Field
        
        Private noteTextField As Field
        
        Private serviceCommandsField As AR303000CustomerSummaryServiceCommands
        
        Public Property DisplayName() As String
            Get
                Return Me.displayNameField
            End Get
            Set
                Me.displayNameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Distinct from ServiceCommands.KeyCustomerID: this member is a Field value of the
        ''' summary, while the other is a Key-typed slot in the companion, and the class copies
        ''' nothing between them.
        ''' </summary>
        Public Property CustomerID() As Field
            Get
                Return Me.customerIDField
            End Get
            Set
                Me.customerIDField = value
            End Set
        End Property
        
        Public Property CustomerName() As Field
            Get
                Return Me.customerNameField
            End Get
            Set
                Me.customerNameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Stored and serialized as given, with no restriction on which status values are allowed.
        ''' </summary>
        Public Property Status() As Field
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Carries free note text as a Field; the class does not limit its length.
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
        ''' Typed to the customer summary companion, the only one exposing key and filter slots, so
        ''' these are unavailable through any other section's ServiceCommands.
        ''' </summary>
        Public Property ServiceCommands() As AR303000CustomerSummaryServiceCommands
            Get
                Return Me.serviceCommandsField
            End Get
            Set
                ' Replaces the whole companion object, so any command slots set on the previous
                ' one are no longer reachable from this section.
                Me.serviceCommandsField = value
            End Set
        End Property
    End Class
    
End Namespace
