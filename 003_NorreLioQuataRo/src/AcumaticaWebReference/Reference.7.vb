' Defines XML-serializable classes that carry groups of Field-typed values and command slots
' between this program and a web service. Each section class pairs a DisplayName string, several
' Field properties and a ServiceCommands property typed as its own command class. The command
' classes defined here each hold only DeleteRow, DialogAnswer and Attachment. Data moves only by
' assignment: callers create an object and set the properties they need, and the System.Xml
' serializer reads and writes the public read/write properties as elements in the namespace that
' every class declares. No member holds logic, validation or shared state. Several sections reuse
' a property name, such as UnbilledAmount, PaymentsTotal or OrderWeight, but each is an
' independent value that no code here keeps in step.
Namespace AcumaticaWebReference
    
    ''' <summary>
    ''' Every class in this file carries the same attribute set. XmlType places the type in the
    ''' namespace the service schema expects, so changing that string stops the serialized type from
    ''' matching. DebuggerStepThrough makes the debugger step over these trivial accessors. No
    ''' constructor is declared, so Visual Basic supplies a public parameterless one, which
    ''' XmlSerializer needs to create instances when reading. Adding only a parameterized
    ''' constructor would break deserialization.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class SO301000DocumentDetails
        
        ''' <summary>
        ''' Backs DisplayName and starts as Nothing. Because it is a String, XmlSerializer leaves
        ''' the element out while it stays Nothing rather than writing an empty one.
        ''' </summary>
        Private displayNameField As String
        
        ''' <summary>
        ''' Each private backing field below serves exactly one public property. XmlSerializer works
        ''' only through the public properties, while runtime serialization under the Serializable
        ''' attribute works on these fields. Renaming a field can therefore change that form without
        ''' changing the XML.
        ''' </summary>
        Private branchField As [Field]
        
        Private orderTypeField As [Field]
        
        Private orderNbrField As [Field]
        
        Private lineNbrField As [Field]
        
        Private lineTypeField As [Field]
        
        ''' <summary>
        ''' Independent of the InvoiceNbr on the financial-information section further down. Nothing
        ''' in this file copies a value between the two, so a caller that needs both must set both.
        ''' </summary>
        Private invoiceNbrField As [Field]
        
        Private operationField As [Field]
        
        Private inventoryIDField As [Field]
        
        Private autoCreateIssueField As [Field]
        
        Private freeItemField As [Field]
        
        Private warehouseField As [Field]
        
        Private locationField As [Field]
        
        Private lineDescriptionField As [Field]
        
        Private uOMField As [Field]
        
        Private quantityField As [Field]
        
        Private qtyOnShipmentsField As [Field]
        
        Private openQtyField As [Field]
        
        Private unitCostField As [Field]
        
        Private unitPriceField As [Field]
        
        Private discountPercentField As [Field]
        
        Private discountAmountField As [Field]
        
        Private discountCodeField As [Field]
        
        Private discountSequenceField As [Field]
        
        Private manualDiscountField As [Field]
        
        Private discUnitPriceField As [Field]
        
        Private averageCostField As [Field]
        
        Private extPriceField As [Field]
        
        ''' <summary>
        ''' Has the same name as UnbilledAmount on the totals section, but it is a separate field.
        ''' Setting one never updates the other.
        ''' </summary>
        Private unbilledAmountField As [Field]
        
        Private requestedOnField As [Field]
        
        Private shipOnField As [Field]
        
        ''' <summary>
        ''' Unrelated to ShippingRule on the shipping-information section. The two are stored and
        ''' serialized separately.
        ''' </summary>
        Private shippingRuleField As [Field]
        
        Private undershipThresholdField As [Field]
        
        Private overshipThresholdField As [Field]
        
        Private completedField As [Field]
        
        Private markForPOField As [Field]
        
        Private pOSourceField As [Field]
        
        Private reasonCodeField As [Field]
        
        Private salespersonIDField As [Field]
        
        Private taxCategoryField As [Field]
        
        Private alternateIDField As [Field]
        
        Private accountField As [Field]
        
        Private subaccountField As [Field]
        
        Private projectTaskField As [Field]
        
        Private unitPriceForDRField As [Field]
        
        Private discountPercentForDRField As [Field]
        
        Private noteTextField As [Field]
        
        Private availabilityField As [Field]
        
        ''' <summary>
        ''' Typed as the document-details command class rather than Field, so it is written as a
        ''' nested element with that class's own members. No code here creates it; it keeps its
        ''' default until a caller assigns one.
        ''' </summary>
        Private serviceCommandsField As SO301000DocumentDetailsServiceCommands
        
        '''<remarks/>
        Public Property DisplayName() As String
            Get
                ' Returns the stored reference unchanged, with no lazy creation or trimming. A
                ' read before any assignment gets Nothing.
                Return Me.displayNameField
            End Get
            Set
                ' Accepts any string, including Nothing or an empty string, without checks; the
                ' last assignment wins.
                Me.displayNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Branch() As [Field]
            Get
                ' Like every Field property in this class, the getter returns whatever was last
                ' assigned, with no default object and no conversion. Code that dereferences the
                ' result must allow for an unset value.
                Return Me.branchField
            End Get
            Set
                ' Stores the caller's value without validation. Branch here and Branch on the
                ' financial-information section are distinct properties, so setting one leaves the
                ' other as it was.
                Me.branchField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property OrderType() As [Field]
            Get
                Return Me.orderTypeField
            End Get
            Set
                Me.orderTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property OrderNbr() As [Field]
            Get
                ' The element name used on the wire is the property name OrderNbr, because no
                ' XmlElement attribute renames it. Renaming the property therefore renames the
                ' element, and the receiving side would no longer find the value.
                Return Me.orderNbrField
            End Get
            Set
                Me.orderNbrField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property LineNbr() As [Field]
            Get
                ' LineNbr is only stored here. The class neither numbers lines nor checks that
                ' values are unique across instances.
                Return Me.lineNbrField
            End Get
            Set
                Me.lineNbrField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property LineType() As [Field]
            Get
                Return Me.lineTypeField
            End Get
            Set
                Me.lineTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property InvoiceNbr() As [Field]
            Get
                Return Me.invoiceNbrField
            End Get
            Set
                Me.invoiceNbrField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Operation() As [Field]
            Get
                ' Returns the stored Operation value as assigned. This class gives it no default,
                ' so a newly created instance has nothing here until a caller or the deserializer
                ' sets it.
                Return Me.operationField
            End Get
            Set
                Me.operationField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property InventoryID() As [Field]
            Get
                Return Me.inventoryIDField
            End Get
            Set
                Me.inventoryIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property AutoCreateIssue() As [Field]
            Get
                ' AutoCreateIssue is a plain stored value; reading it triggers nothing.
                Return Me.autoCreateIssueField
            End Get
            Set
                Me.autoCreateIssueField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FreeItem() As [Field]
            Get
                Return Me.freeItemField
            End Get
            Set
                Me.freeItemField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Warehouse() As [Field]
            Get
                Return Me.warehouseField
            End Get
            Set
                Me.warehouseField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Location() As [Field]
            Get
                Return Me.locationField
            End Get
            Set
                Me.locationField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property LineDescription() As [Field]
            Get
                Return Me.lineDescriptionField
            End Get
            Set
                Me.lineDescriptionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property UOM() As [Field]
            Get
                Return Me.uOMField
            End Get
            Set
                Me.uOMField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Quantity() As [Field]
            Get
                ' Quantity, QtyOnShipments and OpenQty are kept in separate fields, and this class
                ' computes none of them from the others. A caller that changes one must set the
                ' others itself if they are meant to agree.
                Return Me.quantityField
            End Get
            Set
                Me.quantityField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property QtyOnShipments() As [Field]
            Get
                ' Returns only its own field. It does not reflect later changes made through
                ' Quantity.
                Return Me.qtyOnShipmentsField
            End Get
            Set
                Me.qtyOnShipmentsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property OpenQty() As [Field]
            Get
                Return Me.openQtyField
            End Get
            Set
                Me.openQtyField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property UnitCost() As [Field]
            Get
                Return Me.unitCostField
            End Get
            Set
                Me.unitCostField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property UnitPrice() As [Field]
            Get
                ' No arithmetic ties UnitPrice, DiscountPercent, DiscountAmount, DiscUnitPrice and
                ' ExtPrice together in this class. Each getter returns only its own field, so a
                ' changed price does not move the extended amount.
                Return Me.unitPriceField
            End Get
            Set
                Me.unitPriceField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DiscountPercent() As [Field]
            Get
                Return Me.discountPercentField
            End Get
            Set
                Me.discountPercentField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DiscountAmount() As [Field]
            Get
                ' Setting DiscountAmount leaves DiscountPercent untouched, and the reverse also
                ' holds. Any relation between them is up to the caller.
                Return Me.discountAmountField
            End Get
            Set
                Me.discountAmountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DiscountCode() As [Field]
            Get
                Return Me.discountCodeField
            End Get
            Set
                Me.discountCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DiscountSequence() As [Field]
            Get
                Return Me.discountSequenceField
            End Get
            Set
                Me.discountSequenceField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ManualDiscount() As [Field]
            Get
                ' ManualDiscount is stored like any other Field. No setter in this class reads it
                ' before deciding what to store.
                Return Me.manualDiscountField
            End Get
            Set
                Me.manualDiscountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DiscUnitPrice() As [Field]
            Get
                Return Me.discUnitPriceField
            End Get
            Set
                Me.discUnitPriceField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property AverageCost() As [Field]
            Get
                Return Me.averageCostField
            End Get
            Set
                Me.averageCostField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ExtPrice() As [Field]
            Get
                ' ExtPrice is a stored value, not a product computed from Quantity and a price,
                ' and the getter never recalculates it.
                Return Me.extPriceField
            End Get
            Set
                Me.extPriceField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property UnbilledAmount() As [Field]
            Get
                Return Me.unbilledAmountField
            End Get
            Set
                Me.unbilledAmountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RequestedOn() As [Field]
            Get
                ' RequestedOn and ShipOn are independent. No setter compares the two or enforces
                ' an order between them.
                Return Me.requestedOnField
            End Get
            Set
                Me.requestedOnField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ShipOn() As [Field]
            Get
                Return Me.shipOnField
            End Get
            Set
                Me.shipOnField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ShippingRule() As [Field]
            Get
                Return Me.shippingRuleField
            End Get
            Set
                Me.shippingRuleField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property UndershipThreshold() As [Field]
            Get
                ' UndershipThreshold and OvershipThreshold are stored without any range check, so
                ' this class accepts any value in either.
                Return Me.undershipThresholdField
            End Get
            Set
                Me.undershipThresholdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property OvershipThreshold() As [Field]
            Get
                Return Me.overshipThresholdField
            End Get
            Set
                Me.overshipThresholdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Completed() As [Field]
            Get
                Return Me.completedField
            End Get
            Set
                Me.completedField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property MarkForPO() As [Field]
            Get
                ' Returns whatever was last assigned. MarkForPO and POSource are separate fields
                ' that no code here links.
                Return Me.markForPOField
            End Get
            Set
                Me.markForPOField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property POSource() As [Field]
            Get
                Return Me.pOSourceField
            End Get
            Set
                Me.pOSourceField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ReasonCode() As [Field]
            Get
                Return Me.reasonCodeField
            End Get
            Set
                Me.reasonCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SalespersonID() As [Field]
            Get
                Return Me.salespersonIDField
            End Get
            Set
                Me.salespersonIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TaxCategory() As [Field]
            Get
                ' TaxCategory on a line is separate from FreightTaxCategory on the totals section;
                ' each is serialized under its own property name.
                Return Me.taxCategoryField
            End Get
            Set
                Me.taxCategoryField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property AlternateID() As [Field]
            Get
                Return Me.alternateIDField
            End Get
            Set
                Me.alternateIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Account() As [Field]
            Get
                Return Me.accountField
            End Get
            Set
                Me.accountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Subaccount() As [Field]
            Get
                Return Me.subaccountField
            End Get
            Set
                Me.subaccountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ProjectTask() As [Field]
            Get
                Return Me.projectTaskField
            End Get
            Set
                Me.projectTaskField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property UnitPriceForDR() As [Field]
            Get
                ' UnitPriceForDR is a separate field from UnitPrice. Assigning either one leaves
                ' the other unchanged.
                Return Me.unitPriceForDRField
            End Get
            Set
                Me.unitPriceForDRField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DiscountPercentForDR() As [Field]
            Get
                ' DiscountPercentForDR and DiscountPercent do not mirror each other; each has its
                ' own backing field and element.
                Return Me.discountPercentForDRField
            End Get
            Set
                Me.discountPercentForDRField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NoteText() As [Field]
            Get
                Return Me.noteTextField
            End Get
            Set
                Me.noteTextField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Availability() As [Field]
            Get
                ' Availability is only carried. Reading it does not query anything, so its value
                ' is whatever was last assigned.
                Return Me.availabilityField
            End Get
            Set
                Me.availabilityField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ServiceCommands() As SO301000DocumentDetailsServiceCommands
            Get
                ' Returns the stored command object; the getter never creates one when read.
                Return Me.serviceCommandsField
            End Get
            Set
                ' Assigning a new object replaces the whole command holder, and members set on the
                ' previous one are no longer reachable through this property.
                Me.serviceCommandsField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class SO301000ShopForRatesServicesSettingsIsManualPackageServiceCommands
        
        ''' <summary>
        ''' Command holder for the manual-package section. It has no DisplayName or Field members,
        ''' only three command slots. Like every command class in this file it declares no
        ''' constructor, so the implicit public parameterless one lets XmlSerializer create it. The
        ''' three slots start at their defaults and are independent: setting DeleteRow neither sets
        ''' nor clears DialogAnswer or Attachment.
        ''' </summary>
        Private deleteRowField As DeleteRow
        
        ''' <summary>
        ''' The field is typed Answer while the property is named DialogAnswer. When serialized, the
        ''' element takes the property name, not the type name.
        ''' </summary>
        Private dialogAnswerField As Answer
        
        Private attachmentField As Attachment
        
        '''<remarks/>
        Public Property DeleteRow() As DeleteRow
            Get
                ' A plain pass-through. A value stored here appears only on this command object,
                ' not on the other command classes that also expose DeleteRow.
                Return Me.deleteRowField
            End Get
            Set
                ' Stores the reference given, including Nothing, with no check on what it
                ' contains.
                Me.deleteRowField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DialogAnswer() As Answer
            Get
                ' Returns the last assigned Answer. No code here reads it or acts on it.
                Return Me.dialogAnswerField
            End Get
            Set
                Me.dialogAnswerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Attachment() As Attachment
            Get
                ' Returns the stored attachment as assigned. This class neither loads content nor
                ' checks it.
                Return Me.attachmentField
            End Get
            Set
                ' Overwrites any earlier attachment on this command object; only one is held at a
                ' time.
                Me.attachmentField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class SO301000ShopForRatesServicesSettingsIsManualPackage
        
        ''' <summary>
        ''' The smallest section shape: one Field plus the shared DisplayName and ServiceCommands
        ''' pattern. The serializer writes these public properties as elements, normally in
        ''' declaration order, so moving a property may reorder the output.
        ''' </summary>
        Private displayNameField As String
        
        ''' <summary>
        ''' Backs IsManualPackage. Although the name reads like a flag, it is typed Field, not
        ''' Boolean, so it has no False default.
        ''' </summary>
        Private isManualPackageField As [Field]
        
        ''' <summary>
        ''' A class-typed field that no code in this class initializes, so it is Nothing until
        ''' assigned.
        ''' </summary>
        Private serviceCommandsField As SO301000ShopForRatesServicesSettingsIsManualPackageServiceCommands
        
        '''<remarks/>
        Public Property DisplayName() As String
            Get
                Return Me.displayNameField
            End Get
            Set
                Me.displayNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IsManualPackage() As [Field]
            Get
                ' Returns the stored value with no conversion to a Boolean or any other type.
                Return Me.isManualPackageField
            End Get
            Set
                ' Accepts any Field, including Nothing, without checking it.
                Me.isManualPackageField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ServiceCommands() As SO301000ShopForRatesServicesSettingsIsManualPackageServiceCommands
            Get
                ' Reading ServiceCommands before assigning it gives Nothing. Writing
                ' ServiceCommands.DeleteRow at that point throws NullReferenceException, so assign
                ' a new SO301000ShopForRatesServicesSettingsIsManualPackageServiceCommands first.
                Return Me.serviceCommandsField
            End Get
            Set
                ' Assigning Nothing is allowed and clears the command holder; XmlSerializer then
                ' leaves the ServiceCommands element out.
                Me.serviceCommandsField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class SO301000ShopForRatesServicesSettingsServiceCommands
        
        ''' <summary>
        ''' Has the same three command slots as the manual-package command class, but it is a
        ''' separate type. An instance of one cannot be assigned to the other section's
        ''' ServiceCommands property even though their members match.
        ''' </summary>
        Private deleteRowField As DeleteRow
        
        Private dialogAnswerField As Answer
        
        Private attachmentField As Attachment
        
        '''<remarks/>
        Public Property DeleteRow() As DeleteRow
            Get
                ' Returns only this object's DeleteRow; the getter has no link to any other
                ' command class.
                Return Me.deleteRowField
            End Get
            Set
                Me.deleteRowField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DialogAnswer() As Answer
            Get
                ' Returns the last Answer assigned to this command object, or Nothing if none was
                ' set.
                Return Me.dialogAnswerField
            End Get
            Set
                Me.dialogAnswerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Attachment() As Attachment
            Get
                Return Me.attachmentField
            End Get
            Set
                ' Replaces the previous attachment reference without keeping or combining the old
                ' one.
                Me.attachmentField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class SO301000ShopForRatesServicesSettings
        
        ''' <summary>
        ''' Holds OrderWeight and PackageWeight under the same property names as SO301000Totals, but
        ''' as unrelated fields. Nothing here derives one section's weight from the other's.
        ''' </summary>
        Private displayNameField As String
        
        ''' <summary>
        ''' Stored as given, with no unit conversion or rounding in this class.
        ''' </summary>
        Private orderWeightField As [Field]
        
        ''' <summary>
        ''' Independent of orderWeightField: changing the order weight does not change the package
        ''' weight here.
        ''' </summary>
        Private packageWeightField As [Field]
        
        Private serviceCommandsField As SO301000ShopForRatesServicesSettingsServiceCommands
        
        '''<remarks/>
        Public Property DisplayName() As String
            Get
                Return Me.displayNameField
            End Get
            Set
                Me.displayNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property OrderWeight() As [Field]
            Get
                ' Returns the stored OrderWeight. A value set on the totals section's OrderWeight
                ' does not show up here.
                Return Me.orderWeightField
            End Get
            Set
                ' No range check applies, so zero, a negative value or Nothing is stored as given.
                Me.orderWeightField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PackageWeight() As [Field]
            Get
                ' Returns only this section's PackageWeight field.
                Return Me.packageWeightField
            End Get
            Set
                Me.packageWeightField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ServiceCommands() As SO301000ShopForRatesServicesSettingsServiceCommands
            Get
                ' Nothing until assigned, so create this section's own command class before
                ' setting its members through this property.
                Return Me.serviceCommandsField
            End Get
            Set
                ' Takes only SO301000ShopForRatesServicesSettingsServiceCommands, so the compiler
                ' checks which command class goes into this section.
                Me.serviceCommandsField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class SO301000TotalsServiceCommands
        
        ''' <summary>
        ''' The totals section's own command holder. Its three slots match the other command
        ''' classes, but its type keeps it bound to SO301000Totals.
        ''' </summary>
        Private deleteRowField As DeleteRow
        
        Private dialogAnswerField As Answer
        
        Private attachmentField As Attachment
        
        '''<remarks/>
        Public Property DeleteRow() As DeleteRow
            Get
                ' Returns this holder's DeleteRow only; no other section is affected.
                Return Me.deleteRowField
            End Get
            Set
                Me.deleteRowField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DialogAnswer() As Answer
            Get
                ' Returns the stored Answer; no code here answers a dialog on its own.
                Return Me.dialogAnswerField
            End Get
            Set
                Me.dialogAnswerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Attachment() As Attachment
            Get
                Return Me.attachmentField
            End Get
            Set
                ' Each set replaces the previous attachment reference on this holder.
                Me.attachmentField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class SO301000Totals
        
        ''' <summary>
        ''' Every total here is stored, not computed. The class adds nothing up, so LineTotal,
        ''' MiscTotal, DiscountTotal and TaxTotal hold only what a caller or the deserializer put in
        ''' them.
        ''' </summary>
        Private displayNameField As String
        
        ''' <summary>
        ''' Not derived from the detail lines' ExtPrice values; it keeps its own value.
        ''' </summary>
        Private lineTotalField As [Field]
        
        Private miscTotalField As [Field]
        
        Private discountTotalField As [Field]
        
        Private taxTotalField As [Field]
        
        Private orderWeightField As [Field]
        
        Private orderVolumeField As [Field]
        
        Private packageWeightField As [Field]
        
        Private freightCostField As [Field]
        
        ''' <summary>
        ''' Stored next to FreightCost without any link: changing FreightCost through its setter
        ''' does not touch this field.
        ''' </summary>
        Private freightCostIsUpToDateField As [Field]
        
        ''' <summary>
        ''' Freight and PremiumFreight are separate fields, and neither is folded into the other or
        ''' into any total here.
        ''' </summary>
        Private freightField As [Field]
        
        Private premiumFreightField As [Field]
        
        Private freightTaxCategoryField As [Field]
        
        ''' <summary>
        ''' UnshippedQuantity and UnshippedAmount are stored independently, with no per-unit
        ''' relation kept between them.
        ''' </summary>
        Private unshippedQuantityField As [Field]
        
        Private unshippedAmountField As [Field]
        
        Private unbilledQuantityField As [Field]
        
        ''' <summary>
        ''' Same property name as UnbilledAmount on a detail line, but a separate field. The class
        ''' sums no line values into it.
        ''' </summary>
        Private unbilledAmountField As [Field]
        
        ''' <summary>
        ''' PaymentsTotal, PreAuthorizedAmount and UnpaidBalance also appear on
        ''' SO301000PaymentSettings. These three are separate fields that no code here copies to or
        ''' from that section.
        ''' </summary>
        Private paymentsTotalField As [Field]
        
        Private preAuthorizedAmountField As [Field]
        
        ''' <summary>
        ''' UnpaidBalance is stored, not calculated from PaymentsTotal or any other total in this
        ''' class.
        ''' </summary>
        Private unpaidBalanceField As [Field]
        
        Private serviceCommandsField As SO301000TotalsServiceCommands
        
        '''<remarks/>
        Public Property DisplayName() As String
            Get
                Return Me.displayNameField
            End Get
            Set
                Me.displayNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property LineTotal() As [Field]
            Get
                ' Returns the stored LineTotal with no recalculation on read.
                Return Me.lineTotalField
            End Get
            Set
                Me.lineTotalField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property MiscTotal() As [Field]
            Get
                Return Me.miscTotalField
            End Get
            Set
                Me.miscTotalField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DiscountTotal() As [Field]
            Get
                Return Me.discountTotalField
            End Get
            Set
                Me.discountTotalField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TaxTotal() As [Field]
            Get
                Return Me.taxTotalField
            End Get
            Set
                Me.taxTotalField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property OrderWeight() As [Field]
            Get
                ' Returns this section's OrderWeight only, which is independent of the
                ' shop-for-rates section's field of the same name.
                Return Me.orderWeightField
            End Get
            Set
                Me.orderWeightField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property OrderVolume() As [Field]
            Get
                Return Me.orderVolumeField
            End Get
            Set
                Me.orderVolumeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PackageWeight() As [Field]
            Get
                Return Me.packageWeightField
            End Get
            Set
                Me.packageWeightField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FreightCost() As [Field]
            Get
                Return Me.freightCostField
            End Get
            Set
                Me.freightCostField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FreightCostIsUpToDate() As [Field]
            Get
                ' Returns the stored value; the getter does not compare it against FreightCost.
                Return Me.freightCostIsUpToDateField
            End Get
            Set
                Me.freightCostIsUpToDateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Freight() As [Field]
            Get
                Return Me.freightField
            End Get
            Set
                Me.freightField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PremiumFreight() As [Field]
            Get
                Return Me.premiumFreightField
            End Get
            Set
                Me.premiumFreightField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FreightTaxCategory() As [Field]
            Get
                Return Me.freightTaxCategoryField
            End Get
            Set
                Me.freightTaxCategoryField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property UnshippedQuantity() As [Field]
            Get
                ' Returns only the stored quantity. It is not derived from UnshippedAmount or from
                ' any line.
                Return Me.unshippedQuantityField
            End Get
            Set
                Me.unshippedQuantityField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property UnshippedAmount() As [Field]
            Get
                Return Me.unshippedAmountField
            End Get
            Set
                Me.unshippedAmountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property UnbilledQuantity() As [Field]
            Get
                Return Me.unbilledQuantityField
            End Get
            Set
                Me.unbilledQuantityField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property UnbilledAmount() As [Field]
            Get
                ' Returns this section's own UnbilledAmount field, distinct from any detail line's
                ' UnbilledAmount.
                Return Me.unbilledAmountField
            End Get
            Set
                Me.unbilledAmountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PaymentsTotal() As [Field]
            Get
                ' Returns this section's PaymentsTotal. A value set on the payment section's
                ' PaymentsTotal is not reflected here.
                Return Me.paymentsTotalField
            End Get
            Set
                Me.paymentsTotalField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PreAuthorizedAmount() As [Field]
            Get
                Return Me.preAuthorizedAmountField
            End Get
            Set
                Me.preAuthorizedAmountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property UnpaidBalance() As [Field]
            Get
                ' Returns the stored balance as assigned, including Nothing when it was never set.
                Return Me.unpaidBalanceField
            End Get
            Set
                Me.unpaidBalanceField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ServiceCommands() As SO301000TotalsServiceCommands
            Get
                ' Nothing until assigned, because no code here creates the command holder.
                Return Me.serviceCommandsField
            End Get
            Set
                ' Only SO301000TotalsServiceCommands fits here; other command classes with the
                ' same members do not.
                Me.serviceCommandsField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class SO301000ShippingSettingsShippingInformationServiceCommands
        
        ''' <summary>
        ''' Command holder for the shipping-information section. It has the same slot layout as the
        ''' other command classes but remains its own type.
        ''' </summary>
        Private deleteRowField As DeleteRow
        
        Private dialogAnswerField As Answer
        
        Private attachmentField As Attachment
        
        '''<remarks/>
        Public Property DeleteRow() As DeleteRow
            Get
                ' Returns this holder's DeleteRow, unrelated to the DeleteRow slots on the other
                ' sections' holders.
                Return Me.deleteRowField
            End Get
            Set
                Me.deleteRowField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DialogAnswer() As Answer
            Get
                Return Me.dialogAnswerField
            End Get
            Set
                ' Stores the Answer reference as given, without checks.
                Me.dialogAnswerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Attachment() As Attachment
            Get
                Return Me.attachmentField
            End Get
            Set
                ' Overwrites any earlier attachment on this holder.
                Me.attachmentField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class SO301000ShippingSettingsShippingInformation
        
        ''' <summary>
        ''' Groups shipping values as plain stored Fields. No setter in this class checks one
        ''' shipping value against another.
        ''' </summary>
        Private displayNameField As String
        
        Private schedShipmentField As [Field]
        
        Private shipSeparatelyField As [Field]
        
        ''' <summary>
        ''' Separate from ShippingRule on a detail line. Setting this section's rule does not set
        ''' any line's rule.
        ''' </summary>
        Private shippingRuleField As [Field]
        
        Private cancelByField As [Field]
        
        ''' <summary>
        ''' Canceled and CancelBy are independent fields, and no setter checks one against the
        ''' other.
        ''' </summary>
        Private canceledField As [Field]
        
        Private preferredWarehouseIDField As [Field]
        
        ''' <summary>
        ''' Stored as given; this class looks nothing up for ShipVia.
        ''' </summary>
        Private shipViaField As [Field]
        
        Private fOBPointField As [Field]
        
        Private priorityField As [Field]
        
        Private shippingTermsField As [Field]
        
        Private shippingZoneField As [Field]
        
        Private residentialDeliveryField As [Field]
        
        Private saturdayDeliveryField As [Field]
        
        Private insuranceField As [Field]
        
        ''' <summary>
        ''' Backs the property UseCustomerSAccount under that exact name, which is also the element
        ''' name written by XmlSerializer.
        ''' </summary>
        Private useCustomerSAccountField As [Field]
        
        Private groundCollectField As [Field]
        
        Private serviceCommandsField As SO301000ShippingSettingsShippingInformationServiceCommands
        
        '''<remarks/>
        Public Property DisplayName() As String
            Get
                Return Me.displayNameField
            End Get
            Set
                Me.displayNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SchedShipment() As [Field]
            Get
                ' Returns the stored value; the getter schedules nothing.
                Return Me.schedShipmentField
            End Get
            Set
                Me.schedShipmentField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ShipSeparately() As [Field]
            Get
                Return Me.shipSeparatelyField
            End Get
            Set
                Me.shipSeparatelyField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ShippingRule() As [Field]
            Get
                ' Returns this section's ShippingRule only.
                Return Me.shippingRuleField
            End Get
            Set
                Me.shippingRuleField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CancelBy() As [Field]
            Get
                Return Me.cancelByField
            End Get
            Set
                Me.cancelByField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Canceled() As [Field]
            Get
                ' Returns the stored Canceled value, whatever CancelBy holds.
                Return Me.canceledField
            End Get
            Set
                Me.canceledField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PreferredWarehouseID() As [Field]
            Get
                Return Me.preferredWarehouseIDField
            End Get
            Set
                Me.preferredWarehouseIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ShipVia() As [Field]
            Get
                Return Me.shipViaField
            End Get
            Set
                Me.shipViaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FOBPoint() As [Field]
            Get
                Return Me.fOBPointField
            End Get
            Set
                Me.fOBPointField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Priority() As [Field]
            Get
                Return Me.priorityField
            End Get
            Set
                Me.priorityField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ShippingTerms() As [Field]
            Get
                ' Returns ShippingTerms as assigned. Nothing here derives it from FOBPoint,
                ' ShipVia or ShippingZone.
                Return Me.shippingTermsField
            End Get
            Set
                Me.shippingTermsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ShippingZone() As [Field]
            Get
                Return Me.shippingZoneField
            End Get
            Set
                Me.shippingZoneField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ResidentialDelivery() As [Field]
            Get
                ' ResidentialDelivery and SaturdayDelivery are stored separately, and neither
                ' influences any other field in this class.
                Return Me.residentialDeliveryField
            End Get
            Set
                Me.residentialDeliveryField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SaturdayDelivery() As [Field]
            Get
                Return Me.saturdayDeliveryField
            End Get
            Set
                Me.saturdayDeliveryField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Insurance() As [Field]
            Get
                ' Insurance is only carried; the getter computes nothing from it.
                Return Me.insuranceField
            End Get
            Set
                Me.insuranceField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property UseCustomerSAccount() As [Field]
            Get
                Return Me.useCustomerSAccountField
            End Get
            Set
                Me.useCustomerSAccountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property GroundCollect() As [Field]
            Get
                Return Me.groundCollectField
            End Get
            Set
                Me.groundCollectField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ServiceCommands() As SO301000ShippingSettingsShippingInformationServiceCommands
            Get
                ' Nothing until assigned. Create
                ' SO301000ShippingSettingsShippingInformationServiceCommands before writing its
                ' members through this property.
                Return Me.serviceCommandsField
            End Get
            Set
                ' Accepts Nothing, which clears the holder and drops the element from serialized
                ' output.
                Me.serviceCommandsField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class SO301000PaymentSettingsServiceCommands
        
        ''' <summary>
        ''' Command holder for the payment section, with the same three independent slots as the
        ''' other command classes.
        ''' </summary>
        Private deleteRowField As DeleteRow
        
        Private dialogAnswerField As Answer
        
        Private attachmentField As Attachment
        
        '''<remarks/>
        Public Property DeleteRow() As DeleteRow
            Get
                ' Returns this holder's DeleteRow; no other section's holder is read.
                Return Me.deleteRowField
            End Get
            Set
                Me.deleteRowField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DialogAnswer() As Answer
            Get
                ' Returns the stored Answer as assigned.
                Return Me.dialogAnswerField
            End Get
            Set
                Me.dialogAnswerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Attachment() As Attachment
            Get
                Return Me.attachmentField
            End Get
            Set
                ' Keeps one attachment reference at a time; each set replaces the last.
                Me.attachmentField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class SO301000PaymentSettings
        
        ''' <summary>
        ''' Payment values are stored as plain Fields, with no processing logic in this class.
        ''' PreAuthorizedAmount, PaymentsTotal and UnpaidBalance repeat names from SO301000Totals
        ''' but are kept apart from them.
        ''' </summary>
        Private displayNameField As String
        
        ''' <summary>
        ''' Stored as given; nothing here restricts which payment methods are accepted.
        ''' </summary>
        Private paymentMethodField As [Field]
        
        Private cardAccountNoField As [Field]
        
        ''' <summary>
        ''' Separate from cardAccountNoField despite the overlapping name. Each is serialized under
        ''' its own element name, CardAccountNo or CardAccountNoCardAccountNo, so setting one leaves
        ''' the other unset.
        ''' </summary>
        Private cardAccountNoCardAccountNoField As [Field]
        
        Private cashAccountField As [Field]
        
        Private paymentRefField As [Field]
        
        Private cCNumberField As [Field]
        
        Private newCardField As [Field]
        
        ''' <summary>
        ''' ProcessingStatus is only carried. Nothing in this class changes it when other payment
        ''' fields change.
        ''' </summary>
        Private processingStatusField As [Field]
        
        Private pCResponseReasonField As [Field]
        
        Private preAuthNbrField As [Field]
        
        ''' <summary>
        ''' AuthExpiresOn is stored without any comparison against other dates in this class.
        ''' </summary>
        Private authExpiresOnField As [Field]
        
        ''' <summary>
        ''' Separate from PreAuthorizedAmount on the totals section; the two are never synchronized
        ''' here.
        ''' </summary>
        Private preAuthorizedAmountField As [Field]
        
        ''' <summary>
        ''' Separate from PaymentsTotal on the totals section, so a caller that needs both must set
        ''' both.
        ''' </summary>
        Private paymentsTotalField As [Field]
        
        ''' <summary>
        ''' Separate from UnpaidBalance on the totals section, and not derived from PaymentsTotal.
        ''' </summary>
        Private unpaidBalanceField As [Field]
        
        ''' <summary>
        ''' CaptureTranNbr and OrigPCRefNbr are independent stored values that no code here fills
        ''' in.
        ''' </summary>
        Private captureTranNbrField As [Field]
        
        Private origPCRefNbrField As [Field]
        
        Private serviceCommandsField As SO301000PaymentSettingsServiceCommands
        
        '''<remarks/>
        Public Property DisplayName() As String
            Get
                Return Me.displayNameField
            End Get
            Set
                Me.displayNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PaymentMethod() As [Field]
            Get
                ' Returns the stored PaymentMethod with no lookup or defaulting.
                Return Me.paymentMethodField
            End Get
            Set
                Me.paymentMethodField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CardAccountNo() As [Field]
            Get
                ' Returns only CardAccountNo, not the CardAccountNoCardAccountNo value.
                Return Me.cardAccountNoField
            End Get
            Set
                Me.cardAccountNoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CardAccountNoCardAccountNo() As [Field]
            Get
                ' Returns only the CardAccountNoCardAccountNo field, independent of CardAccountNo.
                Return Me.cardAccountNoCardAccountNoField
            End Get
            Set
                Me.cardAccountNoCardAccountNoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CashAccount() As [Field]
            Get
                Return Me.cashAccountField
            End Get
            Set
                Me.cashAccountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PaymentRef() As [Field]
            Get
                Return Me.paymentRefField
            End Get
            Set
                Me.paymentRefField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CCNumber() As [Field]
            Get
                Return Me.cCNumberField
            End Get
            Set
                Me.cCNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NewCard() As [Field]
            Get
                Return Me.newCardField
            End Get
            Set
                Me.newCardField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ProcessingStatus() As [Field]
            Get
                Return Me.processingStatusField
            End Get
            Set
                Me.processingStatusField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PCResponseReason() As [Field]
            Get
                Return Me.pCResponseReasonField
            End Get
            Set
                Me.pCResponseReasonField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PreAuthNbr() As [Field]
            Get
                Return Me.preAuthNbrField
            End Get
            Set
                Me.preAuthNbrField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property AuthExpiresOn() As [Field]
            Get
                Return Me.authExpiresOnField
            End Get
            Set
                Me.authExpiresOnField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PreAuthorizedAmount() As [Field]
            Get
                ' Returns this section's PreAuthorizedAmount, whatever the totals section holds.
                Return Me.preAuthorizedAmountField
            End Get
            Set
                Me.preAuthorizedAmountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PaymentsTotal() As [Field]
            Get
                Return Me.paymentsTotalField
            End Get
            Set
                Me.paymentsTotalField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property UnpaidBalance() As [Field]
            Get
                Return Me.unpaidBalanceField
            End Get
            Set
                Me.unpaidBalanceField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CaptureTranNbr() As [Field]
            Get
                Return Me.captureTranNbrField
            End Get
            Set
                Me.captureTranNbrField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property OrigPCRefNbr() As [Field]
            Get
                Return Me.origPCRefNbrField
            End Get
            Set
                Me.origPCRefNbrField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ServiceCommands() As SO301000PaymentSettingsServiceCommands
            Get
                ' Nothing until assigned. Create SO301000PaymentSettingsServiceCommands before
                ' setting its members through this property.
                Return Me.serviceCommandsField
            End Get
            Set
                Me.serviceCommandsField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class SO301000FinancialSettingsFinancialInformationServiceCommands
        
        ''' <summary>
        ''' Command holder for the financial-information section. Its layout matches the other
        ''' command classes, but the type binds it to that section alone.
        ''' </summary>
        Private deleteRowField As DeleteRow
        
        Private dialogAnswerField As Answer
        
        Private attachmentField As Attachment
        
        '''<remarks/>
        Public Property DeleteRow() As DeleteRow
            Get
                ' Returns this holder's DeleteRow only.
                Return Me.deleteRowField
            End Get
            Set
                Me.deleteRowField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DialogAnswer() As Answer
            Get
                Return Me.dialogAnswerField
            End Get
            Set
                ' Stores the Answer reference without checks.
                Me.dialogAnswerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Attachment() As Attachment
            Get
                Return Me.attachmentField
            End Get
            Set
                ' Replaces any earlier attachment on this holder.
                Me.attachmentField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class SO301000FinancialSettingsFinancialInformation
        
        ''' <summary>
        ''' Financial values stored as plain Fields. Branch and InvoiceNbr reuse names from
        ''' SO301000DocumentDetails but are kept apart from those line-level values.
        ''' </summary>
        Private displayNameField As String
        
        ''' <summary>
        ''' Independent of Branch on a detail line; nothing here copies one to the other.
        ''' </summary>
        Private branchField As [Field]
        
        ''' <summary>
        ''' OverrideTaxZone and CustomerTaxZone are separate fields. Setting one does not switch or
        ''' clear the other.
        ''' </summary>
        Private overrideTaxZoneField As [Field]
        
        Private customerTaxZoneField As [Field]
        
        Private entityUsageTypeField As [Field]
        
        Private billSeparatelyField As [Field]
        
        ''' <summary>
        ''' Independent of a detail line's InvoiceNbr, so both must be set where both are wanted.
        ''' </summary>
        Private invoiceNbrField As [Field]
        
        Private invoiceDateField As [Field]
        
        Private termsField As [Field]
        
        ''' <summary>
        ''' DueDate and CashDiscountDate are stored as given. Nothing here derives them from Terms
        ''' or InvoiceDate.
        ''' </summary>
        Private dueDateField As [Field]
        
        Private cashDiscountDateField As [Field]
        
        Private postPeriodField As [Field]
        
        Private ownerField As [Field]
        
        ''' <summary>
        ''' OrigOrderType and OrigOrderNbr are separate from OrderType and OrderNbr on a detail line
        ''' and are never filled from them.
        ''' </summary>
        Private origOrderTypeField As [Field]
        
        Private origOrderNbrField As [Field]
        
        Private serviceCommandsField As SO301000FinancialSettingsFinancialInformationServiceCommands
        
        '''<remarks/>
        Public Property DisplayName() As String
            Get
                Return Me.displayNameField
            End Get
            Set
                Me.displayNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Branch() As [Field]
            Get
                Return Me.branchField
            End Get
            Set
                Me.branchField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property OverrideTaxZone() As [Field]
            Get
                ' Returns the stored value without looking at CustomerTaxZone.
                Return Me.overrideTaxZoneField
            End Get
            Set
                Me.overrideTaxZoneField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CustomerTaxZone() As [Field]
            Get
                Return Me.customerTaxZoneField
            End Get
            Set
                Me.customerTaxZoneField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EntityUsageType() As [Field]
            Get
                Return Me.entityUsageTypeField
            End Get
            Set
                Me.entityUsageTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property BillSeparately() As [Field]
            Get
                Return Me.billSeparatelyField
            End Get
            Set
                Me.billSeparatelyField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property InvoiceNbr() As [Field]
            Get
                ' Returns this section's InvoiceNbr only.
                Return Me.invoiceNbrField
            End Get
            Set
                Me.invoiceNbrField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property InvoiceDate() As [Field]
            Get
                Return Me.invoiceDateField
            End Get
            Set
                Me.invoiceDateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Terms() As [Field]
            Get
                Return Me.termsField
            End Get
            Set
                Me.termsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DueDate() As [Field]
            Get
                ' Returns the stored DueDate; no date arithmetic happens on read.
                Return Me.dueDateField
            End Get
            Set
                Me.dueDateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CashDiscountDate() As [Field]
            Get
                Return Me.cashDiscountDateField
            End Get
            Set
                Me.cashDiscountDateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PostPeriod() As [Field]
            Get
                ' PostPeriod is returned as assigned, with no check against InvoiceDate.
                Return Me.postPeriodField
            End Get
            Set
                Me.postPeriodField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Owner() As [Field]
            Get
                Return Me.ownerField
            End Get
            Set
                Me.ownerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property OrigOrderType() As [Field]
            Get
                Return Me.origOrderTypeField
            End Get
            Set
                Me.origOrderTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property OrigOrderNbr() As [Field]
            Get
                Return Me.origOrderNbrField
            End Get
            Set
                Me.origOrderNbrField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ServiceCommands() As SO301000FinancialSettingsFinancialInformationServiceCommands
            Get
                ' Nothing until assigned, because no code in this class creates the command
                ' holder.
                Return Me.serviceCommandsField
            End Get
            Set
                ' Only SO301000FinancialSettingsFinancialInformationServiceCommands fits here,
                ' enforced by the property type.
                Me.serviceCommandsField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class SO301000CommissionsDefaultSalespersonServiceCommands
        
        ''' <summary>
        ''' Command holder for the default-salesperson section, with the same three independent
        ''' slots as every other command class here.
        ''' </summary>
        Private deleteRowField As DeleteRow
        
        Private dialogAnswerField As Answer
        
        Private attachmentField As Attachment
        
        '''<remarks/>
        Public Property DeleteRow() As DeleteRow
            Get
                ' Returns this holder's DeleteRow only.
                Return Me.deleteRowField
            End Get
            Set
                Me.deleteRowField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DialogAnswer() As Answer
            Get
                Return Me.dialogAnswerField
            End Get
            Set
                ' Stores the Answer reference as given.
                Me.dialogAnswerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Attachment() As Attachment
            Get
                Return Me.attachmentField
            End Get
            Set
                ' Each set replaces the previous attachment on this holder.
                Me.attachmentField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class SO301000CommissionsDefaultSalesperson
        
        ''' <summary>
        ''' A single-Field section built on the shared DisplayName and ServiceCommands pattern.
        ''' </summary>
        Private displayNameField As String
        
        ''' <summary>
        ''' Separate from SalespersonID on a detail line. Setting the default here does not fill any
        ''' line, and the class has no code that would do so.
        ''' </summary>
        Private defaultSalespersonField As [Field]
        
        Private serviceCommandsField As SO301000CommissionsDefaultSalespersonServiceCommands
        
        '''<remarks/>
        Public Property DisplayName() As String
            Get
                Return Me.displayNameField
            End Get
            Set
                Me.displayNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DefaultSalesperson() As [Field]
            Get
                ' Returns the stored DefaultSalesperson with no lookup or fallback.
                Return Me.defaultSalespersonField
            End Get
            Set
                Me.defaultSalespersonField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ServiceCommands() As SO301000CommissionsDefaultSalespersonServiceCommands
            Get
                ' Nothing until assigned, so create
                ' SO301000CommissionsDefaultSalespersonServiceCommands before setting DeleteRow,
                ' DialogAnswer or Attachment through this property.
                Return Me.serviceCommandsField
            End Get
            Set
                ' Accepts Nothing, which removes the command holder from this section and from its
                ' serialized output.
                Me.serviceCommandsField = value
            End Set
        End Property
    End Class
    
End Namespace
