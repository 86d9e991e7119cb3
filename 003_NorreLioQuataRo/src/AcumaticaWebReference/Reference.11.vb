Namespace AcumaticaWebReference
    
    ''' <summary>
    ''' XmlSerializer matches every class in this file to the service schema by the namespace in its
    ''' XmlType attribute. If the namespace or a property name stops matching, those elements are
    ''' skipped on read and written under names the service does not expect.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class AR303020GeneralInfoLocationSettings
        
        ''' <summary>
        ''' No constructor is declared, so the implicit public parameterless one stays available.
        ''' XmlSerializer needs it to create instances; declaring only a constructor with parameters
        ''' would make the serializer reject the type.
        ''' </summary>
        Private displayNameField As String
        
        ''' <summary>
        ''' XmlSerializer omits any Field member left as Nothing from the XML it writes, so only the
        ''' settings that were assigned are sent. On read, a field missing from the response stays
        ''' Nothing, so callers must check before using it.
        ''' </summary>
        Private taxRegistrationIDField As Field
        
        ''' <summary>
        ''' The element name comes from the public TaxZone property, not from taxZoneField. Renaming
        ''' this private field leaves the XML unchanged, but renaming the property changes the
        ''' element name the service receives.
        ''' </summary>
        Private taxZoneField As Field
        
        ''' <summary>
        ''' Nothing here checks the format or content of the exemption number. The Field is stored
        ''' and later written exactly as the caller built it or as the response supplied it.
        ''' </summary>
        Private taxExemptionNumberField As Field
        
        Private entityUsageTypeField As Field
        
        ''' <summary>
        ''' ShippingBranch is an ordinary Field like its neighbours. It is written only when
        ''' assigned, and a response without it leaves it Nothing.
        ''' </summary>
        Private shippingBranchField As Field
        
        Private priceClassField As Field
        
        ''' <summary>
        ''' DefaultProject is the last data member before ServiceCommands. Because declaration order
        ''' sets element order, a property added after it would be written between DefaultProject
        ''' and ServiceCommands.
        ''' </summary>
        Private defaultProjectField As Field
        
        ''' <summary>
        ''' The public properties, not these private fields, are what gets serialized, and element
        ''' order follows the order the properties are declared. Moving a property changes the order
        ''' of the elements in the request.
        ''' </summary>
        Private serviceCommandsField As AR303020GeneralInfoLocationSettingsServiceCommands
        
        '''<remarks/>
        Public Property DisplayName() As String
            Get
                ' An empty string and Nothing are handled differently. Nothing leaves the
                ' DisplayName element out, while "" writes an empty DisplayName element. On read,
                ' an empty element comes back as "", so a test for Nothing alone misses that case;
                ' String.IsNullOrEmpty covers both.
                Return Me.displayNameField
            End Get
            Set
                ' Setters take any value, including Nothing, without validation, so each property
                ' is only as complete as the caller made it.
                Me.displayNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TaxRegistrationID() As Field
            Get
                ' Until a Field is assigned or read from a response, this returns Nothing rather
                ' than an empty Field. Any member access on the result then throws a
                ' NullReferenceException.
                Return Me.taxRegistrationIDField
            End Get
            Set
                ' Setting this back to Nothing is how a caller stops TaxRegistrationID from being
                ' written in the next request built from this instance.
                Me.taxRegistrationIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TaxZone() As Field
            Get
                Return Me.taxZoneField
            End Get
            Set
                ' The setter replaces the stored Field as a whole. It does not merge with the
                ' Field held before, so partial updates must be made on a Field object before it
                ' is assigned.
                Me.taxZoneField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TaxExemptionNumber() As Field
            Get
                Return Me.taxExemptionNumberField
            End Get
            Set
                Me.taxExemptionNumberField = value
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
        Public Property PriceClass() As Field
            Get
                Return Me.priceClassField
            End Get
            Set
                Me.priceClassField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DefaultProject() As Field
            Get
                ' Reading DefaultProject after a call returns only what the response contained. If
                ' the response left it out, this gives Nothing even when a value was sent in the
                ' request.
                Return Me.defaultProjectField
            End Get
            Set
                Me.defaultProjectField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ServiceCommands() As AR303020GeneralInfoLocationSettingsServiceCommands
            Get
                ' When ServiceCommands is Nothing, the whole ServiceCommands element is left out,
                ' so none of its command members reach the service even if the section's data
                ' fields are set.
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
    Public Class AR303020GeneralInfoLocationAddressSameAsMainServiceCommands
        
        ''' <summary>
        ''' The DeleteRow, DialogAnswer and Attachment members repeat in several ServiceCommands
        ''' classes. Each class is still its own XmlType, so merging them would change the type
        ''' names the serializer maps.
        ''' </summary>
        Private deleteRowField As DeleteRow
        
        ''' <summary>
        ''' The property is named DialogAnswer while its type is Answer. The element is named after
        ''' the property, so the XML says DialogAnswer.
        ''' </summary>
        Private dialogAnswerField As Answer
        
        Private attachmentField As Attachment
        
        '''<remarks/>
        Public Property DeleteRow() As DeleteRow
            Get
                ' The property and its type share the name DeleteRow. In "As DeleteRow" VB
                ' resolves the type. Inside this class, a bare DeleteRow used as a value, as in
                ' "If DeleteRow Is Nothing", refers to this property.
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
                ' Attachment, like DeleteRow, is a property named after its own type. The same
                ' rule holds: used as a value inside this class, the bare name means the property.
                Return Me.attachmentField
            End Get
            Set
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
    Public Class AR303020GeneralInfoLocationAddressSameAsMain
        
        ''' <summary>
        ''' A caller may set only SameAsMain and leave DisplayName Nothing. The section is then
        ''' written with just the members that were assigned.
        ''' </summary>
        Private displayNameField As String
        
        ''' <summary>
        ''' SameAsMain is a Field, not a Boolean. Unlike AR303010ImportResult.Processed it can be
        ''' absent: left Nothing it is not written, and a missing element reads back as Nothing
        ''' rather than False.
        ''' </summary>
        Private sameAsMainField As Field
        
        ''' <summary>
        ''' This property is typed to the address command class. The contact twin uses its own
        ''' command class even though both have the same three members, and there is no conversion
        ''' between the two, so an instance of one cannot be stored in the other's property.
        ''' </summary>
        Private serviceCommandsField As AR303020GeneralInfoLocationAddressSameAsMainServiceCommands
        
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
                ' This returns Nothing both when the response omitted SameAsMain and when no
                ' response has filled this instance. A caller cannot tell those cases apart from
                ' this property alone.
                Return Me.sameAsMainField
            End Get
            Set
                Me.sameAsMainField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ServiceCommands() As AR303020GeneralInfoLocationAddressSameAsMainServiceCommands
            Get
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
    Public Class AR303020GeneralInfoLocationContactSameAsMainServiceCommands
        
        ''' <summary>
        ''' This command class repeats the address command class member for member. A change to one
        ''' does not carry over to the other, so both must be edited if the service adds a command
        ''' to both sections.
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
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class AR303020GeneralInfoLocationContactSameAsMain
        
        ''' <summary>
        ''' DisplayName is the only String member of this section, and the section's only data Field
        ''' is SameAsMain.
        ''' </summary>
        Private displayNameField As String
        
        Private sameAsMainField As Field
        
        ''' <summary>
        ''' GeneralInfoLocationContactSameAsMain pairs with GeneralInfoLocationAddressSameAsMain in
        ''' AR303020Content. The two are separate section properties there, so each must be assigned
        ''' on its own to be sent.
        ''' </summary>
        Private serviceCommandsField As AR303020GeneralInfoLocationContactSameAsMainServiceCommands
        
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
                ' This Field is read and written on its own. Nothing in this class ties it to the
                ' contact members of any other section.
                Return Me.sameAsMainField
            End Get
            Set
                Me.sameAsMainField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ServiceCommands() As AR303020GeneralInfoLocationContactSameAsMainServiceCommands
            Get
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
    Public Class AR303020LocationSummaryServiceCommands
        
        ''' <summary>
        ''' Besides DeleteRow, DialogAnswer and Attachment, this command set carries a Parameter
        ''' member, a Key and EveryValue pair for both Customer and LocationID, and eleven Filter
        ''' fields. Any member left Nothing is left out of the request.
        ''' </summary>
        Private parameterLocationBAccountIDField As Parameter
        
        ''' <summary>
        ''' KeyCustomer and EveryCustomer are separate members. The code lets both be set at once
        ''' and then writes both; nothing here makes a caller choose one.
        ''' </summary>
        Private keyCustomerField As Key
        
        Private everyCustomerField As EveryValue
        
        ''' <summary>
        ''' The LocationID pair follows the same pattern as the Customer pair: KeyLocationID and
        ''' EveryLocationID can both be filled, and each one that is assigned is written.
        ''' </summary>
        Private keyLocationIDField As Key
        
        Private everyLocationIDField As EveryValue
        
        ''' <summary>
        ''' Filter members have the same Field type as the data fields in the section classes. Only
        ''' the property name, such as FilterAddressLine1, marks them as filters in the XML.
        ''' </summary>
        Private filterAddressLine1Field As Field
        
        Private filterAddressLine2Field As Field
        
        Private filterPostalCodeField As Field
        
        Private filterPhone1Field As Field
        
        Private filterCityField As Field
        
        Private filterCountryField As Field
        
        ''' <summary>
        ''' FilterTaxRegistrationID is unrelated to TaxRegistrationID in
        ''' AR303020GeneralInfoLocationSettings. They are different elements in different types, and
        ''' setting one has no effect on the other.
        ''' </summary>
        Private filterTaxRegistrationIDField As Field
        
        Private filterCurrencyIDField As Field
        
        Private filterAttentionField As Field
        
        Private filterCustomerClassField As Field
        
        ''' <summary>
        ''' FilterStatus is the last of the eleven Filter members. Since element order follows
        ''' declaration order, the filters are written after the Key and EveryValue members and
        ''' before DeleteRow, DialogAnswer and Attachment.
        ''' </summary>
        Private filterStatusField As Field
        
        ''' <summary>
        ''' The shared DeleteRow, DialogAnswer and Attachment trio ends this class as it does the
        ''' smaller command classes. Here it comes after all the Parameter, Key, EveryValue and
        ''' Filter members.
        ''' </summary>
        Private deleteRowField As DeleteRow
        
        Private dialogAnswerField As Answer
        
        Private attachmentField As Attachment
        
        '''<remarks/>
        Public Property ParameterLocationBAccountID() As Parameter
            Get
                ' ParameterLocationBAccountID is the only Parameter-typed member in this file. Its
                ' element name is the property name as it stands.
                Return Me.parameterLocationBAccountIDField
            End Get
            Set
                Me.parameterLocationBAccountIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property KeyCustomer() As Key
            Get
                ' This returns Nothing until a Key is assigned or a response fills it. Code that
                ' reads KeyCustomer back after a call must check for Nothing.
                Return Me.keyCustomerField
            End Get
            Set
                Me.keyCustomerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EveryCustomer() As EveryValue
            Get
                Return Me.everyCustomerField
            End Get
            Set
                Me.everyCustomerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property KeyLocationID() As Key
            Get
                Return Me.keyLocationIDField
            End Get
            Set
                Me.keyLocationIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EveryLocationID() As EveryValue
            Get
                ' EveryLocationID is stored independently of KeyLocationID. Reading one tells
                ' nothing about whether the other is set.
                Return Me.everyLocationIDField
            End Get
            Set
                Me.everyLocationIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FilterAddressLine1() As Field
            Get
                Return Me.filterAddressLine1Field
            End Get
            Set
                Me.filterAddressLine1Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FilterAddressLine2() As Field
            Get
                Return Me.filterAddressLine2Field
            End Get
            Set
                Me.filterAddressLine2Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FilterPostalCode() As Field
            Get
                Return Me.filterPostalCodeField
            End Get
            Set
                Me.filterPostalCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FilterPhone1() As Field
            Get
                Return Me.filterPhone1Field
            End Get
            Set
                Me.filterPhone1Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FilterCity() As Field
            Get
                Return Me.filterCityField
            End Get
            Set
                Me.filterCityField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FilterCountry() As Field
            Get
                Return Me.filterCountryField
            End Get
            Set
                Me.filterCountryField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FilterTaxRegistrationID() As Field
            Get
                Return Me.filterTaxRegistrationIDField
            End Get
            Set
                Me.filterTaxRegistrationIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FilterCurrencyID() As Field
            Get
                Return Me.filterCurrencyIDField
            End Get
            Set
                Me.filterCurrencyIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FilterAttention() As Field
            Get
                Return Me.filterAttentionField
            End Get
            Set
                Me.filterAttentionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FilterCustomerClass() As Field
            Get
                Return Me.filterCustomerClassField
            End Get
            Set
                Me.filterCustomerClassField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FilterStatus() As Field
            Get
                Return Me.filterStatusField
            End Get
            Set
                ' Assigning Nothing here removes the status filter from the next request. Other
                ' filters already set stay as they are.
                Me.filterStatusField = value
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
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class AR303020LocationSummary
        
        ''' <summary>
        ''' DisplayName is a plain String, while the data members are Field objects. DisplayName is
        ''' serialized as its own element alongside them.
        ''' </summary>
        Private displayNameField As String
        
        ''' <summary>
        ''' Customer here is a Field. In AR303010PrimaryKey a member of the same name is typed
        ''' Value, so the two Customer elements are not interchangeable even though their names
        ''' match.
        ''' </summary>
        Private customerField As Field
        
        Private locationIDField As Field
        
        ''' <summary>
        ''' Active is a Field rather than a Boolean. It can be missing: left Nothing it is not
        ''' written, and an absent element reads back as Nothing instead of defaulting to False.
        ''' </summary>
        Private activeField As Field
        
        Private locationNameField As Field
        
        ''' <summary>
        ''' NoteText is the last data Field of the summary. After it comes ServiceCommands, which
        ''' holds the Key, EveryValue and Filter members for this section.
        ''' </summary>
        Private noteTextField As Field
        
        ''' <summary>
        ''' The filters and keys are reached through this property, as in
        ''' summary.ServiceCommands.FilterCity. If ServiceCommands is Nothing, none of them are
        ''' written.
        ''' </summary>
        Private serviceCommandsField As AR303020LocationSummaryServiceCommands
        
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
        Public Property Customer() As Field
            Get
                Return Me.customerField
            End Get
            Set
                ' The setter stores the Field as given. It does not check that the Customer value
                ' matches any key or filter in ServiceCommands.
                Me.customerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property LocationID() As Field
            Get
                Return Me.locationIDField
            End Get
            Set
                Me.locationIDField = value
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
        Public Property LocationName() As Field
            Get
                Return Me.locationNameField
            End Get
            Set
                Me.locationNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NoteText() As Field
            Get
                Return Me.noteTextField
            End Get
            Set
                Me.noteTextField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ServiceCommands() As AR303020LocationSummaryServiceCommands
            Get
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
    Public Class AR303020Actions
        
        ''' <summary>
        ''' Every command here has the same Action type. Only the properties that are assigned are
        ''' written, so leaving one as Nothing keeps that command out of the XML.
        ''' </summary>
        Private saveField As Action
        
        ''' <summary>
        ''' There are fourteen Action members, from Save to CasesContactViewDetails. Any number of
        ''' them can be assigned on one instance, and each one assigned is written.
        ''' </summary>
        Private cancelField As Action
        
        Private insertField As Action
        
        Private deleteField As Action
        
        Private firstField As Action
        
        Private previousField As Action
        
        Private nextField As Action
        
        ''' <summary>
        ''' First, Previous, Next and Last are four independent members. Nothing in this class stops
        ''' a caller from setting several of them together.
        ''' </summary>
        Private lastField As Action
        
        Private viewOnMapField As Action
        
        Private validateAddressesField As Action
        
        Private opportunitiesViewDetailsField As Action
        
        Private opportunitiesContactViewDetailsField As Action
        
        Private casesViewDetailsField As Action
        
        Private casesContactViewDetailsField As Action
        
        '''<remarks/>
        Public Property Save() As Action
            Get
                ' Save stays Nothing on a new instance. An AR303020Actions with no member assigned
                ' is written as an empty Actions element, if it is assigned to
                ' AR303020Content.Actions at all.
                Return Me.saveField
            End Get
            Set
                Me.saveField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Cancel() As Action
            Get
                Return Me.cancelField
            End Get
            Set
                Me.cancelField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Insert() As Action
            Get
                Return Me.insertField
            End Get
            Set
                Me.insertField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Delete() As Action
            Get
                Return Me.deleteField
            End Get
            Set
                ' Delete is not a VB reserved word, so unlike Next it needs no brackets in its
                ' declaration.
                Me.deleteField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property First() As Action
            Get
                Return Me.firstField
            End Get
            Set
                Me.firstField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Previous() As Action
            Get
                Return Me.previousField
            End Get
            Set
                Me.previousField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property [Next]() As Action
            Get
                ' The brackets escape the Next keyword for VB only; the property and its XML
                ' element are still named Next.
                Return Me.nextField
            End Get
            Set
                ' Outside this class, callers can write actions.Next without brackets, because a
                ' name that follows a dot is not read as a keyword.
                Me.nextField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Last() As Action
            Get
                Return Me.lastField
            End Get
            Set
                Me.lastField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ViewOnMap() As Action
            Get
                Return Me.viewOnMapField
            End Get
            Set
                Me.viewOnMapField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ValidateAddresses() As Action
            Get
                Return Me.validateAddressesField
            End Get
            Set
                ' ValidateAddresses is an Action like the others. This class does not link it to
                ' any address section in AR303020Content; only the other assigned sections are
                ' sent with it.
                Me.validateAddressesField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property OpportunitiesViewDetails() As Action
            Get
                Return Me.opportunitiesViewDetailsField
            End Get
            Set
                Me.opportunitiesViewDetailsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property OpportunitiesContactViewDetails() As Action
            Get
                Return Me.opportunitiesContactViewDetailsField
            End Get
            Set
                Me.opportunitiesContactViewDetailsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CasesViewDetails() As Action
            Get
                Return Me.casesViewDetailsField
            End Get
            Set
                Me.casesViewDetailsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CasesContactViewDetails() As Action
            Get
                Return Me.casesContactViewDetailsField
            End Get
            Set
                ' CasesContactViewDetails is the last Action, so its element is written after
                ' every other assigned action.
                Me.casesContactViewDetailsField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class AR303020Content
        
        ''' <summary>
        ''' Each section property left Nothing is omitted when written. Only the sections that were
        ''' assigned reach the service, and only those the response contains are filled on read.
        ''' </summary>
        Private actionsField As AR303020Actions
        
        ''' <summary>
        ''' AR303020Content has ten section members, and each is a separate object. Building a
        ''' request means creating and assigning only the sections that are needed.
        ''' </summary>
        Private locationSummaryField As AR303020LocationSummary
        
        Private generalInfoLocationContactSameAsMainField As AR303020GeneralInfoLocationContactSameAsMain
        
        Private generalInfoLocationAddressSameAsMainField As AR303020GeneralInfoLocationAddressSameAsMain
        
        ''' <summary>
        ''' GeneralInfoLocationSettings holds the AR303020GeneralInfoLocationSettings object
        ''' declared in this file. Its Field members are reached through this property, as in
        ''' content.GeneralInfoLocationSettings.TaxZone.
        ''' </summary>
        Private generalInfoLocationSettingsField As AR303020GeneralInfoLocationSettings
        
        Private generalInfoShippingInstructionsField As AR303020GeneralInfoShippingInstructions
        
        ''' <summary>
        ''' The field starts with a lowercase g, gLAccountsField, while its property is GLAccounts.
        ''' Only the property name reaches the XML.
        ''' </summary>
        Private gLAccountsField As AR303020GLAccounts
        
        Private generalInfoLocationAddressField As AR303020GeneralInfoLocationAddress
        
        Private generalInfoLocationContactField As AR303020GeneralInfoLocationContact
        
        Private gLAccountsARAccountField As AR303020GLAccountsARAccount
        
        '''<remarks/>
        Public Property Actions() As AR303020Actions
            Get
                ' Actions is Nothing on a new content object. A caller that wants to send an
                ' action must create an AR303020Actions, set the chosen member and assign it here.
                Return Me.actionsField
            End Get
            Set
                Me.actionsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property LocationSummary() As AR303020LocationSummary
            Get
                ' After a call, LocationSummary is filled only if the response contained it. Check
                ' it for Nothing before reading Customer or LocationID.
                Return Me.locationSummaryField
            End Get
            Set
                Me.locationSummaryField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property GeneralInfoLocationContactSameAsMain() As AR303020GeneralInfoLocationContactSameAsMain
            Get
                Return Me.generalInfoLocationContactSameAsMainField
            End Get
            Set
                Me.generalInfoLocationContactSameAsMainField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property GeneralInfoLocationAddressSameAsMain() As AR303020GeneralInfoLocationAddressSameAsMain
            Get
                Return Me.generalInfoLocationAddressSameAsMainField
            End Get
            Set
                Me.generalInfoLocationAddressSameAsMainField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property GeneralInfoLocationSettings() As AR303020GeneralInfoLocationSettings
            Get
                Return Me.generalInfoLocationSettingsField
            End Get
            Set
                ' The setter replaces the whole settings section. Fields set on an earlier
                ' settings object are not kept once a new one is assigned.
                Me.generalInfoLocationSettingsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property GeneralInfoShippingInstructions() As AR303020GeneralInfoShippingInstructions
            Get
                Return Me.generalInfoShippingInstructionsField
            End Get
            Set
                Me.generalInfoShippingInstructionsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property GLAccounts() As AR303020GLAccounts
            Get
                Return Me.gLAccountsField
            End Get
            Set
                Me.gLAccountsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property GeneralInfoLocationAddress() As AR303020GeneralInfoLocationAddress
            Get
                Return Me.generalInfoLocationAddressField
            End Get
            Set
                Me.generalInfoLocationAddressField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property GeneralInfoLocationContact() As AR303020GeneralInfoLocationContact
            Get
                Return Me.generalInfoLocationContactField
            End Get
            Set
                Me.generalInfoLocationContactField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property GLAccountsARAccount() As AR303020GLAccountsARAccount
            Get
                Return Me.gLAccountsARAccountField
            End Get
            Set
                ' GLAccountsARAccount is the last section. Declaration order puts it after every
                ' other section element.
                Me.gLAccountsARAccountField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class AR303010ImportResult
        
        ''' <summary>
        ''' Processed is a Boolean, a value type, so it is always written. When the response carries
        ''' no such element it reads as False, not Nothing.
        ''' </summary>
        Private processedField As Boolean
        
        ''' <summary>
        ''' Error is a String, so it can be Nothing, "" or text. An absent element leaves Nothing,
        ''' while an empty element reads as "".
        ''' </summary>
        Private errorField As String
        
        ''' <summary>
        ''' Keys is a reference member, so a result whose response has no keys element leaves it
        ''' Nothing.
        ''' </summary>
        Private keysField As AR303010PrimaryKey
        
        '''<remarks/>
        Public Property Processed() As Boolean
            Get
                ' Processed False together with Error Nothing also matches a result object that
                ' was never filled from a response. False by itself does not show which case
                ' occurred.
                Return Me.processedField
            End Get
            Set
                Me.processedField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property [Error]() As String
            Get
                ' The brackets escape the Error keyword for VB only; the property and its XML
                ' element are still named Error.
                Return Me.errorField
            End Get
            Set
                ' Callers can write result.Error without brackets, since a name after a dot is not
                ' read as a keyword.
                Me.errorField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Keys() As AR303010PrimaryKey
            Get
                ' Keys returns Nothing when the response held no keys, so member access such as
                ' Keys.Customer must be guarded.
                Return Me.keysField
            End Get
            Set
                Me.keysField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class AR303010PrimaryKey
        
        ''' <summary>
        ''' The key members are typed Value, not Field like the section classes, so they carry a
        ''' different XML shape than the fields of the same name elsewhere.
        ''' </summary>
        Private customerField As Value
        
        ''' <summary>
        ''' CardNumber is typed Value, like Customer. It is the second and last key member of this
        ''' class.
        ''' </summary>
        Private cardNumberField As Value
        
        '''<remarks/>
        Public Property Customer() As Value
            Get
                Return Me.customerField
            End Get
            Set
                ' In this setter, lowercase value is the implicit setter parameter. VB is
                ' case-insensitive, and inside the setter the parameter takes precedence over the
                ' type named Value, so the argument is what gets stored.
                Me.customerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CardNumber() As Value
            Get
                Return Me.cardNumberField
            End Get
            Set
                Me.cardNumberField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class AR303010BillingInfoContactInformationServiceCommands
        
        ''' <summary>
        ''' Apart from the class name, this command class has the same shape as the AR303020 command
        ''' classes. The XmlType name differs, so the classes are not interchangeable.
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
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class AR303010BillingInfoContactInformation
        
        Private displayNameField As String
        
        ''' <summary>
        ''' FirstName and LastName are separate Fields. Nothing here combines them or copies them
        ''' into DisplayName.
        ''' </summary>
        Private firstNameField As Field
        
        Private lastNameField As Field
        
        Private phone1Field As Field
        
        ''' <summary>
        ''' Phone1 and Phone2 are independent. Setting Phone2 while Phone1 is Nothing writes only
        ''' Phone2.
        ''' </summary>
        Private phone2Field As Field
        
        Private faxField As Field
        
        ''' <summary>
        ''' Email and Web are stored without any format check. Whatever the Field holds is what gets
        ''' written.
        ''' </summary>
        Private emailField As Field
        
        Private webField As Field
        
        ''' <summary>
        ''' This property is typed to the billing contact command class. Its DeleteRow, DialogAnswer
        ''' and Attachment members are sent only when this object is assigned.
        ''' </summary>
        Private serviceCommandsField As AR303010BillingInfoContactInformationServiceCommands
        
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
        Public Property FirstName() As Field
            Get
                Return Me.firstNameField
            End Get
            Set
                Me.firstNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property LastName() As Field
            Get
                Return Me.lastNameField
            End Get
            Set
                Me.lastNameField = value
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
                Me.webField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ServiceCommands() As AR303010BillingInfoContactInformationServiceCommands
            Get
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
    Public Class AR303010BillingInfoAddressServiceCommands
        
        ''' <summary>
        ''' The address command set has the same three members as the contact command set, but it is
        ''' its own type with its own XmlType name.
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
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class AR303010BillingInfoAddress
        
        Private displayNameField As String
        
        ''' <summary>
        ''' Validated is a Field set like any other. Nothing in this class works it out from the
        ''' address members or updates it when they change.
        ''' </summary>
        Private validatedField As Field
        
        ''' <summary>
        ''' AddressLine1 and AddressLine2 are separate elements. The class does not join them or
        ''' require the first before the second.
        ''' </summary>
        Private addressLine1Field As Field
        
        Private addressLine2Field As Field
        
        Private cityField As Field
        
        Private countryField As Field
        
        ''' <summary>
        ''' State, PostalCode and Country are each stored on their own. No member is checked against
        ''' another, so mismatched values are written as given.
        ''' </summary>
        Private stateField As Field
        
        Private postalCodeField As Field
        
        Private serviceCommandsField As AR303010BillingInfoAddressServiceCommands
        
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
        Public Property ServiceCommands() As AR303010BillingInfoAddressServiceCommands
            Get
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
    Public Class AR303010PaymentMethodDetailsServiceCommands
        
        ''' <summary>
        ''' This command set differs from the other section command classes. It has KeyDescription,
        ''' NewRow and RowNumber, and it has no Attachment member.
        ''' </summary>
        Private keyDescriptionField As Key
        
        ''' <summary>
        ''' NewRow and RowNumber can both be assigned on one instance, and both are then written. No
        ''' check here stops that.
        ''' </summary>
        Private newRowField As NewRow
        
        Private rowNumberField As RowNumber
        
        Private deleteRowField As DeleteRow
        
        ''' <summary>
        ''' DialogAnswer is the last member, and this class has no Attachment property. An
        ''' attachment command therefore cannot be put on this section's ServiceCommands.
        ''' </summary>
        Private dialogAnswerField As Answer
        
        '''<remarks/>
        Public Property KeyDescription() As Key
            Get
                Return Me.keyDescriptionField
            End Get
            Set
                Me.keyDescriptionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NewRow() As NewRow
            Get
                Return Me.newRowField
            End Get
            Set
                Me.newRowField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RowNumber() As RowNumber
            Get
                Return Me.rowNumberField
            End Get
            Set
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
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class AR303010PaymentMethodDetails
        
        ''' <summary>
        ''' Description and Value form a single pair per instance. The row-level commands for this
        ''' record are held in ServiceCommands.
        ''' </summary>
        Private displayNameField As String
        
        ''' <summary>
        ''' Description is a Field. It is unrelated to KeyDescription in the command class, which is
        ''' typed Key; setting one does not set the other.
        ''' </summary>
        Private descriptionField As Field
        
        Private valueField As Field
        
        Private serviceCommandsField As AR303010PaymentMethodDetailsServiceCommands
        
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
        Public Property Description() As Field
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Value() As Field
            Get
                ' The getter returns the Field named Value. Inside this class the name Value
                ' refers to this property, and the lowercase value used in the setter is a
                ' separate name.
                Return Me.valueField
            End Get
            Set
                ' In this setter, value is the implicit setter parameter, not the Value property.
                ' VB is case-insensitive, and the parameter shadows the property, so the
                ' assignment stores the argument rather than reading the current property.
                Me.valueField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ServiceCommands() As AR303010PaymentMethodDetailsServiceCommands
            Get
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
    Public Class AR303010PaymentMethodSelectionInputModeServiceCommands
        
        ''' <summary>
        ''' The InputMode section uses the common three-member command set, not the extended set
        ''' that AR303010PaymentMethodDetailsServiceCommands uses.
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
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class AR303010PaymentMethodSelectionInputMode
        
        ''' <summary>
        ''' InputMode is the only data field here. Like the other Field members, it is omitted when
        ''' left Nothing.
        ''' </summary>
        Private displayNameField As String
        
        ''' <summary>
        ''' InputMode is a Field, so its value is whatever the Field holds. This class puts no limit
        ''' on it.
        ''' </summary>
        Private inputModeField As Field
        
        Private serviceCommandsField As AR303010PaymentMethodSelectionInputModeServiceCommands
        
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
        Public Property InputMode() As Field
            Get
                ' This returns Nothing until a Field is assigned or a response that contains
                ' InputMode fills it.
                Return Me.inputModeField
            End Get
            Set
                Me.inputModeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ServiceCommands() As AR303010PaymentMethodSelectionInputModeServiceCommands
            Get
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
    Public Class AR303010BillingInfoAddressSameAsMainServiceCommands
        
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
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class AR303010BillingInfoAddressSameAsMain
        
        Private displayNameField As String
        
        ''' <summary>
        ''' This SameAsMain belongs to the AR303010 billing address section. It is a distinct type
        ''' and element from the AR303020 SameAsMain members earlier in this file.
        ''' </summary>
        Private sameAsMainField As Field
        
        ''' <summary>
        ''' The command type is specific to this section. Its members match the other three-member
        ''' command classes, but instances cannot be swapped between them.
        ''' </summary>
        Private serviceCommandsField As AR303010BillingInfoAddressSameAsMainServiceCommands
        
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
                Return Me.sameAsMainField
            End Get
            Set
                Me.sameAsMainField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ServiceCommands() As AR303010BillingInfoAddressSameAsMainServiceCommands
            Get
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
    Public Class AR303010BillingInfoContactInformationSameAsMainServiceCommands
        
        ''' <summary>
        ''' This class repeats the three-member command set once more, under its own XmlType name
        ''' for the billing contact SameAsMain section.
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
                ' Like every Attachment getter in this file, this returns Nothing until an
                ' Attachment is assigned or read from a response.
                Return Me.attachmentField
            End Get
            Set
                Me.attachmentField = value
            End Set
        End Property
    End Class
    
End Namespace
