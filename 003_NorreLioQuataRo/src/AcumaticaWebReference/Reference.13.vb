' Declares plain data holders that the .NET XmlSerializer maps to and from XML elements for the
' AR303000 screen: delivery and shipping settings, contacts, addresses, locations and GL accounts.
' Each container class pairs a DisplayName string and a set of Field-typed values with a
' ServiceCommands object of its own matching type. The ServiceCommands classes carry row and
' dialog commands: DeleteRow, DialogAnswer and Attachment, and for locations also a key, a new-row
' and a row-number command. The accessors have no logic, so a value read back is exactly the value
' last set or deserialized. Nothing here sends, checks or orders the data; callers build these
' object graphs before serializing and read them after deserializing.
Namespace AcumaticaWebReference
    
    ''' <summary>
    ''' This attribute block is repeated on every class in the namespace. XmlType sets the XML
    ''' namespace the serializer expects for the type's elements, Serializable allows runtime
    ''' serialization of the private fields, DebuggerStepThrough makes the debugger step over these
    ''' accessors, and DesignerCategory("code") stops designers from treating the class as a
    ''' component. If the XmlType namespace of one class changes, XML written under the old
    ''' namespace no longer deserializes into that class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")> _
    Public Class AR303000DeliverySettingsShippingInstructions
        
        ''' <summary>
        ''' DisplayName is a plain String, unlike the Field-typed members that follow. When it is
        ''' Nothing the serializer writes no DisplayName element at all. An empty string still
        ''' produces an empty element, so Nothing and "" are not equivalent on the wire.
        ''' </summary>
        Private displayNameField As String
        
        ''' <summary>
        ''' The Field-typed backing stores are independent of one another. The class does not relate
        ''' warehouse, carrier, terms or zone, so callers set whatever combination they need and get
        ''' no error for combinations that make no sense.
        ''' </summary>
        Private warehouseField As Field
        
        Private shipViaField As Field
        
        Private shippingTermsField As Field
        
        Private shippingZoneIDField As Field
        
        ''' <summary>
        ''' The property built on this field is named FOBPoint, with capitals, while the field
        ''' starts in lowercase. The serializer names the element after the property, not the field.
        ''' Renaming the property therefore changes the XML element name, but renaming the private
        ''' field does not.
        ''' </summary>
        Private fOBPointField As Field
        
        ''' <summary>
        ''' Yes/no settings such as residential delivery, Saturday delivery and insurance are still
        ''' typed as Field, not Boolean. The kind of value they carry depends on Field, not on this
        ''' class.
        ''' </summary>
        Private residentialDeliveryField As Field
        
        Private saturdayDeliveryField As Field
        
        Private insuranceField As Field
        
        Private shippingRuleField As Field
        
        Private orderPriorityField As Field
        
        ''' <summary>
        ''' LeadTimeDays is a Field as well, so no numeric range is checked here. Whatever the Field
        ''' holds, including a zero or negative count, passes through unchanged.
        ''' </summary>
        Private leadTimeDaysField As Field
        
        ''' <summary>
        ''' This holds the command block for the shipping instructions group, and the serializer
        ''' writes it as a nested ServiceCommands element next to the data values. It starts as
        ''' Nothing, so a freshly built instance carries no commands until one is assigned.
        ''' </summary>
        Private serviceCommandsField As AR303000DeliverySettingsShippingInstructionsServiceCommands
        
        '''<remarks/>
        Public Property DisplayName() As String
            Get
                ' Returns the backing field as it is, with no lazy creation. On a new instance
                ' that was never deserialized, reading DisplayName gives Nothing.
                Return Me.displayNameField
            End Get
            Set
                ' The value is stored without trimming, length checks or change notification.
                ' Whatever is assigned last is what gets serialized.
                Me.displayNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Warehouse() As Field
            Get
                ' Returns the stored Field object itself, not a copy. If Field is a reference
                ' type, changes made through the returned object also show up in this instance and
                ' in its serialized output.
                Return Me.warehouseField
            End Get
            Set
                ' The assignment replaces the previous value outright and keeps no history.
                ' Assigning Nothing removes the Warehouse element from the next serialized output.
                Me.warehouseField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ShipVia() As Field
            Get
                Return Me.shipViaField
            End Get
            Set
                Me.shipViaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ShippingTerms() As Field
            Get
                ' There is no fallback to another property when ShippingTerms is unset; the getter
                ' simply returns Nothing.
                Return Me.shippingTermsField
            End Get
            Set
                Me.shippingTermsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ShippingZoneID() As Field
            Get
                Return Me.shippingZoneIDField
            End Get
            Set
                ' The setter does not cross-check ShippingZoneID against ShipVia or Warehouse.
                ' Mismatched values are stored just as readily as matching ones.
                Me.shippingZoneIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FOBPoint() As Field
            Get
                Return Me.fOBPointField
            End Get
            Set
                Me.fOBPointField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ResidentialDelivery() As Field
            Get
                Return Me.residentialDeliveryField
            End Get
            Set
                Me.residentialDeliveryField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SaturdayDelivery() As Field
            Get
                Return Me.saturdayDeliveryField
            End Get
            Set
                ' SaturdayDelivery and ResidentialDelivery are stored separately. Setting one
                ' leaves the other as it was.
                Me.saturdayDeliveryField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Insurance() As Field
            Get
                Return Me.insuranceField
            End Get
            Set
                Me.insuranceField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ShippingRule() As Field
            Get
                Return Me.shippingRuleField
            End Get
            Set
                ' ShippingRule is stored as given. Nothing in this class interprets it or changes
                ' other properties because of it.
                Me.shippingRuleField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property OrderPriority() As Field
            Get
                Return Me.orderPriorityField
            End Get
            Set
                ' OrderPriority has no ordering or range logic here; the Field value is kept
                ' verbatim.
                Me.orderPriorityField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property LeadTimeDays() As Field
            Get
                Return Me.leadTimeDaysField
            End Get
            Set
                Me.leadTimeDaysField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ServiceCommands() As AR303000DeliverySettingsShippingInstructionsServiceCommands
            Get
                ' The getter returns Nothing unless a command block was assigned or deserialized.
                ' Callers must check for Nothing before reaching into DeleteRow or DialogAnswer,
                ' or they will get a NullReferenceException.
                Return Me.serviceCommandsField
            End Get
            Set
                ' Assigning a new command block replaces the old one entirely, so commands set on
                ' the earlier object are no longer part of this instance.
                Me.serviceCommandsField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")> _
    Public Class AR303000DeliverySettingsDefaultLocationSettingsServiceCommands
        
        ''' <summary>
        ''' This command class has the same three slots as every other ServiceCommands class in this
        ''' file except the one for locations. Because the types are distinct, an instance of this
        ''' class cannot be assigned to another container's ServiceCommands property, even though
        ''' the members match.
        ''' </summary>
        Private deleteRowField As DeleteRow
        
        ''' <summary>
        ''' The type is Answer but the property is named DialogAnswer, and the serializer uses the
        ''' property name. The XML element is therefore DialogAnswer, not Answer.
        ''' </summary>
        Private dialogAnswerField As Answer
        
        ''' <summary>
        ''' The slot holds a single Attachment object, not a collection, so one command block can
        ''' carry at most one attachment.
        ''' </summary>
        Private attachmentField As Attachment
        
        '''<remarks/>
        Public Property DeleteRow() As DeleteRow
            Get
                ' Returns Nothing unless a DeleteRow command was set. A caller that only wants to
                ' read or update values leaves it unset, and no DeleteRow element is written.
                Return Me.deleteRowField
            End Get
            Set
                ' Setting DeleteRow only stores the command object. The class itself removes
                ' nothing; the command's effect comes from whoever processes the serialized data.
                Me.deleteRowField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DialogAnswer() As Answer
            Get
                Return Me.dialogAnswerField
            End Get
            Set
                ' Replaces any earlier answer. Only one DialogAnswer can be present in a command
                ' block at a time.
                Me.dialogAnswerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Attachment() As Attachment
            Get
                Return Me.attachmentField
            End Get
            Set
                Me.attachmentField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")> _
    Public Class AR303000DeliverySettingsDefaultLocationSettings
        
        ''' <summary>
        ''' Groups the default location's name, tax and pricing values. It shares the LocationName,
        ''' TaxZone and PriceClassID names with AR303000Locations, but the two types are unrelated
        ''' and nothing here copies values between them.
        ''' </summary>
        Private displayNameField As String
        
        Private locationNameField As Field
        
        ''' <summary>
        ''' Tax registration, tax zone and entity usage type are separate Field slots. The class
        ''' does not check that they agree with one another.
        ''' </summary>
        Private taxRegistrationIDField As Field
        
        Private taxZoneField As Field
        
        Private entityUsageTypeField As Field
        
        ''' <summary>
        ''' ShippingBranch sits in this location group rather than in the shipping instructions
        ''' group. Code that fills shipping settings must set it here, through
        ''' DefaultLocationSettings.
        ''' </summary>
        Private shippingBranchField As Field
        
        Private priceClassIDField As Field
        
        ''' <summary>
        ''' The field is typed to the command class declared just above. In Visual Basic the order
        ''' of declarations within a namespace does not matter, so the class can be used here before
        ''' the point where it appears in the file.
        ''' </summary>
        Private serviceCommandsField As AR303000DeliverySettingsDefaultLocationSettingsServiceCommands
        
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
        Public Property LocationName() As Field
            Get
                ' The getter returns the stored Field untouched. There is no default name and no
                ' fallback to DisplayName.
                Return Me.locationNameField
            End Get
            Set
                Me.locationNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TaxRegistrationID() As Field
            Get
                Return Me.taxRegistrationIDField
            End Get
            Set
                Me.taxRegistrationIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TaxZone() As Field
            Get
                Return Me.taxZoneField
            End Get
            Set
                ' TaxZone is replaced without any recalculation. No other property in this class
                ' changes when it is set.
                Me.taxZoneField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EntityUsageType() As Field
            Get
                Return Me.entityUsageTypeField
            End Get
            Set
                Me.entityUsageTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ShippingBranch() As Field
            Get
                Return Me.shippingBranchField
            End Get
            Set
                Me.shippingBranchField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PriceClassID() As Field
            Get
                Return Me.priceClassIDField
            End Get
            Set
                ' PriceClassID is assigned independently of LocationName. Setting a price class
                ' without a location name is allowed here.
                Me.priceClassIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ServiceCommands() As AR303000DeliverySettingsDefaultLocationSettingsServiceCommands
            Get
                ' As with the other containers, this returns Nothing until commands are set.
                ' Serialization then omits the ServiceCommands element entirely.
                Return Me.serviceCommandsField
            End Get
            Set
                Me.serviceCommandsField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")> _
    Public Class AR303000DeliverySettingsShippingAddressServiceCommands
        
        ''' <summary>
        ''' This is the command block for the shipping address group, with the same three members as
        ''' the other non-location command classes. Its distinct type is what ties it to
        ''' AR303000DeliverySettingsShippingAddress.
        ''' </summary>
        Private deleteRowField As DeleteRow
        
        Private dialogAnswerField As Answer
        
        ''' <summary>
        ''' A single attachment slot, holding either one object or Nothing.
        ''' </summary>
        Private attachmentField As Attachment
        
        '''<remarks/>
        Public Property DeleteRow() As DeleteRow
            Get
                Return Me.deleteRowField
            End Get
            Set
                Me.deleteRowField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DialogAnswer() As Answer
            Get
                ' Returns whatever answer was last stored, or Nothing if none was.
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
                Me.attachmentField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")> _
    Public Class AR303000DeliverySettingsShippingAddress
        
        ''' <summary>
        ''' Carries both a SameAsMain flag and a Validated flag along with the address lines.
        ''' Changing SameAsMain here neither clears nor fills the address fields; no coupling
        ''' between them is made in this class.
        ''' </summary>
        Private displayNameField As String
        
        ''' <summary>
        ''' This SameAsMain is a different property from the one in
        ''' AR303000DeliverySettingsShippingContactSameAsMain. Setting one does not affect the
        ''' other.
        ''' </summary>
        Private sameAsMainField As Field
        
        ''' <summary>
        ''' Validated is a plain stored Field. Changing an address line does not reset it, so the
        ''' flag and the address can disagree.
        ''' </summary>
        Private validatedField As Field
        
        ''' <summary>
        ''' AddressLine1 and AddressLine2 are independent slots. The class does not join, split or
        ''' reorder address lines.
        ''' </summary>
        Private addressLine1Field As Field
        
        Private addressLine2Field As Field
        
        Private cityField As Field
        
        ''' <summary>
        ''' Country and State are kept separately, and nothing checks that the state belongs to the
        ''' country.
        ''' </summary>
        Private countryField As Field
        
        Private stateField As Field
        
        ''' <summary>
        ''' PostalCode is a Field, not a string, so its format, including leading zeros, depends on
        ''' what Field carries. This class does not normalize it.
        ''' </summary>
        Private postalCodeField As Field
        
        Private serviceCommandsField As AR303000DeliverySettingsShippingAddressServiceCommands
        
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
        Public Property SameAsMain() As Field
            Get
                ' Returns the stored flag as is. Reading SameAsMain does not read any address
                ' line.
                Return Me.sameAsMainField
            End Get
            Set
                Me.sameAsMainField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Validated() As Field
            Get
                Return Me.validatedField
            End Get
            Set
                Me.validatedField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property AddressLine1() As Field
            Get
                Return Me.addressLine1Field
            End Get
            Set
                ' Assigning AddressLine1 leaves Validated as it was.
                Me.addressLine1Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property AddressLine2() As Field
            Get
                Return Me.addressLine2Field
            End Get
            Set
                Me.addressLine2Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property City() As Field
            Get
                Return Me.cityField
            End Get
            Set
                Me.cityField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Country() As Field
            Get
                Return Me.countryField
            End Get
            Set
                Me.countryField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property State() As Field
            Get
                Return Me.stateField
            End Get
            Set
                ' State is stored without any lookup against Country.
                Me.stateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PostalCode() As Field
            Get
                Return Me.postalCodeField
            End Get
            Set
                Me.postalCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ServiceCommands() As AR303000DeliverySettingsShippingAddressServiceCommands
            Get
                ' The getter hands back the command block of type
                ' AR303000DeliverySettingsShippingAddressServiceCommands. It does not accept or
                ' return the command class of the main address, even though the members are the
                ' same.
                Return Me.serviceCommandsField
            End Get
            Set
                Me.serviceCommandsField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")> _
    Public Class AR303000DeliverySettingsShippingContactSameAsMainServiceCommands
        
        ''' <summary>
        ''' This is the command block for the shipping contact's SameAsMain group. It is a separate
        ''' type from AR303000DeliverySettingsShippingContactServiceCommands, even though the
        ''' members are the same.
        ''' </summary>
        Private deleteRowField As DeleteRow
        
        Private dialogAnswerField As Answer
        
        ''' <summary>
        ''' The attachment slot holds a single object, or Nothing when unused.
        ''' </summary>
        Private attachmentField As Attachment
        
        '''<remarks/>
        Public Property DeleteRow() As DeleteRow
            Get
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
                Me.dialogAnswerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Attachment() As Attachment
            Get
                Return Me.attachmentField
            End Get
            Set
                Me.attachmentField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")> _
    Public Class AR303000DeliverySettingsShippingContactSameAsMain
        
        ''' <summary>
        ''' This class holds only the shipping contact's SameAsMain flag, with no contact details.
        ''' The details live in AR303000DeliverySettingsShippingContact, a separate type that this
        ''' class does not reference.
        ''' </summary>
        Private displayNameField As String
        
        ''' <summary>
        ''' The flag is stored as a Field. Setting it has no effect on any contact values.
        ''' </summary>
        Private sameAsMainField As Field
        
        Private serviceCommandsField As AR303000DeliverySettingsShippingContactSameAsMainServiceCommands
        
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
        Public Property SameAsMain() As Field
            Get
                ' Returns Nothing until the flag is set or deserialized. If Field is a reference
                ' type, a caller that dereferences the result must check for Nothing first.
                Return Me.sameAsMainField
            End Get
            Set
                Me.sameAsMainField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ServiceCommands() As AR303000DeliverySettingsShippingContactSameAsMainServiceCommands
            Get
                Return Me.serviceCommandsField
            End Get
            Set
                ' Replaces the command block. Commands on an earlier block are no longer part of
                ' this instance.
                Me.serviceCommandsField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")> _
    Public Class AR303000LocationsServiceCommands
        
        ''' <summary>
        ''' Of the ServiceCommands classes in this file, this is the only one that adds
        ''' KeyLocationID, NewRow and RowNumber in front of the three common slots. These extra
        ''' commands address individual rows in the collection of locations: by key, as a new row,
        ''' or by row number.
        ''' </summary>
        Private keyLocationIDField As Key
        
        ''' <summary>
        ''' NewRow is stored like any other member. Setting it does not create a row in this object;
        ''' it only puts the command into the serialized output.
        ''' </summary>
        Private newRowField As NewRow
        
        ''' <summary>
        ''' RowNumber is an independent slot. Nothing here stops it from being set together with
        ''' KeyLocationID or NewRow, so callers decide which row-addressing commands to combine.
        ''' </summary>
        Private rowNumberField As RowNumber
        
        ''' <summary>
        ''' The serializer generally emits elements in declaration order. Here that means key,
        ''' new-row and row-number commands come before DeleteRow, DialogAnswer and Attachment, and
        ''' reordering these properties changes the order of elements in the output.
        ''' </summary>
        Private deleteRowField As DeleteRow
        
        Private dialogAnswerField As Answer
        
        Private attachmentField As Attachment
        
        '''<remarks/>
        Public Property KeyLocationID() As Key
            Get
                ' Returns the key command or Nothing. No default key is made up when it is unset.
                Return Me.keyLocationIDField
            End Get
            Set
                Me.keyLocationIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NewRow() As NewRow
            Get
                Return Me.newRowField
            End Get
            Set
                ' Assigning a NewRow command does not clear KeyLocationID or RowNumber. Several
                ' row commands can sit in one block at once.
                Me.newRowField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RowNumber() As RowNumber
            Get
                Return Me.rowNumberField
            End Get
            Set
                ' RowNumber is stored without any range check. A negative or out-of-range number,
                ' if RowNumber can hold one, is passed along unchanged.
                Me.rowNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DeleteRow() As DeleteRow
            Get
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
                Me.dialogAnswerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Attachment() As Attachment
            Get
                Return Me.attachmentField
            End Get
            Set
                Me.attachmentField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")> _
    Public Class AR303000Locations
        
        ''' <summary>
        ''' One instance describes a single location. It holds identity flags, place fields, tax and
        ''' price settings, sales account and subaccount, and a note. Row-addressing commands for
        ''' the location travel in its ServiceCommands.
        ''' </summary>
        Private displayNameField As String
        
        ''' <summary>
        ''' Active and IsDefault are independent flags. Nothing stops a location marked as default
        ''' from also being set inactive.
        ''' </summary>
        Private activeField As Field
        
        Private isDefaultField As Field
        
        ''' <summary>
        ''' LocationID and LocationName are separate Field slots. Neither one is derived from the
        ''' other.
        ''' </summary>
        Private locationIDField As Field
        
        Private locationNameField As Field
        
        Private cityField As Field
        
        Private countryField As Field
        
        Private stateField As Field
        
        Private taxZoneField As Field
        
        Private priceClassIDField As Field
        
        ''' <summary>
        ''' SalesAccount and SalesSub form a pair, but each is set separately, and nothing checks
        ''' that they are consistent.
        ''' </summary>
        Private salesAccountField As Field
        
        Private salesSubField As Field
        
        ''' <summary>
        ''' NoteText is a Field like the other members, so note content is carried in whatever form
        ''' Field holds.
        ''' </summary>
        Private noteTextField As Field
        
        ''' <summary>
        ''' This property uses the extended command class with key, new-row and row-number commands,
        ''' unlike the address and contact containers.
        ''' </summary>
        Private serviceCommandsField As AR303000LocationsServiceCommands
        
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
        Public Property Active() As Field
            Get
                Return Me.activeField
            End Get
            Set
                Me.activeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IsDefault() As Field
            Get
                ' Returns the stored IsDefault Field. It is not computed by comparing this
                ' location with any other.
                Return Me.isDefaultField
            End Get
            Set
                Me.isDefaultField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property LocationID() As Field
            Get
                Return Me.locationIDField
            End Get
            Set
                ' The identifier is stored as given. Two instances may carry the same LocationID,
                ' because nothing here checks for duplicates.
                Me.locationIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property LocationName() As Field
            Get
                Return Me.locationNameField
            End Get
            Set
                Me.locationNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property City() As Field
            Get
                Return Me.cityField
            End Get
            Set
                Me.cityField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Country() As Field
            Get
                Return Me.countryField
            End Get
            Set
                Me.countryField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property State() As Field
            Get
                Return Me.stateField
            End Get
            Set
                Me.stateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TaxZone() As Field
            Get
                Return Me.taxZoneField
            End Get
            Set
                ' TaxZone here is independent of the TaxZone in
                ' AR303000DeliverySettingsDefaultLocationSettings.
                Me.taxZoneField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PriceClassID() As Field
            Get
                Return Me.priceClassIDField
            End Get
            Set
                Me.priceClassIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SalesAccount() As Field
            Get
                Return Me.salesAccountField
            End Get
            Set
                ' Setting SalesAccount leaves SalesSub unchanged. Callers updating one usually
                ' need to decide about the other themselves.
                Me.salesAccountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SalesSub() As Field
            Get
                Return Me.salesSubField
            End Get
            Set
                Me.salesSubField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NoteText() As Field
            Get
                Return Me.noteTextField
            End Get
            Set
                ' Assigning Nothing removes the NoteText element from the next serialized output.
                Me.noteTextField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ServiceCommands() As AR303000LocationsServiceCommands
            Get
                Return Me.serviceCommandsField
            End Get
            Set
                Me.serviceCommandsField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")> _
    Public Class AR303000BillingSettingsBillToContactServiceCommands
        
        ''' <summary>
        ''' This is the command block for the bill-to contact group, with the usual three slots. It
        ''' is distinct from the shipping and main contact command classes.
        ''' </summary>
        Private deleteRowField As DeleteRow
        
        Private dialogAnswerField As Answer
        
        Private attachmentField As Attachment
        
        '''<remarks/>
        Public Property DeleteRow() As DeleteRow
            Get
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
                Me.dialogAnswerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Attachment() As Attachment
            Get
                Return Me.attachmentField
            End Get
            Set
                Me.attachmentField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")> _
    Public Class AR303000BillingSettingsBillToContact
        
        ''' <summary>
        ''' The bill-to contact uses FullName, Salutation, EMail and WebSite, while the shipping and
        ''' main contact classes use CompanyName, Attention, Email and Web. Code that maps between
        ''' contact types must use each property name exactly as it is written.
        ''' </summary>
        Private displayNameField As String
        
        Private fullNameField As Field
        
        Private salutationField As Field
        
        Private phone1Field As Field
        
        Private phone2Field As Field
        
        Private faxField As Field
        
        ''' <summary>
        ''' The property built on this field is EMail with a capital M, so its XML element is EMail.
        ''' The other contact classes serialize an element named Email, and the two names are not
        ''' interchangeable.
        ''' </summary>
        Private eMailField As Field
        
        ''' <summary>
        ''' The property here is WebSite, whereas the other contact classes use Web. Each name
        ''' produces its own XML element name.
        ''' </summary>
        Private webSiteField As Field
        
        Private serviceCommandsField As AR303000BillingSettingsBillToContactServiceCommands
        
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
        Public Property FullName() As Field
            Get
                ' Returns the stored full name. It is not built from Salutation or from any other
                ' property.
                Return Me.fullNameField
            End Get
            Set
                Me.fullNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Salutation() As Field
            Get
                Return Me.salutationField
            End Get
            Set
                Me.salutationField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Phone1() As Field
            Get
                Return Me.phone1Field
            End Get
            Set
                ' Phone1, Phone2 and Fax are separate slots. Setting one does not move or clear
                ' the others.
                Me.phone1Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Phone2() As Field
            Get
                Return Me.phone2Field
            End Get
            Set
                Me.phone2Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Fax() As Field
            Get
                Return Me.faxField
            End Get
            Set
                Me.faxField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EMail() As Field
            Get
                Return Me.eMailField
            End Get
            Set
                Me.eMailField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property WebSite() As Field
            Get
                Return Me.webSiteField
            End Get
            Set
                Me.webSiteField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ServiceCommands() As AR303000BillingSettingsBillToContactServiceCommands
            Get
                ' This getter returns the bill-to contact's own command class. It cannot hold the
                ' shipping contact's command block.
                Return Me.serviceCommandsField
            End Get
            Set
                Me.serviceCommandsField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")> _
    Public Class AR303000DeliverySettingsShippingContactServiceCommands
        
        ''' <summary>
        ''' This is the command block for the shipping contact. Its members are identical to those
        ''' of the main contact command block, but it is a different type.
        ''' </summary>
        Private deleteRowField As DeleteRow
        
        Private dialogAnswerField As Answer
        
        Private attachmentField As Attachment
        
        '''<remarks/>
        Public Property DeleteRow() As DeleteRow
            Get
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
                Me.dialogAnswerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Attachment() As Attachment
            Get
                Return Me.attachmentField
            End Get
            Set
                Me.attachmentField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")> _
    Public Class AR303000DeliverySettingsShippingContact
        
        ''' <summary>
        ''' This class has the same members, in the same order, as AR303000GeneralInfoMainContact,
        ''' yet the two are separate types. A helper that handles both must be written once per type
        ''' or accept the properties one by one.
        ''' </summary>
        Private displayNameField As String
        
        ''' <summary>
        ''' CompanyName and Attention are independent. Neither is filled in from the other.
        ''' </summary>
        Private companyNameField As Field
        
        Private attentionField As Field
        
        ''' <summary>
        ''' The property built on this field is Email, with a lowercase m, matching the main contact
        ''' class but not the bill-to contact's EMail.
        ''' </summary>
        Private emailField As Field
        
        Private webField As Field
        
        Private phone1Field As Field
        
        Private phone2Field As Field
        
        Private faxField As Field
        
        Private serviceCommandsField As AR303000DeliverySettingsShippingContactServiceCommands
        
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
        Public Property CompanyName() As Field
            Get
                Return Me.companyNameField
            End Get
            Set
                Me.companyNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Attention() As Field
            Get
                ' Returns the stored Attention Field, or Nothing if none was assigned.
                Return Me.attentionField
            End Get
            Set
                Me.attentionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Email() As Field
            Get
                Return Me.emailField
            End Get
            Set
                ' The address is stored without any format check.
                Me.emailField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Web() As Field
            Get
                Return Me.webField
            End Get
            Set
                Me.webField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Phone1() As Field
            Get
                Return Me.phone1Field
            End Get
            Set
                Me.phone1Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Phone2() As Field
            Get
                Return Me.phone2Field
            End Get
            Set
                Me.phone2Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Fax() As Field
            Get
                Return Me.faxField
            End Get
            Set
                Me.faxField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ServiceCommands() As AR303000DeliverySettingsShippingContactServiceCommands
            Get
                ' This getter returns the shipping contact command type, which is distinct from
                ' the command type used by the SameAsMain group.
                Return Me.serviceCommandsField
            End Get
            Set
                Me.serviceCommandsField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")> _
    Public Class AR303000GeneralInfoMainContactServiceCommands
        
        ''' <summary>
        ''' This is the command block for the main contact, with the same three slots as the other
        ''' non-location command classes.
        ''' </summary>
        Private deleteRowField As DeleteRow
        
        Private dialogAnswerField As Answer
        
        Private attachmentField As Attachment
        
        '''<remarks/>
        Public Property DeleteRow() As DeleteRow
            Get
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
                Me.dialogAnswerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Attachment() As Attachment
            Get
                Return Me.attachmentField
            End Get
            Set
                Me.attachmentField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")> _
    Public Class AR303000GeneralInfoMainContact
        
        ''' <summary>
        ''' This class holds the main contact values. Its members mirror
        ''' AR303000DeliverySettingsShippingContact, but this class has no SameAsMain member, and
        ''' nothing here copies values to the shipping contact.
        ''' </summary>
        Private displayNameField As String
        
        ''' <summary>
        ''' The company name is stored as given. It is not linked to DisplayName.
        ''' </summary>
        Private companyNameField As Field
        
        Private attentionField As Field
        
        Private emailField As Field
        
        Private webField As Field
        
        Private phone1Field As Field
        
        Private phone2Field As Field
        
        Private faxField As Field
        
        Private serviceCommandsField As AR303000GeneralInfoMainContactServiceCommands
        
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
        Public Property CompanyName() As Field
            Get
                Return Me.companyNameField
            End Get
            Set
                ' Assigning the company name does not touch Attention or the other contact fields.
                Me.companyNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Attention() As Field
            Get
                Return Me.attentionField
            End Get
            Set
                Me.attentionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Email() As Field
            Get
                Return Me.emailField
            End Get
            Set
                Me.emailField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Web() As Field
            Get
                Return Me.webField
            End Get
            Set
                ' Web is stored untouched. No scheme is added and no format is checked.
                Me.webField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Phone1() As Field
            Get
                Return Me.phone1Field
            End Get
            Set
                Me.phone1Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Phone2() As Field
            Get
                Return Me.phone2Field
            End Get
            Set
                Me.phone2Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Fax() As Field
            Get
                Return Me.faxField
            End Get
            Set
                ' Fax is replaced outright. Assigning Nothing drops the Fax element from the next
                ' serialized output.
                Me.faxField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ServiceCommands() As AR303000GeneralInfoMainContactServiceCommands
            Get
                Return Me.serviceCommandsField
            End Get
            Set
                Me.serviceCommandsField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")> _
    Public Class AR303000BillingSettingsBillToAddressServiceCommands
        
        ''' <summary>
        ''' This is the command block for the bill-to address, with the usual DeleteRow,
        ''' DialogAnswer and Attachment slots.
        ''' </summary>
        Private deleteRowField As DeleteRow
        
        Private dialogAnswerField As Answer
        
        Private attachmentField As Attachment
        
        '''<remarks/>
        Public Property DeleteRow() As DeleteRow
            Get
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
                Me.dialogAnswerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Attachment() As Attachment
            Get
                Return Me.attachmentField
            End Get
            Set
                Me.attachmentField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")> _
    Public Class AR303000BillingSettingsBillToAddress
        
        ''' <summary>
        ''' The bill-to address names its members IsValidated and CountryID, whereas the main and
        ''' shipping addresses use Validated and Country. The XML element names differ in the same
        ''' way, so copying code must map each name explicitly.
        ''' </summary>
        Private displayNameField As String
        
        ''' <summary>
        ''' IsValidated is a stored Field. Editing the address lines here does not reset it.
        ''' </summary>
        Private isValidatedField As Field
        
        Private addressLine1Field As Field
        
        Private addressLine2Field As Field
        
        Private cityField As Field
        
        ''' <summary>
        ''' CountryID and State are independent slots, with no check that they fit together.
        ''' </summary>
        Private countryIDField As Field
        
        Private stateField As Field
        
        ''' <summary>
        ''' The postal code is carried as a Field, with no normalization.
        ''' </summary>
        Private postalCodeField As Field
        
        Private serviceCommandsField As AR303000BillingSettingsBillToAddressServiceCommands
        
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
        Public Property IsValidated() As Field
            Get
                ' Returns the stored IsValidated value. Nothing is checked when it is read.
                Return Me.isValidatedField
            End Get
            Set
                Me.isValidatedField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property AddressLine1() As Field
            Get
                Return Me.addressLine1Field
            End Get
            Set
                Me.addressLine1Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property AddressLine2() As Field
            Get
                Return Me.addressLine2Field
            End Get
            Set
                Me.addressLine2Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property City() As Field
            Get
                Return Me.cityField
            End Get
            Set
                Me.cityField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CountryID() As Field
            Get
                Return Me.countryIDField
            End Get
            Set
                ' The new CountryID is stored without clearing State. A State value that no longer
                ' fits the new country stays in place.
                Me.countryIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property State() As Field
            Get
                Return Me.stateField
            End Get
            Set
                Me.stateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PostalCode() As Field
            Get
                Return Me.postalCodeField
            End Get
            Set
                Me.postalCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ServiceCommands() As AR303000BillingSettingsBillToAddressServiceCommands
            Get
                ' Returns Nothing until a bill-to address command block is set.
                Return Me.serviceCommandsField
            End Get
            Set
                Me.serviceCommandsField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")> _
    Public Class AR303000GeneralInfoMainAddressServiceCommands
        
        ''' <summary>
        ''' This is the command block for the main address. It is the same shape as the shipping
        ''' address command block, but the two types are not interchangeable.
        ''' </summary>
        Private deleteRowField As DeleteRow
        
        Private dialogAnswerField As Answer
        
        Private attachmentField As Attachment
        
        '''<remarks/>
        Public Property DeleteRow() As DeleteRow
            Get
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
                Me.dialogAnswerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Attachment() As Attachment
            Get
                Return Me.attachmentField
            End Get
            Set
                Me.attachmentField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")> _
    Public Class AR303000GeneralInfoMainAddress
        
        ''' <summary>
        ''' The main address carries Validated and the address lines but no SameAsMain flag, which
        ''' is the member that sets AR303000DeliverySettingsShippingAddress apart from this class.
        ''' </summary>
        Private displayNameField As String
        
        ''' <summary>
        ''' Validated is kept apart from the address values. Nothing here recomputes it.
        ''' </summary>
        Private validatedField As Field
        
        Private addressLine1Field As Field
        
        Private addressLine2Field As Field
        
        Private cityField As Field
        
        Private countryField As Field
        
        Private stateField As Field
        
        ''' <summary>
        ''' PostalCode is stored as a Field, exactly as it was given.
        ''' </summary>
        Private postalCodeField As Field
        
        Private serviceCommandsField As AR303000GeneralInfoMainAddressServiceCommands
        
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
        Public Property Validated() As Field
            Get
                Return Me.validatedField
            End Get
            Set
                ' The flag is replaced without looking at any address line.
                Me.validatedField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property AddressLine1() As Field
            Get
                Return Me.addressLine1Field
            End Get
            Set
                Me.addressLine1Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property AddressLine2() As Field
            Get
                Return Me.addressLine2Field
            End Get
            Set
                Me.addressLine2Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property City() As Field
            Get
                Return Me.cityField
            End Get
            Set
                ' City is stored without any link to Country or State.
                Me.cityField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Country() As Field
            Get
                Return Me.countryField
            End Get
            Set
                Me.countryField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property State() As Field
            Get
                Return Me.stateField
            End Get
            Set
                Me.stateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PostalCode() As Field
            Get
                Return Me.postalCodeField
            End Get
            Set
                Me.postalCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ServiceCommands() As AR303000GeneralInfoMainAddressServiceCommands
            Get
                ' Returns the main address command block, or Nothing if none was set.
                Return Me.serviceCommandsField
            End Get
            Set
                Me.serviceCommandsField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")> _
    Public Class AR303000GLAccountsCashDiscountAccountServiceCommands
        
        ''' <summary>
        ''' This is the command block for the GL accounts group. It has the same three slots as the
        ''' other non-location command classes.
        ''' </summary>
        Private deleteRowField As DeleteRow
        
        Private dialogAnswerField As Answer
        
        Private attachmentField As Attachment
        
        '''<remarks/>
        Public Property DeleteRow() As DeleteRow
            Get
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
                Me.dialogAnswerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Attachment() As Attachment
            Get
                Return Me.attachmentField
            End Get
            Set
                Me.attachmentField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")> _
    Public Class AR303000GLAccountsCashDiscountAccount
        
        ''' <summary>
        ''' Despite the class name, this group holds three account and subaccount pairs: cash
        ''' discount, prepayment and cost of goods sold. DisplayName and ServiceCommands complete
        ''' the class, as in the other containers.
        ''' </summary>
        Private displayNameField As String
        
        ''' <summary>
        ''' CashDiscountAccount and CashDiscountSub are set separately. Nothing checks that a
        ''' subaccount is supplied whenever an account is.
        ''' </summary>
        Private cashDiscountAccountField As Field
        
        Private cashDiscountSubField As Field
        
        ''' <summary>
        ''' The prepayment pair is independent of the cash discount pair, so values can be set for
        ''' one pair without the other.
        ''' </summary>
        Private prepaymentAccountField As Field
        
        Private prepaymentSubField As Field
        
        ''' <summary>
        ''' The COGS prefix keeps its capitals in the property names COGSAccount and COGSSub, while
        ''' the backing fields start with a lowercase c. The serializer uses the property names.
        ''' </summary>
        Private cOGSAccountField As Field
        
        Private cOGSSubField As Field
        
        Private serviceCommandsField As AR303000GLAccountsCashDiscountAccountServiceCommands
        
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
        Public Property CashDiscountAccount() As Field
            Get
                Return Me.cashDiscountAccountField
            End Get
            Set
                ' Setting the cash discount account leaves its subaccount unchanged.
                Me.cashDiscountAccountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CashDiscountSub() As Field
            Get
                Return Me.cashDiscountSubField
            End Get
            Set
                Me.cashDiscountSubField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PrepaymentAccount() As Field
            Get
                Return Me.prepaymentAccountField
            End Get
            Set
                Me.prepaymentAccountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PrepaymentSub() As Field
            Get
                Return Me.prepaymentSubField
            End Get
            Set
                ' PrepaymentSub is stored as given, with no lookup against PrepaymentAccount.
                Me.prepaymentSubField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property COGSAccount() As Field
            Get
                Return Me.cOGSAccountField
            End Get
            Set
                Me.cOGSAccountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property COGSSub() As Field
            Get
                Return Me.cOGSSubField
            End Get
            Set
                ' Assigning Nothing omits the COGSSub element from the next serialized output.
                Me.cOGSSubField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ServiceCommands() As AR303000GLAccountsCashDiscountAccountServiceCommands
            Get
                Return Me.serviceCommandsField
            End Get
            Set
                ' Replaces the GL accounts command block outright.
                Me.serviceCommandsField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")> _
    Public Class AR303000BillingSettingsDefaultPaymentMethodDefaultPaymentMethodServiceCommands
        
        ''' <summary>
        ''' This is the command block for the default payment method group, again with DeleteRow,
        ''' DialogAnswer and Attachment. It is a type of its own, so it fits only a property
        ''' declared with exactly this type.
        ''' </summary>
        Private deleteRowField As DeleteRow
        
        Private dialogAnswerField As Answer
        
        ''' <summary>
        ''' One attachment at most can be carried here.
        ''' </summary>
        Private attachmentField As Attachment
        
        '''<remarks/>
        Public Property DeleteRow() As DeleteRow
            Get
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
                ' A later assignment overwrites the stored answer.
                Me.dialogAnswerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Attachment() As Attachment
            Get
                Return Me.attachmentField
            End Get
            Set
                ' The attachment is stored as is. Reading it back returns the same value that was
                ' assigned.
                Me.attachmentField = value
            End Set
        End Property
    End Class
    
End Namespace
