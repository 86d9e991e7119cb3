Namespace AcumaticaWebReference

    ''' <summary>
    ''' Every class in this file carries the same five attributes. XmlTypeAttribute puts the type in
    ''' the generic namespace. XmlSerializer matches XML by that namespace, the class name and the
    ''' property names, so changing any of them breaks the exchange of XML between this client and
    ''' the service. GeneratedCodeAttribute marks the file as tool output, and regenerating the web
    ''' reference rewrites it, so hand edits here are lost. DesignerCategory("code") makes Visual
    ''' Studio open the file as code rather than in a designer. DebuggerStepThrough makes the
    ''' debugger step over these accessors rather than into them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class SO303000DocumentDetails

        ''' <summary>
        ''' DisplayName is the only String member; every other data member is a Field or a command
        ''' class. XmlSerializer writes no element for a String that is Nothing.
        ''' </summary>
        Private displayNameField As String

        ''' <summary>
        ''' No member has an initialiser, so each one starts at its type's default. The object
        ''' carries only what the caller assigns.
        ''' </summary>
        Private branchField As Field

        ''' <summary>
        ''' The private field names are the property names with the first letter lowered.
        ''' XmlSerializer reads only the public properties, so these names never reach the XML.
        ''' SerializableAttribute runtime serialization, however, records the private fields by
        ''' name, so renaming a field changes that form instead.
        ''' </summary>
        Private tranTypeField As Field

        Private referenceNbrField As Field

        Private lineNbrField As Field

        ''' <summary>
        ''' LineType is held apart from InventoryID and Account. This class requires neither of them
        ''' for any LineType, so which members a row carries is up to the caller.
        ''' </summary>
        Private lineTypeField As Field

        Private shipmentNbrField As Field

        Private orderTypeField As Field

        ''' <summary>
        ''' OrderType, OrderNbr and the later OrderLineNbr are unrelated members in this class. None
        ''' is filled from another, so a row that refers to an order carries only the ones the
        ''' caller assigns.
        ''' </summary>
        Private orderNbrField As Field

        ''' <summary>
        ''' InventoryID is not looked up or checked against UOM or TransactionDescr. Assigning it
        ''' leaves both of those as they were.
        ''' </summary>
        Private inventoryIDField As Field

        Private transactionDescrField As Field

        ''' <summary>
        ''' Quantity, UnitPrice and Amount are not tied together in this class. Suppose a row is
        ''' given a Field for a quantity of 2 and one for a unit price of 5. It does not get an
        ''' Amount of 10; Amount keeps what was last assigned to it, or its default if it was never
        ''' set.
        ''' </summary>
        Private quantityField As Field

        ''' <summary>
        ''' The field is spelled uOMField, but the element name comes from the property, so it is
        ''' written as UOM. Only the property name has to match the XML.
        ''' </summary>
        Private uOMField As Field

        Private unitPriceField As Field

        ''' <summary>
        ''' ManualPrice is stored beside UnitPrice, but setting it does not lock, copy or clear
        ''' UnitPrice. Setting UnitPrice does not change ManualPrice either.
        ''' </summary>
        Private manualPriceField As Field

        Private discountPercentField As Field

        Private discountAmountField As Field

        ''' <summary>
        ''' ManualDiscount sits with DiscountPercent and DiscountAmount, but the class keeps no rule
        ''' among the three. Any combination of them, set or unset, is stored and sent as given.
        ''' </summary>
        Private manualDiscountField As Field

        ''' <summary>
        ''' DiscountCode and DiscountSequence are independent members. A code can be held without a
        ''' sequence, or the reverse, and neither is validated here.
        ''' </summary>
        Private discountCodeField As Field

        Private discountSequenceField As Field

        Private amountField As Field

        ''' <summary>
        ''' Account and Subaccount are separate members. Changing Account leaves Subaccount as it
        ''' was, so a caller moving a row to another account has to assign both.
        ''' </summary>
        Private accountField As Field

        ''' <summary>
        ''' Description and TransactionDescr are two distinct elements on the same row, and neither
        ''' is copied into the other.
        ''' </summary>
        Private descriptionField As Field

        Private subaccountField As Field

        ''' <summary>
        ''' ProjectTask is not checked against the summary's Project. A row can carry a task while
        ''' the header's Project is unset or different.
        ''' </summary>
        Private projectTaskField As Field

        Private salespersonIDField As Field

        ''' <summary>
        ''' A row's TaxCategory is not compared with the CustomerTaxZone held on
        ''' SO303000FinancialDetails. Each is sent exactly as assigned.
        ''' </summary>
        Private taxCategoryField As Field

        ''' <summary>
        ''' OrderLineNbr and LineNbr are different elements with no link between them. Setting one
        ''' leaves the other untouched, and nothing checks that they agree.
        ''' </summary>
        Private orderLineNbrField As Field

        ''' <summary>
        ''' This NoteText and the summary's NoteText share a name but belong to different classes. A
        ''' note set on a row does not appear on the header, and the reverse holds too.
        ''' </summary>
        Private noteTextField As Field

        ''' <summary>
        ''' ServiceCommands is declared last, so it is written after every Field element of the row.
        ''' Its type is SO303000DocumentDetailsServiceCommands, and a command object built for
        ''' another section does not fit.
        ''' </summary>
        Private serviceCommandsField As SO303000DocumentDetailsServiceCommands

        ''' <summary>
        ''' XmlSerializer writes the public read/write properties as elements in declaration order,
        ''' so reordering them changes the order of elements sent. Each property name becomes an
        ''' element name, so a rename changes the XML.
        ''' </summary>
        Public Property DisplayName() As String
            Get
                ' The getter returns the stored field directly and creates nothing lazily. Reading
                ' a member that was never assigned gives its type's default, which for a String is
                ' Nothing.
                Return Me.displayNameField
            End Get
            Set
                ' The setter performs no check: Nothing or any value is stored as given, and the
                ' getter returns what was stored.
                Me.displayNameField = value
            End Set
        End Property

        ''' <summary>
        ''' Each Field property below has the same shape: the getter returns the backing field and
        ''' the setter overwrites it. There is no validation, no change event and no locking, so
        ''' concurrent writers on one instance are not coordinated.
        ''' </summary>
        Public Property Branch() As Field
            Get
                Return Me.branchField
            End Get
            Set
                Me.branchField = value
            End Set
        End Property

        ''' <summary>
        ''' The element name is TranType, taken from the property. Renaming the property while
        ''' keeping its field name still changes the XML.
        ''' </summary>
        Public Property TranType() As Field
            Get
                Return Me.tranTypeField
            End Get
            Set
                Me.tranTypeField = value
            End Set
        End Property

        Public Property ReferenceNbr() As Field
            Get
                Return Me.referenceNbrField
            End Get
            Set
                Me.referenceNbrField = value
            End Set
        End Property

        ''' <summary>
        ''' Nothing in this class keeps LineNbr unique across rows, so duplicate line numbers are
        ''' passed through unchanged.
        ''' </summary>
        Public Property LineNbr() As Field
            Get
                Return Me.lineNbrField
            End Get
            Set
                Me.lineNbrField = value
            End Set
        End Property

        Public Property LineType() As Field
            Get
                Return Me.lineTypeField
            End Get
            Set
                ' Writing LineType does not clear members left over from an earlier line type. Old
                ' values stay and are serialized along with the new LineType.
                Me.lineTypeField = value
            End Set
        End Property

        Public Property ShipmentNbr() As Field
            Get
                Return Me.shipmentNbrField
            End Get
            Set
                ' ShipmentNbr is stored without reference to OrderType or OrderNbr, so a row can
                ' carry any combination of the three.
                Me.shipmentNbrField = value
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

        Public Property InventoryID() As Field
            Get
                Return Me.inventoryIDField
            End Get
            Set
                Me.inventoryIDField = value
            End Set
        End Property

        Public Property TransactionDescr() As Field
            Get
                Return Me.transactionDescrField
            End Get
            Set
                Me.transactionDescrField = value
            End Set
        End Property

        ''' <summary>
        ''' The setter does not look inside the Field. A zero or negative quantity, or Nothing, is
        ''' stored unchanged.
        ''' </summary>
        Public Property Quantity() As Field
            Get
                Return Me.quantityField
            End Get
            Set
                Me.quantityField = value
            End Set
        End Property

        ''' <summary>
        ''' Changing UOM does not rescale Quantity or UnitPrice. A row switched from one unit to
        ''' another keeps its old numbers unless the caller also sets them.
        ''' </summary>
        Public Property UOM() As Field
            Get
                Return Me.uOMField
            End Get
            Set
                Me.uOMField = value
            End Set
        End Property

        Public Property UnitPrice() As Field
            Get
                Return Me.unitPriceField
            End Get
            Set
                Me.unitPriceField = value
            End Set
        End Property

        Public Property ManualPrice() As Field
            Get
                Return Me.manualPriceField
            End Get
            Set
                Me.manualPriceField = value
            End Set
        End Property

        ''' <summary>
        ''' DiscountPercent and DiscountAmount are separate members with no link between them in
        ''' this class. Setting one leaves the other as it was.
        ''' </summary>
        Public Property DiscountPercent() As Field
            Get
                Return Me.discountPercentField
            End Get
            Set
                ' Assigning DiscountPercent recomputes neither DiscountAmount nor Amount. The
                ' stored value here is the only thing that changes.
                Me.discountPercentField = value
            End Set
        End Property

        Public Property DiscountAmount() As Field
            Get
                Return Me.discountAmountField
            End Get
            Set
                Me.discountAmountField = value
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

        Public Property DiscountCode() As Field
            Get
                Return Me.discountCodeField
            End Get
            Set
                Me.discountCodeField = value
            End Set
        End Property

        Public Property DiscountSequence() As Field
            Get
                Return Me.discountSequenceField
            End Get
            Set
                Me.discountSequenceField = value
            End Set
        End Property

        ''' <summary>
        ''' Amount is a stored member, not a computed one. The getter returns the last assigned
        ''' Field and never derives anything from Quantity, UnitPrice or the discount members.
        ''' </summary>
        Public Property Amount() As Field
            Get
                Return Me.amountField
            End Get
            Set
                Me.amountField = value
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

        ''' <summary>
        ''' This Description belongs to a detail row, while SO303000InvoiceSummary has its own
        ''' Description. The two are written inside different parent elements.
        ''' </summary>
        Public Property Description() As Field
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property

        Public Property Subaccount() As Field
            Get
                Return Me.subaccountField
            End Get
            Set
                Me.subaccountField = value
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

        ''' <summary>
        ''' A row's SalespersonID is separate from DefaultSalesperson on the commissions section.
        ''' Setting the default does not fill this member on rows that already exist.
        ''' </summary>
        Public Property SalespersonID() As Field
            Get
                Return Me.salespersonIDField
            End Get
            Set
                Me.salespersonIDField = value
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

        Public Property OrderLineNbr() As Field
            Get
                Return Me.orderLineNbrField
            End Get
            Set
                Me.orderLineNbrField = value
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
        ''' Each section has its own command class type, and they must not be swapped. This member's
        ''' type sets which XML type is expected inside the ServiceCommands element.
        ''' </summary>
        Public Property ServiceCommands() As SO303000DocumentDetailsServiceCommands
            Get
                ' The getter returns Nothing until a command object is assigned, because nothing
                ' creates one on first read. Code that sets DeleteRow through ServiceCommands must
                ' first assign a new SO303000DocumentDetailsServiceCommands, or it fails with a
                ' NullReferenceException.
                Return Me.serviceCommandsField
            End Get
            Set
                ' Replacing the command object discards the previous one entirely. Members set on
                ' the old object are not carried over.
                Me.serviceCommandsField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' This class has the same three members as the FinancialDetails and
    ''' CommissionsDefaultSalesperson command classes, but it must stay a separate type.
    ''' XmlTypeAttribute takes each class name as its XML type name, so merging them would change
    ''' the type names in the XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class SO303000TotalsCashDiscountInfoServiceCommands

        ''' <summary>
        ''' The property that exposes this field shares its name with its type, DeleteRow.
        ''' XmlSerializer takes the element name from the property, so the element is DeleteRow.
        ''' </summary>
        Private deleteRowField As DeleteRow

        ''' <summary>
        ''' The property for this field is named DialogAnswer, while its type is Answer. The element
        ''' follows the property, so it appears as DialogAnswer, not Answer.
        ''' </summary>
        Private dialogAnswerField As Answer

        ''' <summary>
        ''' With no initialisers, the three command members start at their types' defaults. The
        ''' class sets none of them itself.
        ''' </summary>
        Private attachmentField As Attachment

        ''' <summary>
        ''' DeleteRow, DialogAnswer and Attachment are stored as given, with no check, and the
        ''' getters return what was stored.
        ''' </summary>
        Public Property DeleteRow() As DeleteRow
            Get
                Return Me.deleteRowField
            End Get
            Set
                ' Assigning Nothing resets the member to its type's default, which drops a command
                ' set earlier on this section.
                Me.deleteRowField = value
            End Set
        End Property

        Public Property DialogAnswer() As Answer
            Get
                Return Me.dialogAnswerField
            End Get
            Set
                ' Only one DialogAnswer is held at a time, so assigning a second one replaces the
                ' first.
                Me.dialogAnswerField = value
            End Set
        End Property

        Public Property Attachment() As Attachment
            Get
                Return Me.attachmentField
            End Get
            Set
                ' Attachment is held as a single value, not a list, so this section carries one
                ' attachment value at a time.
                Me.attachmentField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Nothing here computes these totals. DiscountedDocTotal, DiscountedTaxableTotal and
    ''' TaxOnDiscountedPrice hold whatever the caller or the service supplies. Nothing keeps them
    ''' consistent with the summary's Amount or CashDiscount.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class SO303000TotalsCashDiscountInfo

        ''' <summary>
        ''' As in the other section classes, DisplayName is declared first. When it is set, it is
        ''' the first element written for this section.
        ''' </summary>
        Private displayNameField As String

        ''' <summary>
        ''' DiscountedDocTotal is not computed here from DiscountedTaxableTotal plus
        ''' TaxOnDiscountedPrice. Each of the three keeps its own assigned value.
        ''' </summary>
        Private discountedDocTotalField As Field

        Private discountedTaxableTotalField As Field

        ''' <summary>
        ''' TaxOnDiscountedPrice is independent of the summary's VATTaxableTotal and VATExemptTotal.
        ''' Setting any of them leaves the others unchanged.
        ''' </summary>
        Private taxOnDiscountedPriceField As Field

        ''' <summary>
        ''' This member is typed SO303000TotalsCashDiscountInfoServiceCommands, and the compiler
        ''' rejects any other command class here. The command classes in this file share no base
        ''' type besides Object.
        ''' </summary>
        Private serviceCommandsField As SO303000TotalsCashDiscountInfoServiceCommands

        ''' <summary>
        ''' DisplayName is a String and is omitted from the XML when it is Nothing.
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
        ''' With every member set, the elements come out as DisplayName, DiscountedDocTotal,
        ''' DiscountedTaxableTotal, TaxOnDiscountedPrice, ServiceCommands. A property inserted in
        ''' the middle shifts that order.
        ''' </summary>
        Public Property DiscountedDocTotal() As Field
            Get
                Return Me.discountedDocTotalField
            End Get
            Set
                Me.discountedDocTotalField = value
            End Set
        End Property

        Public Property DiscountedTaxableTotal() As Field
            Get
                Return Me.discountedTaxableTotalField
            End Get
            Set
                Me.discountedTaxableTotalField = value
            End Set
        End Property

        Public Property TaxOnDiscountedPrice() As Field
            Get
                Return Me.taxOnDiscountedPriceField
            End Get
            Set
                Me.taxOnDiscountedPriceField = value
            End Set
        End Property

        Public Property ServiceCommands() As SO303000TotalsCashDiscountInfoServiceCommands
            Get
                ' Until a command object is assigned this returns Nothing, and no ServiceCommands
                ' element is written for the section.
                Return Me.serviceCommandsField
            End Get
            Set
                Me.serviceCommandsField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' SO303000FinancialDetails.ServiceCommands is typed to this class. Only an instance of it can
    ''' be assigned there, not one of the Totals or Commissions command classes, even though the
    ''' three members match.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class SO303000FinancialDetailsServiceCommands

        ''' <summary>
        ''' The members are declared in the order DeleteRow, DialogAnswer, Attachment, which is also
        ''' the order their elements appear in.
        ''' </summary>
        Private deleteRowField As DeleteRow

        Private dialogAnswerField As Answer

        Private attachmentField As Attachment

        ''' <summary>
        ''' DeleteRow is stored and returned as given. This class does not check that the financial
        ''' section has anything to delete.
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
        ''' Assigning DialogAnswer does not clear DeleteRow or Attachment, so all three can be set
        ''' at once on one instance.
        ''' </summary>
        Public Property DialogAnswer() As Answer
            Get
                Return Me.dialogAnswerField
            End Get
            Set
                Me.dialogAnswerField = value
            End Set
        End Property

        ''' <summary>
        ''' This Attachment is separate from the Attachment on the other sections' command classes.
        ''' Setting it on one section does not set it on another.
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
    ''' DonTPrint and Printed are independent members, as are DonTEmail and Emailed. This class does
    ''' not enforce any rule between them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class SO303000FinancialDetails

        ''' <summary>
        ''' DisplayName is the only member of this class that is neither a Field nor the command
        ''' class.
        ''' </summary>
        Private displayNameField As String

        ''' <summary>
        ''' BatchNbr holds only what was assigned. The class does not fill it when the Release or
        ''' ReleaseAction members of SO303000Actions are set.
        ''' </summary>
        Private batchNbrField As Field

        Private branchField As Field

        ''' <summary>
        ''' ARAccount and ARSubaccount are independent of each other and of the Account and
        ''' Subaccount on detail rows. Changing one leaves the rest as they were.
        ''' </summary>
        Private aRAccountField As Field

        Private aRSubaccountField As Field

        ''' <summary>
        ''' CustomerTaxZone and CustomerUsageType are stored apart from the row-level TaxCategory,
        ''' and nothing here carries one into another.
        ''' </summary>
        Private customerTaxZoneField As Field

        Private customerUsageTypeField As Field

        ''' <summary>
        ''' The casing of DonTPrint and DonTEmail is part of the property names, and so of the
        ''' element names. Changing the spelling would change the XML.
        ''' </summary>
        Private donTPrintField As Field

        Private printedField As Field

        Private donTEmailField As Field

        Private emailedField As Field

        ''' <summary>
        ''' Workgroup and Owner are separate members. Assigning an Owner does not set or check a
        ''' Workgroup.
        ''' </summary>
        Private workgroupField As Field

        Private ownerField As Field

        ''' <summary>
        ''' The command member is declared last, so its ServiceCommands element follows Owner in the
        ''' XML.
        ''' </summary>
        Private serviceCommandsField As SO303000FinancialDetailsServiceCommands

        ''' <summary>
        ''' DisplayName is a String and is omitted from the XML when it is Nothing.
        ''' </summary>
        Public Property DisplayName() As String
            Get
                Return Me.displayNameField
            End Get
            Set
                Me.displayNameField = value
            End Set
        End Property

        Public Property BatchNbr() As Field
            Get
                Return Me.batchNbrField
            End Get
            Set
                Me.batchNbrField = value
            End Set
        End Property

        ''' <summary>
        ''' This Branch is separate from the Branch on each detail line. Setting one does not set
        ''' the other.
        ''' </summary>
        Public Property Branch() As Field
            Get
                Return Me.branchField
            End Get
            Set
                Me.branchField = value
            End Set
        End Property

        Public Property ARAccount() As Field
            Get
                Return Me.aRAccountField
            End Get
            Set
                Me.aRAccountField = value
            End Set
        End Property

        Public Property ARSubaccount() As Field
            Get
                Return Me.aRSubaccountField
            End Get
            Set
                Me.aRSubaccountField = value
            End Set
        End Property

        Public Property CustomerTaxZone() As Field
            Get
                Return Me.customerTaxZoneField
            End Get
            Set
                Me.customerTaxZoneField = value
            End Set
        End Property

        Public Property CustomerUsageType() As Field
            Get
                Return Me.customerUsageTypeField
            End Get
            Set
                Me.customerUsageTypeField = value
            End Set
        End Property

        Public Property DonTPrint() As Field
            Get
                Return Me.donTPrintField
            End Get
            Set
                Me.donTPrintField = value
            End Set
        End Property

        Public Property Printed() As Field
            Get
                Return Me.printedField
            End Get
            Set
                Me.printedField = value
            End Set
        End Property

        Public Property DonTEmail() As Field
            Get
                Return Me.donTEmailField
            End Get
            Set
                Me.donTEmailField = value
            End Set
        End Property

        Public Property Emailed() As Field
            Get
                Return Me.emailedField
            End Get
            Set
                Me.emailedField = value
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

        Public Property ServiceCommands() As SO303000FinancialDetailsServiceCommands
            Get
                ' The getter does not create a command object. Code must assign one before setting
                ' DeleteRow, DialogAnswer or Attachment through this property.
                Return Me.serviceCommandsField
            End Get
            Set
                Me.serviceCommandsField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' This is the command type that SO303000CommissionsDefaultSalesperson.ServiceCommands expects.
    ''' An instance created for another section cannot be assigned there.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class SO303000CommissionsDefaultSalespersonServiceCommands

        Private deleteRowField As DeleteRow

        Private dialogAnswerField As Answer

        Private attachmentField As Attachment

        Public Property DeleteRow() As DeleteRow
            Get
                Return Me.deleteRowField
            End Get
            Set
                ' The value is stored as given, with no check that the commissions section holds
                ' anything to delete.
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
                ' The getter returns the last assigned value. Reading it does not consume or reset
                ' the attachment.
                Return Me.attachmentField
            End Get
            Set
                Me.attachmentField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' CommissionAmt is not derived from TotalCommissionable here. Both hold what was assigned or
    ''' received.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class SO303000CommissionsDefaultSalesperson

        Private displayNameField As String

        ''' <summary>
        ''' DefaultSalesperson is not copied into the SalespersonID of detail rows. Each is sent as
        ''' it was assigned.
        ''' </summary>
        Private defaultSalespersonField As Field

        ''' <summary>
        ''' TotalCommissionable is not summed here from the detail rows' Amount members. It holds
        ''' only what was assigned to it.
        ''' </summary>
        Private totalCommissionableField As Field

        Private commissionAmtField As Field

        Private serviceCommandsField As SO303000CommissionsDefaultSalespersonServiceCommands

        ''' <summary>
        ''' DisplayName is a String and is omitted from the XML when it is Nothing.
        ''' </summary>
        Public Property DisplayName() As String
            Get
                Return Me.displayNameField
            End Get
            Set
                Me.displayNameField = value
            End Set
        End Property

        Public Property DefaultSalesperson() As Field
            Get
                Return Me.defaultSalespersonField
            End Get
            Set
                Me.defaultSalespersonField = value
            End Set
        End Property

        ''' <summary>
        ''' Suppose TotalCommissionable is assigned a Field for 200 and CommissionAmt is left unset.
        ''' Both stay that way, because no rate is applied here to produce a commission.
        ''' </summary>
        Public Property TotalCommissionable() As Field
            Get
                Return Me.totalCommissionableField
            End Get
            Set
                Me.totalCommissionableField = value
            End Set
        End Property

        Public Property CommissionAmt() As Field
            Get
                Return Me.commissionAmtField
            End Get
            Set
                Me.commissionAmtField = value
            End Set
        End Property

        ''' <summary>
        ''' When every member is set, this section's elements come out as DisplayName,
        ''' DefaultSalesperson, TotalCommissionable, CommissionAmt, ServiceCommands.
        ''' </summary>
        Public Property ServiceCommands() As SO303000CommissionsDefaultSalespersonServiceCommands
            Get
                Return Me.serviceCommandsField
            End Get
            Set
                Me.serviceCommandsField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' The four Key and EveryValue members are declared before DeleteRow, DialogAnswer and
    ''' Attachment. Their elements therefore come first within the summary's ServiceCommands
    ''' element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class SO303000InvoiceSummaryServiceCommands

        ''' <summary>
        ''' Only the summary's command class has Key and EveryValue members. The other command
        ''' classes in this file hold only DeleteRow, DialogAnswer and Attachment.
        ''' </summary>
        Private keyTypeField As [Key]

        ''' <summary>
        ''' EveryType holds an EveryValue, which derives from Command. Because the member is typed
        ''' EveryValue, an Action cannot be assigned here, even though Action also derives from
        ''' Command.
        ''' </summary>
        Private everyTypeField As EveryValue

        ''' <summary>
        ''' The brackets around Key escape the VB keyword so that it can name a type. The type's own
        ''' name is still Key.
        ''' </summary>
        Private keyReferenceNbrField As [Key]

        Private everyReferenceNbrField As EveryValue

        Private deleteRowField As DeleteRow

        Private dialogAnswerField As Answer

        Private attachmentField As Attachment

        ''' <summary>
        ''' The Key and EveryValue members for Type and ReferenceNbr are four separate members.
        ''' Setting KeyType does not affect EveryType, and the same holds for the ReferenceNbr pair.
        ''' </summary>
        Public Property KeyType() As [Key]
            Get
                ' KeyType and EveryType may both be set on one instance. The class neither rejects
                ' that combination nor prefers one of the two.
                Return Me.keyTypeField
            End Get
            Set
                Me.keyTypeField = value
            End Set
        End Property

        ''' <summary>
        ''' EveryValue is a class, so when this member is Nothing XmlSerializer writes no EveryType
        ''' element.
        ''' </summary>
        Public Property EveryType() As EveryValue
            Get
                Return Me.everyTypeField
            End Get
            Set
                Me.everyTypeField = value
            End Set
        End Property

        ''' <summary>
        ''' KeyReferenceNbr is stored apart from the summary's ReferenceNbr Field. Setting the key
        ''' does not assign the Field, and the reverse holds too.
        ''' </summary>
        Public Property KeyReferenceNbr() As [Key]
            Get
                Return Me.keyReferenceNbrField
            End Get
            Set
                Me.keyReferenceNbrField = value
            End Set
        End Property

        ''' <summary>
        ''' EveryValue is a class, so when this member is Nothing XmlSerializer writes no
        ''' EveryReferenceNbr element.
        ''' </summary>
        Public Property EveryReferenceNbr() As EveryValue
            Get
                Return Me.everyReferenceNbrField
            End Get
            Set
                Me.everyReferenceNbrField = value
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

    ''' <summary>
    ''' EveryValue adds no members to Command, so it differs only by type. Its class name is its XML
    ''' type name in the generic namespace, so renaming it changes the XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class EveryValue
        Inherits Command
    End Class

    ''' <summary>
    ''' The header's members are independent of one another. Balance, Amount, CashDiscount and the
    ''' VAT totals are not derived from each other or from the detail lines, so a caller that
    ''' changes one must set the related ones itself.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class SO303000InvoiceSummary

        Private displayNameField As String

        ''' <summary>
        ''' Type and ReferenceNbr are the first Field members, so their elements come right after
        ''' DisplayName.
        ''' </summary>
        Private typeField As Field

        Private referenceNbrField As Field

        ''' <summary>
        ''' Status is held as given. It is not updated when Hold, CreditHold or any action in
        ''' SO303000Actions is set.
        ''' </summary>
        Private statusField As Field

        ''' <summary>
        ''' Hold and CreditHold are independent Field members. Setting one leaves the other
        ''' unchanged.
        ''' </summary>
        Private holdField As Field

        Private creditHoldField As Field

        ''' <summary>
        ''' Date, PostPeriod and DueDate are independent. Setting Date moves neither PostPeriod nor
        ''' DueDate.
        ''' </summary>
        Private dateField As Field

        Private postPeriodField As Field

        Private customerOrderField As Field

        ''' <summary>
        ''' Customer and Location are separate. Changing Customer does not clear a Location chosen
        ''' earlier, so a caller switching customers must set Location too if it is to change.
        ''' </summary>
        Private customerField As Field

        Private locationField As Field

        ''' <summary>
        ''' Currency and CuryViewState are two separate members, and neither is derived from the
        ''' other.
        ''' </summary>
        Private currencyField As Field

        Private curyViewStateField As Field

        ''' <summary>
        ''' Terms, DueDate and CashDiscountDate are stored apart. Switching Terms after DueDate was
        ''' set leaves the earlier DueDate in place.
        ''' </summary>
        Private termsField As Field

        Private dueDateField As Field

        Private cashDiscountDateField As Field

        Private projectField As Field

        Private descriptionField As Field

        ''' <summary>
        ''' VATExemptTotal and VATTaxableTotal are not summed from detail rows, nor added into
        ''' Amount, here. Each is sent as assigned.
        ''' </summary>
        Private vATExemptTotalField As Field

        Private vATTaxableTotalField As Field

        Private balanceField As Field

        Private amountField As Field

        Private cashDiscountField As Field

        ''' <summary>
        ''' ROTAndRUTDeductibleDocument is held like any other Field. The property keeps this exact
        ''' casing, which is also its element name.
        ''' </summary>
        Private rOTAndRUTDeductibleDocumentField As Field

        Private noteTextField As Field

        ''' <summary>
        ''' The summary's command member is typed to the one command class that has the Key and
        ''' EveryValue members. No other command class can be assigned here.
        ''' </summary>
        Private serviceCommandsField As SO303000InvoiceSummaryServiceCommands

        ''' <summary>
        ''' DisplayName is a String and is omitted from the XML when it is Nothing.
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
        ''' Type sits next to ReferenceNbr, and the summary's command class is the one with the
        ''' KeyType and KeyReferenceNbr members. Renaming these properties changes their element
        ''' names.
        ''' </summary>
        Public Property Type() As Field
            Get
                Return Me.typeField
            End Get
            Set
                Me.typeField = value
            End Set
        End Property

        ''' <summary>
        ''' The header's ReferenceNbr is separate from the ReferenceNbr on each detail line. Nothing
        ''' here keeps the two equal.
        ''' </summary>
        Public Property ReferenceNbr() As Field
            Get
                Return Me.referenceNbrField
            End Get
            Set
                Me.referenceNbrField = value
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

        ''' <summary>
        ''' Reading Hold returns the stored Field. Its value does not change when the Hold action in
        ''' SO303000Actions is set.
        ''' </summary>
        Public Property Hold() As Field
            Get
                Return Me.holdField
            End Get
            Set
                Me.holdField = value
            End Set
        End Property

        Public Property CreditHold() As Field
            Get
                Return Me.creditHoldField
            End Get
            Set
                Me.creditHoldField = value
            End Set
        End Property

        ''' <summary>
        ''' The brackets escape the VB keyword Date, and XmlSerializer still uses Date as the
        ''' element name.
        ''' </summary>
        Public Property [Date]() As Field
            Get
                Return Me.dateField
            End Get
            Set
                Me.dateField = value
            End Set
        End Property

        ''' <summary>
        ''' PostPeriod is stored as given, with no check of its form and no check against Date.
        ''' </summary>
        Public Property PostPeriod() As Field
            Get
                Return Me.postPeriodField
            End Get
            Set
                Me.postPeriodField = value
            End Set
        End Property

        Public Property CustomerOrder() As Field
            Get
                Return Me.customerOrderField
            End Get
            Set
                Me.customerOrderField = value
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

        Public Property Currency() As Field
            Get
                Return Me.currencyField
            End Get
            Set
                Me.currencyField = value
            End Set
        End Property

        Public Property CuryViewState() As Field
            Get
                Return Me.curyViewStateField
            End Get
            Set
                Me.curyViewStateField = value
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

        Public Property DueDate() As Field
            Get
                Return Me.dueDateField
            End Get
            Set
                Me.dueDateField = value
            End Set
        End Property

        ''' <summary>
        ''' CashDiscountDate and CashDiscount are independent. Assigning a date computes no
        ''' discount, and a discount can be held without a date.
        ''' </summary>
        Public Property CashDiscountDate() As Field
            Get
                Return Me.cashDiscountDateField
            End Get
            Set
                Me.cashDiscountDateField = value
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

        Public Property Description() As Field
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property

        Public Property VATExemptTotal() As Field
            Get
                Return Me.vATExemptTotalField
            End Get
            Set
                Me.vATExemptTotalField = value
            End Set
        End Property

        Public Property VATTaxableTotal() As Field
            Get
                Return Me.vATTaxableTotalField
            End Get
            Set
                Me.vATTaxableTotalField = value
            End Set
        End Property

        ''' <summary>
        ''' Balance is a stored value only. If Amount is set to a Field for 150 and CashDiscount to
        ''' one for 3, Balance still holds whatever was assigned to it, not 150 or 147.
        ''' </summary>
        Public Property Balance() As Field
            Get
                Return Me.balanceField
            End Get
            Set
                Me.balanceField = value
            End Set
        End Property

        Public Property Amount() As Field
            Get
                Return Me.amountField
            End Get
            Set
                Me.amountField = value
            End Set
        End Property

        Public Property CashDiscount() As Field
            Get
                Return Me.cashDiscountField
            End Get
            Set
                Me.cashDiscountField = value
            End Set
        End Property

        Public Property ROTAndRUTDeductibleDocument() As Field
            Get
                Return Me.rOTAndRUTDeductibleDocumentField
            End Get
            Set
                Me.rOTAndRUTDeductibleDocumentField = value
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
        ''' Only SO303000InvoiceSummaryServiceCommands fits here. The member starts as Nothing, so
        ''' no ServiceCommands element is written for the header until one is assigned.
        ''' </summary>
        Public Property ServiceCommands() As SO303000InvoiceSummaryServiceCommands
            Get
                ' The getter creates no instance. Code that sets KeyType through it must first
                ' assign a new SO303000InvoiceSummaryServiceCommands.
                Return Me.serviceCommandsField
            End Get
            Set
                Me.serviceCommandsField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' There is one Action member per screen action, and each starts as Nothing. Because Action is
    ''' a class, XmlSerializer writes no element for a member left as Nothing. Only the actions the
    ''' caller sets appear in the XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class SO303000Actions

        ''' <summary>
        ''' The fields have no initialisers, so every action starts as Nothing.
        ''' </summary>
        Private saveField As [Action]

        ''' <summary>
        ''' Save, Cancel, Insert and Delete are independent. Setting both Save and Cancel on one
        ''' instance writes both elements in declaration order, and nothing here rejects the pair.
        ''' </summary>
        Private cancelField As [Action]

        Private insertField As [Action]

        Private deleteField As [Action]

        ''' <summary>
        ''' The three CopyPaste members are separate elements. Setting CopyDocumentCopyPaste does
        ''' not set PasteDocumentCopyPaste or SaveTemplateCopyPaste.
        ''' </summary>
        Private copyDocumentCopyPasteField As [Action]

        Private pasteDocumentCopyPasteField As [Action]

        Private saveTemplateCopyPasteField As [Action]

        ''' <summary>
        ''' First, Previous, Next and Last are four separate members. The class does not limit a
        ''' request to one of them.
        ''' </summary>
        Private firstField As [Action]

        Private previousField As [Action]

        Private nextField As [Action]

        Private lastField As [Action]

        Private releaseField As [Action]

        ''' <summary>
        ''' VoidCheck, Release and Delete are unrelated members here, and any mix of them can be set
        ''' on one instance.
        ''' </summary>
        Private voidCheckField As [Action]

        Private viewBatchField As [Action]

        Private postInvoiceToINActionField As [Action]

        ''' <summary>
        ''' Release and ReleaseAction are separate members with separate element names, and setting
        ''' one does not set the other.
        ''' </summary>
        Private releaseActionField As [Action]

        Private releaseFromCreditHoldActionField As [Action]

        Private captureCCPaymentActionField As [Action]

        Private validateAddressesActionField As [Action]

        Private emailInvoiceActionField As [Action]

        ''' <summary>
        ''' The field and property names contain Action twice. That doubled name is the element
        ''' name, so it has to stay as written.
        ''' </summary>
        Private recalculateDiscountsActionActionField As [Action]

        Private writeOffActionField As [Action]

        Private reclassifyGLBatchActionField As [Action]

        Private inquiryField As [Action]

        Private aREditReportField As [Action]

        Private printInvoiceReportField As [Action]

        Private viewScheduleField As [Action]

        Private newCustomerField As [Action]

        Private editCustomerField As [Action]

        Private customerDocumentsField As [Action]

        ''' <summary>
        ''' sOInvoiceField follows the lowered-first-letter pattern. The element name comes from the
        ''' property, so it is SOInvoice.
        ''' </summary>
        Private sOInvoiceField As [Action]

        Private sendARInvoiceMemoField As [Action]

        ''' <summary>
        ''' WriteOff and WriteOffAction are separate members and separate elements.
        ''' </summary>
        Private writeOffField As [Action]

        Private reverseInvoiceField As [Action]

        Private payInvoiceField As [Action]

        Private createScheduleField As [Action]

        Private reclassifyBatchField As [Action]

        ''' <summary>
        ''' AutoApply is independent of PayInvoice. Setting one leaves the other as Nothing unless
        ''' the caller sets it too.
        ''' </summary>
        Private autoApplyField As [Action]

        Private viewPaymentField As [Action]

        Private viewInvoiceField As [Action]

        ''' <summary>
        ''' ViewInvoice and ViewInvoice2 are separate members with their own element names.
        ''' </summary>
        Private viewInvoice2Field As [Action]

        Private viewItemField As [Action]

        ''' <summary>
        ''' ValidateAddresses and ValidateAddressesAction are separate members and separate
        ''' elements.
        ''' </summary>
        Private validateAddressesField As [Action]

        ''' <summary>
        ''' RecalculateDiscountsAction and RecalculateDiscountsActionAction are separate elements
        ''' despite the similar names. Each must be set on its own.
        ''' </summary>
        Private recalculateDiscountsActionField As [Action]

        ''' <summary>
        ''' RecalcOk is a member of its own. Setting either RecalculateDiscounts member does not
        ''' also set it.
        ''' </summary>
        Private recalcOkField As [Action]

        Private newTaskField As [Action]

        Private newEventField As [Action]

        Private viewActivityField As [Action]

        Private newMailActivityField As [Action]

        Private openActivityOwnerField As [Action]

        Private viewAllActivitiesField As [Action]

        ''' <summary>
        ''' These six members differ only in their leading letter, and each maps to its own element.
        ''' </summary>
        Private nNewActivityField As [Action]

        Private cNewActivityField As [Action]

        Private eNewActivityField As [Action]

        Private mNewActivityField As [Action]

        Private pNewActivityField As [Action]

        Private wNewActivityField As [Action]

        ''' <summary>
        ''' EmailInvoiceNotification, EmailInvoiceAction and SendARInvoiceMemo are three separate
        ''' members and elements. Setting one does not set the others.
        ''' </summary>
        Private emailInvoiceNotificationField As [Action]

        Private selectShipmentField As [Action]

        ''' <summary>
        ''' AddShipment, AddShipmentCancel and SelectShipment are separate elements, and this class
        ''' allows any of them to be set together.
        ''' </summary>
        Private addShipmentField As [Action]

        Private addShipmentCancelField As [Action]

        ''' <summary>
        ''' Hold and CreditHold here are of type Action. The summary class has members with the same
        ''' names of type Field, and the two cannot be swapped for each other.
        ''' </summary>
        Private holdField As [Action]

        Private creditHoldField As [Action]

        ''' <summary>
        ''' Setting Release or ReleaseAction does not set OnReleaseInvoiceFlow. It must be assigned
        ''' itself to appear in the XML.
        ''' </summary>
        Private onReleaseInvoiceFlowField As [Action]

        ''' <summary>
        ''' Post and PostInvoiceToINAction are separate elements. Setting one leaves the other as
        ''' Nothing.
        ''' </summary>
        Private postField As [Action]

        ''' <summary>
        ''' CaptureCCPayment and CaptureCCPaymentAction are separate members and separate elements.
        ''' </summary>
        Private captureCCPaymentField As [Action]

        ''' <summary>
        ''' AuthorizeCCPayment, VoidCCPayment and CreditCCPayment are independent. The class keeps
        ''' no order among them or with CaptureCCPayment.
        ''' </summary>
        Private authorizeCCPaymentField As [Action]

        Private voidCCPaymentField As [Action]

        Private creditCCPaymentField As [Action]

        ''' <summary>
        ''' Every property in this class has the same type, so the compiler cannot catch a wrong
        ''' member being chosen. Only the element name tells the actions apart.
        ''' </summary>
        Public Property Save() As [Action]
            Get
                ' Each getter returns the stored Action or Nothing, and none builds an Action on
                ' read. An action is written only after the caller assigns an instance.
                Return Me.saveField
            End Get
            Set
                ' The same Action instance may be assigned to two properties. XmlSerializer keeps
                ' no object references, so the shared instance is written once under each element
                ' name.
                Me.saveField = value
            End Set
        End Property

        Public Property Cancel() As [Action]
            Get
                Return Me.cancelField
            End Get
            Set
                Me.cancelField = value
            End Set
        End Property

        Public Property Insert() As [Action]
            Get
                Return Me.insertField
            End Get
            Set
                Me.insertField = value
            End Set
        End Property

        ''' <summary>
        ''' This Delete member is unrelated to the DeleteRow members of the command classes. Setting
        ''' one does not set the other.
        ''' </summary>
        Public Property Delete() As [Action]
            Get
                Return Me.deleteField
            End Get
            Set
                Me.deleteField = value
            End Set
        End Property

        Public Property CopyDocumentCopyPaste() As [Action]
            Get
                Return Me.copyDocumentCopyPasteField
            End Get
            Set
                Me.copyDocumentCopyPasteField = value
            End Set
        End Property

        Public Property PasteDocumentCopyPaste() As [Action]
            Get
                Return Me.pasteDocumentCopyPasteField
            End Get
            Set
                Me.pasteDocumentCopyPasteField = value
            End Set
        End Property

        Public Property SaveTemplateCopyPaste() As [Action]
            Get
                Return Me.saveTemplateCopyPasteField
            End Get
            Set
                Me.saveTemplateCopyPasteField = value
            End Set
        End Property

        Public Property First() As [Action]
            Get
                Return Me.firstField
            End Get
            Set
                Me.firstField = value
            End Set
        End Property

        Public Property Previous() As [Action]
            Get
                Return Me.previousField
            End Get
            Set
                Me.previousField = value
            End Set
        End Property

        ''' <summary>
        ''' The brackets escape the VB keyword Next, and the element name stays Next.
        ''' </summary>
        Public Property [Next]() As [Action]
            Get
                Return Me.nextField
            End Get
            Set
                Me.nextField = value
            End Set
        End Property

        Public Property Last() As [Action]
            Get
                Return Me.lastField
            End Get
            Set
                Me.lastField = value
            End Set
        End Property

        ''' <summary>
        ''' The setter accepts Release without looking at the summary's Hold or Status.
        ''' </summary>
        Public Property Release() As [Action]
            Get
                Return Me.releaseField
            End Get
            Set
                Me.releaseField = value
            End Set
        End Property

        Public Property VoidCheck() As [Action]
            Get
                Return Me.voidCheckField
            End Get
            Set
                Me.voidCheckField = value
            End Set
        End Property

        Public Property ViewBatch() As [Action]
            Get
                Return Me.viewBatchField
            End Get
            Set
                Me.viewBatchField = value
            End Set
        End Property

        Public Property PostInvoiceToINAction() As [Action]
            Get
                Return Me.postInvoiceToINActionField
            End Get
            Set
                Me.postInvoiceToINActionField = value
            End Set
        End Property

        Public Property ReleaseAction() As [Action]
            Get
                Return Me.releaseActionField
            End Get
            Set
                Me.releaseActionField = value
            End Set
        End Property

        Public Property ReleaseFromCreditHoldAction() As [Action]
            Get
                Return Me.releaseFromCreditHoldActionField
            End Get
            Set
                Me.releaseFromCreditHoldActionField = value
            End Set
        End Property

        Public Property CaptureCCPaymentAction() As [Action]
            Get
                Return Me.captureCCPaymentActionField
            End Get
            Set
                Me.captureCCPaymentActionField = value
            End Set
        End Property

        Public Property ValidateAddressesAction() As [Action]
            Get
                Return Me.validateAddressesActionField
            End Get
            Set
                Me.validateAddressesActionField = value
            End Set
        End Property

        Public Property EmailInvoiceAction() As [Action]
            Get
                Return Me.emailInvoiceActionField
            End Get
            Set
                Me.emailInvoiceActionField = value
            End Set
        End Property

        Public Property RecalculateDiscountsActionAction() As [Action]
            Get
                Return Me.recalculateDiscountsActionActionField
            End Get
            Set
                Me.recalculateDiscountsActionActionField = value
            End Set
        End Property

        Public Property WriteOffAction() As [Action]
            Get
                Return Me.writeOffActionField
            End Get
            Set
                Me.writeOffActionField = value
            End Set
        End Property

        Public Property ReclassifyGLBatchAction() As [Action]
            Get
                Return Me.reclassifyGLBatchActionField
            End Get
            Set
                Me.reclassifyGLBatchActionField = value
            End Set
        End Property

        Public Property Inquiry() As [Action]
            Get
                Return Me.inquiryField
            End Get
            Set
                Me.inquiryField = value
            End Set
        End Property

        ''' <summary>
        ''' AREditReport and PrintInvoiceReport are separate elements. Setting one does not set the
        ''' other.
        ''' </summary>
        Public Property AREditReport() As [Action]
            Get
                Return Me.aREditReportField
            End Get
            Set
                Me.aREditReportField = value
            End Set
        End Property

        Public Property PrintInvoiceReport() As [Action]
            Get
                Return Me.printInvoiceReportField
            End Get
            Set
                Me.printInvoiceReportField = value
            End Set
        End Property

        Public Property ViewSchedule() As [Action]
            Get
                Return Me.viewScheduleField
            End Get
            Set
                Me.viewScheduleField = value
            End Set
        End Property

        ''' <summary>
        ''' NewCustomer and EditCustomer are independent members, and both may be set on one
        ''' instance.
        ''' </summary>
        Public Property NewCustomer() As [Action]
            Get
                Return Me.newCustomerField
            End Get
            Set
                Me.newCustomerField = value
            End Set
        End Property

        Public Property EditCustomer() As [Action]
            Get
                Return Me.editCustomerField
            End Get
            Set
                Me.editCustomerField = value
            End Set
        End Property

        Public Property CustomerDocuments() As [Action]
            Get
                Return Me.customerDocumentsField
            End Get
            Set
                Me.customerDocumentsField = value
            End Set
        End Property

        Public Property SOInvoice() As [Action]
            Get
                Return Me.sOInvoiceField
            End Get
            Set
                Me.sOInvoiceField = value
            End Set
        End Property

        Public Property SendARInvoiceMemo() As [Action]
            Get
                Return Me.sendARInvoiceMemoField
            End Get
            Set
                Me.sendARInvoiceMemoField = value
            End Set
        End Property

        Public Property WriteOff() As [Action]
            Get
                Return Me.writeOffField
            End Get
            Set
                Me.writeOffField = value
            End Set
        End Property

        ''' <summary>
        ''' ReverseInvoice is independent of VoidCheck and of both WriteOff members. Each appears
        ''' only when it is assigned itself.
        ''' </summary>
        Public Property ReverseInvoice() As [Action]
            Get
                Return Me.reverseInvoiceField
            End Get
            Set
                Me.reverseInvoiceField = value
            End Set
        End Property

        Public Property PayInvoice() As [Action]
            Get
                Return Me.payInvoiceField
            End Get
            Set
                Me.payInvoiceField = value
            End Set
        End Property

        ''' <summary>
        ''' CreateSchedule and ViewSchedule are separate elements. Setting one does not set the
        ''' other.
        ''' </summary>
        Public Property CreateSchedule() As [Action]
            Get
                Return Me.createScheduleField
            End Get
            Set
                Me.createScheduleField = value
            End Set
        End Property

        Public Property ReclassifyBatch() As [Action]
            Get
                Return Me.reclassifyBatchField
            End Get
            Set
                Me.reclassifyBatchField = value
            End Set
        End Property

        Public Property AutoApply() As [Action]
            Get
                Return Me.autoApplyField
            End Get
            Set
                Me.autoApplyField = value
            End Set
        End Property

        Public Property ViewPayment() As [Action]
            Get
                Return Me.viewPaymentField
            End Get
            Set
                Me.viewPaymentField = value
            End Set
        End Property

        Public Property ViewInvoice() As [Action]
            Get
                Return Me.viewInvoiceField
            End Get
            Set
                Me.viewInvoiceField = value
            End Set
        End Property

        Public Property ViewInvoice2() As [Action]
            Get
                Return Me.viewInvoice2Field
            End Get
            Set
                Me.viewInvoice2Field = value
            End Set
        End Property

        Public Property ViewItem() As [Action]
            Get
                Return Me.viewItemField
            End Get
            Set
                Me.viewItemField = value
            End Set
        End Property

        Public Property ValidateAddresses() As [Action]
            Get
                Return Me.validateAddressesField
            End Get
            Set
                Me.validateAddressesField = value
            End Set
        End Property

        Public Property RecalculateDiscountsAction() As [Action]
            Get
                Return Me.recalculateDiscountsActionField
            End Get
            Set
                Me.recalculateDiscountsActionField = value
            End Set
        End Property

        Public Property RecalcOk() As [Action]
            Get
                Return Me.recalcOkField
            End Get
            Set
                Me.recalcOkField = value
            End Set
        End Property

        Public Property NewTask() As [Action]
            Get
                Return Me.newTaskField
            End Get
            Set
                Me.newTaskField = value
            End Set
        End Property

        ''' <summary>
        ''' NewTask, NewEvent and NewMailActivity are distinct members, each with its own element.
        ''' </summary>
        Public Property NewEvent() As [Action]
            Get
                Return Me.newEventField
            End Get
            Set
                Me.newEventField = value
            End Set
        End Property

        ''' <summary>
        ''' ViewActivity and ViewAllActivities are separate members. Assigning one leaves the other
        ''' as Nothing.
        ''' </summary>
        Public Property ViewActivity() As [Action]
            Get
                Return Me.viewActivityField
            End Get
            Set
                Me.viewActivityField = value
            End Set
        End Property

        Public Property NewMailActivity() As [Action]
            Get
                Return Me.newMailActivityField
            End Get
            Set
                Me.newMailActivityField = value
            End Set
        End Property

        Public Property OpenActivityOwner() As [Action]
            Get
                Return Me.openActivityOwnerField
            End Get
            Set
                Me.openActivityOwnerField = value
            End Set
        End Property

        Public Property ViewAllActivities() As [Action]
            Get
                Return Me.viewAllActivitiesField
            End Get
            Set
                Me.viewAllActivitiesField = value
            End Set
        End Property

        Public Property NNewActivity() As [Action]
            Get
                Return Me.nNewActivityField
            End Get
            Set
                Me.nNewActivityField = value
            End Set
        End Property

        Public Property CNewActivity() As [Action]
            Get
                Return Me.cNewActivityField
            End Get
            Set
                Me.cNewActivityField = value
            End Set
        End Property

        Public Property ENewActivity() As [Action]
            Get
                Return Me.eNewActivityField
            End Get
            Set
                Me.eNewActivityField = value
            End Set
        End Property

        Public Property MNewActivity() As [Action]
            Get
                Return Me.mNewActivityField
            End Get
            Set
                Me.mNewActivityField = value
            End Set
        End Property

        Public Property PNewActivity() As [Action]
            Get
                Return Me.pNewActivityField
            End Get
            Set
                Me.pNewActivityField = value
            End Set
        End Property

        Public Property WNewActivity() As [Action]
            Get
                Return Me.wNewActivityField
            End Get
            Set
                Me.wNewActivityField = value
            End Set
        End Property

        Public Property EmailInvoiceNotification() As [Action]
            Get
                Return Me.emailInvoiceNotificationField
            End Get
            Set
                Me.emailInvoiceNotificationField = value
            End Set
        End Property

        Public Property SelectShipment() As [Action]
            Get
                Return Me.selectShipmentField
            End Get
            Set
                Me.selectShipmentField = value
            End Set
        End Property

        Public Property AddShipment() As [Action]
            Get
                Return Me.addShipmentField
            End Get
            Set
                Me.addShipmentField = value
            End Set
        End Property

        Public Property AddShipmentCancel() As [Action]
            Get
                Return Me.addShipmentCancelField
            End Get
            Set
                Me.addShipmentCancelField = value
            End Set
        End Property

        ''' <summary>
        ''' Assigning this Hold action does not change the Hold Field on SO303000InvoiceSummary,
        ''' because the two live in different classes.
        ''' </summary>
        Public Property Hold() As [Action]
            Get
                Return Me.holdField
            End Get
            Set
                Me.holdField = value
            End Set
        End Property

        Public Property CreditHold() As [Action]
            Get
                Return Me.creditHoldField
            End Get
            Set
                Me.creditHoldField = value
            End Set
        End Property

        Public Property OnReleaseInvoiceFlow() As [Action]
            Get
                Return Me.onReleaseInvoiceFlowField
            End Get
            Set
                Me.onReleaseInvoiceFlowField = value
            End Set
        End Property

        Public Property Post() As [Action]
            Get
                Return Me.postField
            End Get
            Set
                Me.postField = value
            End Set
        End Property

        Public Property CaptureCCPayment() As [Action]
            Get
                Return Me.captureCCPaymentField
            End Get
            Set
                Me.captureCCPaymentField = value
            End Set
        End Property

        Public Property AuthorizeCCPayment() As [Action]
            Get
                Return Me.authorizeCCPaymentField
            End Get
            Set
                Me.authorizeCCPaymentField = value
            End Set
        End Property

        Public Property VoidCCPayment() As [Action]
            Get
                Return Me.voidCCPaymentField
            End Get
            Set
                Me.voidCCPaymentField = value
            End Set
        End Property

        ''' <summary>
        ''' CreditCCPayment is the last declared member. When it is set, its element is the last one
        ''' written for this class.
        ''' </summary>
        Public Property CreditCCPayment() As [Action]
            Get
                Return Me.creditCCPaymentField
            End Get
            Set
                ' Assigning Nothing drops the action from the XML again. An instance reused for a
                ' second request therefore has to clear the actions from the first, or they are
                ' sent again.
                Me.creditCCPaymentField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Action adds no members to Command, so it differs only by type. Its class name is its XML
    ''' type name in the generic namespace, so renaming it changes the XML. The brackets make it an
    ''' escaped identifier, and the name used in XML is still Action.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class [Action]
        Inherits Command
    End Class

End Namespace
