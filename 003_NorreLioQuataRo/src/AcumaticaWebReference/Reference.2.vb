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
    ''' The XmlType namespace puts every element of this type in the generic endpoint namespace. If
    ''' it differs from the namespace in the XML being read, XmlSerializer ignores those elements
    ''' and the members stay Nothing. There is no explicit constructor, so XmlSerializer uses the
    ''' implicit public parameterless one to create instances. Adding a constructor with parameters
    ''' means keeping a parameterless one as well. Serializable lets the runtime serializers copy
    ''' instances, but that only succeeds if Field and every command type can be serialized too.
    ''' DebuggerStepThrough makes Step Into skip every accessor here, so put a breakpoint inside an
    ''' accessor to watch a value change.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class SO303000PaymentInformation
        
        ''' <summary>
        ''' DisplayName is the only String member. Every other data member is typed Field, so
        ''' DisplayName is the one value a caller can set as plain text.
        ''' </summary>
        Private displayNameField As String
        
        ''' <summary>
        ''' Every Field starts as Nothing, and XmlSerializer writes no element for a Nothing member.
        ''' An instance therefore carries only the members a caller has assigned.
        ''' </summary>
        Private paymentMethodField As Field
        
        ''' <summary>
        ''' Holds the value behind CardAccountNo. XmlSerializer reads and writes the public
        ''' property, not this private field. The runtime formatters that honour the Serializable
        ''' attribute store fields by name, so renaming a field changes that stored form but not the
        ''' XML.
        ''' </summary>
        Private cardAccountNoField As Field
        
        ''' <summary>
        ''' No member carries an XmlElement attribute, so each property name is its XML element
        ''' name. Renaming CardAccountNoCardAccountNo, or any other property, changes the element
        ''' name, and the value no longer round-trips.
        ''' </summary>
        Private cardAccountNoCardAccountNoField As Field
        
        ''' <summary>
        ''' CashAccount is independent of CardAccountNo and PaymentMethod. Assigning one does not
        ''' clear or fill the others, so one instance can carry all three or none of them.
        ''' </summary>
        Private cashAccountField As Field
        
        ''' <summary>
        ''' PaymentRef is stored as given, with no format or uniqueness check in this class, so two
        ''' instances may hold the same reference value.
        ''' </summary>
        Private paymentRefField As Field
        
        ''' <summary>
        ''' ClearDate and Cleared are separate members, and setting one leaves the other as it was.
        ''' </summary>
        Private clearDateField As Field
        
        ''' <summary>
        ''' Cleared is typed Field rather than Boolean, so Nothing here means unassigned. That is a
        ''' third state, distinct from any true or false value a Field might carry.
        ''' </summary>
        Private clearedField As Field
        
        ''' <summary>
        ''' ProcessingStatus has a public setter like every other member, so nothing in this type
        ''' makes it read-only. An assigned value is serialized exactly like an input member.
        ''' </summary>
        Private processingStatusField As Field
        
        ''' <summary>
        ''' PaymentTotal, AmountToCapture and CapturedAmount are stored independently. Nothing here
        ''' derives one from another or checks that one fits within another.
        ''' </summary>
        Private paymentTotalField As Field
        
        ''' <summary>
        ''' Example: with PaymentTotal and AmountToCapture assigned and every other member Nothing,
        ''' the instance serializes to two child elements. CapturedAmount stays absent because
        ''' nothing copies a value into it.
        ''' </summary>
        Private amountToCaptureField As Field
        
        ''' <summary>
        ''' After a response is deserialized, CapturedAmount is Nothing whenever the XML lacked that
        ''' element. Callers comparing it with AmountToCapture must handle Nothing on either side.
        ''' </summary>
        Private capturedAmountField As Field
        
        ''' <summary>
        ''' OrigPCRefNbr is a separate Field from PaymentRef, and nothing in this class relates the
        ''' two references.
        ''' </summary>
        Private origPCRefNbrField As Field
        
        ''' <summary>
        ''' Commands live in their own typed object, so they serialize as one child element rather
        ''' than mixing with the data members.
        ''' </summary>
        Private serviceCommandsField As SO303000PaymentInformationServiceCommands
        
        '''<remarks/>
        Public Property DisplayName() As String
            Get
                ' The getter returns the stored value as is. It is Nothing until the setter runs
                ' or the deserializer fills it, so readers must test for Nothing before use.
                Return Me.displayNameField
            End Get
            Set
                ' The setter accepts any value, including Nothing, without checks. Assigning
                ' Nothing drops the element from the next serialized output.
                Me.displayNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PaymentMethod() As Field
            Get
                ' Reading PaymentMethod has no side effect and creates nothing. A Nothing result
                ' means the member was never assigned or was absent from the deserialized XML.
                Return Me.paymentMethodField
            End Get
            Set
                ' The class implements no change-notification interface, so this assignment raises
                ' no event. Bound controls will not see the new value unless they are refreshed.
                Me.paymentMethodField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CardAccountNo() As Field
            Get
                ' CardAccountNo and CardAccountNoCardAccountNo are read from separate fields. This
                ' getter never falls back to the other member when its own is Nothing.
                Return Me.cardAccountNoField
            End Get
            Set
                ' Assigning CardAccountNo leaves CardAccountNoCardAccountNo unchanged, so a caller
                ' that wants both elements in the XML must set both.
                Me.cardAccountNoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CardAccountNoCardAccountNo() As Field
            Get
                ' Returns the value stored under the longer name. An incoming element named
                ' CardAccountNo never lands here, only one named CardAccountNoCardAccountNo.
                Return Me.cardAccountNoCardAccountNoField
            End Get
            Set
                Me.cardAccountNoCardAccountNoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CashAccount() As Field
            Get
                ' CashAccount is returned without any lookup, so an unknown account value passes
                ' through to the XML unchanged.
                Return Me.cashAccountField
            End Get
            Set
                ' Deserialization fills this member by calling the setter, so a breakpoint here
                ' fires when a CashAccount element is read.
                Me.cashAccountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PaymentRef() As Field
            Get
                Return Me.paymentRefField
            End Get
            Set
                ' No trimming or length limit is applied to the incoming value. What is assigned
                ' here is what the next serialization writes.
                Me.paymentRefField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ClearDate() As Field
            Get
                ' ClearDate is returned as a Field, not a Date, so any date parsing or time zone
                ' handling has to happen outside this class.
                Return Me.clearDateField
            End Get
            Set
                Me.clearDateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Cleared() As Field
            Get
                ' A Nothing result from Cleared does not mean the payment is not cleared. It only
                ' means no value was assigned or received.
                Return Me.clearedField
            End Get
            Set
                Me.clearedField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ProcessingStatus() As Field
            Get
                ' ProcessingStatus is read back exactly as last set or received, and this class
                ' keeps no record of earlier values.
                Return Me.processingStatusField
            End Get
            Set
                Me.processingStatusField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PaymentTotal() As Field
            Get
                ' Reading PaymentTotal performs no arithmetic. To check that AmountToCapture fits
                ' within it, a caller must compare the two values itself.
                Return Me.paymentTotalField
            End Get
            Set
                Me.paymentTotalField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property AmountToCapture() As Field
            Get
                Return Me.amountToCaptureField
            End Get
            Set
                ' Assigning AmountToCapture leaves CapturedAmount untouched, so the two can differ
                ' and this class reports each exactly as stored.
                Me.amountToCaptureField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CapturedAmount() As Field
            Get
                Return Me.capturedAmountField
            End Get
            Set
                Me.capturedAmountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property OrigPCRefNbr() As Field
            Get
                ' The property name is also the XML element name, and XML names are
                ' case-sensitive. An element spelled OrigPcRefNbr would therefore not fill this
                ' member.
                Return Me.origPCRefNbrField
            End Get
            Set
                Me.origPCRefNbrField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ServiceCommands() As SO303000PaymentInformationServiceCommands
            Get
                ' ServiceCommands is Nothing by default, so no commands element is written unless
                ' a caller creates one.
                Return Me.serviceCommandsField
            End Get
            Set
                ' A commands object whose members are all Nothing still produces an empty commands
                ' element. Leaving ServiceCommands as Nothing produces no element at all.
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
    Public Class SO303000ROTRUTDetailsRUTAndROTTotalsServiceCommands
        
        ''' <summary>
        ''' Several ServiceCommands classes here repeat these same three members. Each class is
        ''' still a distinct type, so an instance of one cannot be assigned to another class's
        ''' ServiceCommands property.
        ''' </summary>
        Private deleteRowField As DeleteRow
        
        ''' <summary>
        ''' The property is named DialogAnswer but typed Answer. The element name follows the
        ''' property name, not the type name.
        ''' </summary>
        Private dialogAnswerField As Answer
        
        ''' <summary>
        ''' Attachment is the third command slot. DeleteRow, DialogAnswer and Attachment can all be
        ''' assigned at once, and nothing here makes them exclusive.
        ''' </summary>
        Private attachmentField As Attachment
        
        '''<remarks/>
        Public Property DeleteRow() As DeleteRow
            Get
                ' Reading DeleteRow does no deleting. The member only carries a value for
                ' serialization.
                Return Me.deleteRowField
            End Get
            Set
                ' Storing a DeleteRow here has no effect by itself. It reaches the XML only if
                ' this commands object is assigned to a parent's ServiceCommands property and that
                ' parent is serialized.
                Me.deleteRowField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DialogAnswer() As Answer
            Get
                Return Me.dialogAnswerField
            End Get
            Set
                ' DialogAnswer accepts Nothing. When the same instance is reused, assigning
                ' Nothing stops a previously set answer from being sent again.
                Me.dialogAnswerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Attachment() As Attachment
            Get
                Return Me.attachmentField
            End Get
            Set
                ' An Attachment set here travels only with the totals section. The settings
                ' section uses its own commands type and does not see it.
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
    Public Class SO303000ROTRUTDetailsRUTAndROTTotals
        
        ''' <summary>
        ''' Every amount in this class is stored exactly as set and nothing is computed.
        ''' DistributedAmount and UndistributedAmount are not kept in step with
        ''' TotalDeductibleAmount or with each other here.
        ''' </summary>
        Private displayNameField As String
        
        ''' <summary>
        ''' Deduction is a Field like every amount here, so its numeric form is whatever Field
        ''' carries. This class adds no rounding or scaling.
        ''' </summary>
        Private deductionField As Field
        
        ''' <summary>
        ''' Example: setting TotalDeductibleAmount and leaving DistributedAmount Nothing yields XML
        ''' with only the first of these elements. No zero is written for the second.
        ''' </summary>
        Private totalDeductibleAmountField As Field
        
        ''' <summary>
        ''' Elements are matched to members by name, so a value lands in OtherCost only from an
        ''' element named OtherCost, whatever its position among the cost elements.
        ''' </summary>
        Private otherCostField As Field
        
        ''' <summary>
        ''' WorkPrice, MaterialCost and OtherCost are not summed into any other member by this
        ''' class.
        ''' </summary>
        Private materialCostField As Field
        
        ''' <summary>
        ''' WorkPrice can be Nothing while MaterialCost is set. Code that adds the three cost
        ''' members must treat a Nothing member as absent rather than dereferencing it.
        ''' </summary>
        Private workPriceField As Field
        
        ''' <summary>
        ''' DistributedAmount has a public setter like the rest. XmlSerializer fills it from
        ''' responses and also writes it into requests whenever it is not Nothing.
        ''' </summary>
        Private distributedAmountField As Field
        
        Private undistributedAmountField As Field
        
        ''' <summary>
        ''' This slot is typed SO303000ROTRUTDetailsRUTAndROTTotalsServiceCommands. Assigning an
        ''' instance of the settings commands type here does not compile.
        ''' </summary>
        Private serviceCommandsField As SO303000ROTRUTDetailsRUTAndROTTotalsServiceCommands
        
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
        Public Property Deduction() As Field
            Get
                Return Me.deductionField
            End Get
            Set
                Me.deductionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TotalDeductibleAmount() As Field
            Get
                ' Reading TotalDeductibleAmount never recomputes it from WorkPrice or
                ' MaterialCost. The value returned is the one last stored.
                Return Me.totalDeductibleAmountField
            End Get
            Set
                Me.totalDeductibleAmountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property OtherCost() As Field
            Get
                Return Me.otherCostField
            End Get
            Set
                Me.otherCostField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property MaterialCost() As Field
            Get
                Return Me.materialCostField
            End Get
            Set
                Me.materialCostField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property WorkPrice() As Field
            Get
                ' A Nothing WorkPrice after deserialization means the element was missing from the
                ' XML, not that the work price is zero.
                Return Me.workPriceField
            End Get
            Set
                Me.workPriceField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DistributedAmount() As Field
            Get
                Return Me.distributedAmountField
            End Get
            Set
                Me.distributedAmountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property UndistributedAmount() As Field
            Get
                Return Me.undistributedAmountField
            End Get
            Set
                Me.undistributedAmountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ServiceCommands() As SO303000ROTRUTDetailsRUTAndROTTotalsServiceCommands
            Get
                ' Returns Nothing until a commands object is assigned. Code that writes
                ' ServiceCommands.DeleteRow before creating one throws NullReferenceException.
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
    Public Class SO303000ROTRUTDetailsRUTAndROTSettingsServiceCommands
        
        ''' <summary>
        ''' These members match SO303000ROTRUTDetailsRUTAndROTTotalsServiceCommands exactly, yet the
        ''' two are separate types. The settings section and the totals section each need their own
        ''' commands instance.
        ''' </summary>
        Private deleteRowField As DeleteRow
        
        ''' <summary>
        ''' DialogAnswer is typed Answer, the same type used by every commands class shown here. The
        ''' same Answer instance can therefore be assigned to more than one of them.
        ''' </summary>
        Private dialogAnswerField As Answer
        
        Private attachmentField As Attachment
        
        '''<remarks/>
        Public Property DeleteRow() As DeleteRow
            Get
                ' Returns Nothing unless a caller or the deserializer has stored a DeleteRow. The
                ' getter never creates a default instance.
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
    Public Class SO303000ROTRUTDetailsRUTAndROTSettings
        
        ''' <summary>
        ''' The settings section holds no amount members. Neither it nor
        ''' SO303000ROTRUTDetailsRUTAndROTTotals has a member that refers to the other, so the two
        ''' are filled separately.
        ''' </summary>
        Private displayNameField As String
        
        ''' <summary>
        ''' Flags such as DistributeAutomatically are typed Field rather than Boolean. This class
        ''' does no conversion, so callers read and write the flag through Field.
        ''' </summary>
        Private distributeAutomaticallyField As Field
        
        ''' <summary>
        ''' DeductionType, Apartment, RealEstate and OrganizationNbr are not checked against each
        ''' other here, so any combination can be assigned.
        ''' </summary>
        Private deductionTypeField As Field
        
        ''' <summary>
        ''' Apartment is Nothing by default and stays out of the XML until it is set. An instance
        ''' that sets only DeductionType sends no Apartment element at all.
        ''' </summary>
        Private apartmentField As Field
        
        Private realEstateField As Field
        
        ''' <summary>
        ''' OrganizationNbr is stored unchanged. This class applies no pattern or length check to
        ''' it.
        ''' </summary>
        Private organizationNbrField As Field
        
        Private serviceCommandsField As SO303000ROTRUTDetailsRUTAndROTSettingsServiceCommands
        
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
        Public Property DistributeAutomatically() As Field
            Get
                ' Treating a Nothing DistributeAutomatically as false merges two states: no value
                ' was sent, and a value was sent. Callers that need the difference must test for
                ' Nothing first.
                Return Me.distributeAutomaticallyField
            End Get
            Set
                Me.distributeAutomaticallyField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DeductionType() As Field
            Get
                ' DeductionType is returned as last assigned. Changing it does not reset
                ' Apartment, RealEstate or OrganizationNbr on the same instance.
                Return Me.deductionTypeField
            End Get
            Set
                Me.deductionTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Apartment() As Field
            Get
                Return Me.apartmentField
            End Get
            Set
                Me.apartmentField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RealEstate() As Field
            Get
                Return Me.realEstateField
            End Get
            Set
                Me.realEstateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property OrganizationNbr() As Field
            Get
                Return Me.organizationNbrField
            End Get
            Set
                Me.organizationNbrField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ServiceCommands() As SO303000ROTRUTDetailsRUTAndROTSettingsServiceCommands
            Get
                ' The settings commands object is separate from the totals one. A DeleteRow
                ' assigned here is written only under this settings section.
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
    Public Class SO303000RecalculatePricesServiceCommands
        
        ''' <summary>
        ''' This commands class has no Key, NewRow or RowNumber member, so none of those elements
        ''' can be written for the price recalculation section.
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
    Public Class SO303000RecalculatePrices
        
        Private displayNameField As String
        
        ''' <summary>
        ''' All five recalculation options are independent members. Nothing here makes
        ''' OverrideManualPrices depend on RecalcUnitPrices, or OverrideManualDiscounts on
        ''' RecalcDiscounts, so any combination can be sent.
        ''' </summary>
        Private recalcTargetField As Field
        
        ''' <summary>
        ''' When RecalcUnitPrices is left Nothing, no element is sent for it. Only the options
        ''' actually assigned appear in the XML.
        ''' </summary>
        Private recalcUnitPricesField As Field
        
        ''' <summary>
        ''' Example: assigning OverrideManualPrices alone, with RecalcUnitPrices left Nothing, still
        ''' serializes one option element. This class raises no error for that pairing.
        ''' </summary>
        Private overrideManualPricesField As Field
        
        Private recalcDiscountsField As Field
        
        Private overrideManualDiscountsField As Field
        
        Private serviceCommandsField As SO303000RecalculatePricesServiceCommands
        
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
        Public Property RecalcTarget() As Field
            Get
                ' RecalcTarget is returned as stored. Nothing here limits it to a fixed set of
                ' values.
                Return Me.recalcTargetField
            End Get
            Set
                Me.recalcTargetField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RecalcUnitPrices() As Field
            Get
                Return Me.recalcUnitPricesField
            End Get
            Set
                Me.recalcUnitPricesField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property OverrideManualPrices() As Field
            Get
                Return Me.overrideManualPricesField
            End Get
            Set
                Me.overrideManualPricesField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RecalcDiscounts() As Field
            Get
                Return Me.recalcDiscountsField
            End Get
            Set
                Me.recalcDiscountsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property OverrideManualDiscounts() As Field
            Get
                Return Me.overrideManualDiscountsField
            End Get
            Set
                Me.overrideManualDiscountsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ServiceCommands() As SO303000RecalculatePricesServiceCommands
            Get
                ' Returns the recalculation commands object or Nothing. Setting any option on this
                ' class never creates the commands object implicitly.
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
    Public Class SO303000BillingAddressBillToInfoOverrideContactServiceCommands
        
        ''' <summary>
        ''' The contact override commands are a separate type from
        ''' SO303000BillingAddressBillToInfoServiceCommands even though the members match, so
        ''' instances cannot be swapped between the two sections.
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
    Public Class SO303000BillingAddressBillToInfoOverrideContact
        
        ''' <summary>
        ''' This contact section has no member referring to SO303000BillingAddressBillToInfo. The
        ''' contact and the address are separate objects that callers fill independently.
        ''' </summary>
        Private displayNameField As String
        
        ''' <summary>
        ''' Assigning BusinessName, Attention, Phone1 or Email does not set OverrideContact. Each
        ''' member is written only if it was assigned itself.
        ''' </summary>
        Private overrideContactField As Field
        
        ''' <summary>
        ''' BusinessName is stored as given. The class does not derive it from Attention or from
        ''' DisplayName.
        ''' </summary>
        Private businessNameField As Field
        
        Private attentionField As Field
        
        ''' <summary>
        ''' Phone1 is the only phone member, so this type has nowhere to hold a second number.
        ''' </summary>
        Private phone1Field As Field
        
        ''' <summary>
        ''' Email is kept like any other Field. No address format check runs in this class.
        ''' </summary>
        Private emailField As Field
        
        Private serviceCommandsField As SO303000BillingAddressBillToInfoOverrideContactServiceCommands
        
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
        Public Property OverrideContact() As Field
            Get
                Return Me.overrideContactField
            End Get
            Set
                Me.overrideContactField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property BusinessName() As Field
            Get
                Return Me.businessNameField
            End Get
            Set
                Me.businessNameField = value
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
        Public Property Phone1() As Field
            Get
                Return Me.phone1Field
            End Get
            Set
                Me.phone1Field = value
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
        Public Property ServiceCommands() As SO303000BillingAddressBillToInfoOverrideContactServiceCommands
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
    Public Class SO303000BillingAddressBillToInfoServiceCommands
        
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
    Public Class SO303000BillingAddressBillToInfo
        
        ''' <summary>
        ''' The address section and the contact section share no fields. Each carries its own
        ''' DisplayName and its own OverrideAddress or OverrideContact flag.
        ''' </summary>
        Private displayNameField As String
        
        ''' <summary>
        ''' Assigning an address line, City, Country, State or PostalCode does not set
        ''' OverrideAddress. The flag travels only when it is assigned directly.
        ''' </summary>
        Private overrideAddressField As Field
        
        ''' <summary>
        ''' AddressLine1 and AddressLine2 are independent. AddressLine2 may be set while
        ''' AddressLine1 stays Nothing, and each is written only as assigned.
        ''' </summary>
        Private addressLine1Field As Field
        
        Private addressLine2Field As Field
        
        Private cityField As Field
        
        ''' <summary>
        ''' Country holds whatever value the caller assigns. No list of allowed countries is
        ''' consulted here.
        ''' </summary>
        Private countryField As Field
        
        ''' <summary>
        ''' Nothing here checks that State belongs to Country or that PostalCode fits either of
        ''' them.
        ''' </summary>
        Private stateField As Field
        
        ''' <summary>
        ''' Example: an instance with only City and PostalCode assigned serializes two address
        ''' elements, and no OverrideAddress element.
        ''' </summary>
        Private postalCodeField As Field
        
        Private serviceCommandsField As SO303000BillingAddressBillToInfoServiceCommands
        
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
        Public Property OverrideAddress() As Field
            Get
                ' OverrideAddress is returned as stored. A Nothing result after deserialization
                ' means the XML held no such element.
                Return Me.overrideAddressField
            End Get
            Set
                Me.overrideAddressField = value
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
        Public Property ServiceCommands() As SO303000BillingAddressBillToInfoServiceCommands
            Get
                ' Returns the address commands object. Its type belongs to the address section and
                ' cannot hold the contact section's commands.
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
    Public Class SO303000InvoiceSummaryRateSelectionCurrencyUnitEquivalentsServiceCommands
        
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
    Public Class SO303000InvoiceSummaryRateSelectionCurrencyUnitEquivalents
        
        Private displayNameField As String
        
        ''' <summary>
        ''' Nothing here compares CurrencyID with BaseCurrencyID, so equal values are accepted.
        ''' </summary>
        Private currencyIDField As Field
        
        ''' <summary>
        ''' BaseCurrencyID is stored separately from CurrencyID, and either may be Nothing while the
        ''' other is set.
        ''' </summary>
        Private baseCurrencyIDField As Field
        
        ''' <summary>
        ''' Nothing links CurrRate to ReciprocalRate, and setting one leaves the other unchanged. No
        ''' division happens in this class, so a zero rate raises no error here.
        ''' </summary>
        Private currRateField As Field
        
        ''' <summary>
        ''' Example: storing a CurrRate while leaving ReciprocalRate Nothing sends only the CurrRate
        ''' element. This class never computes the reciprocal as one divided by the rate.
        ''' </summary>
        Private reciprocalRateField As Field
        
        Private serviceCommandsField As SO303000InvoiceSummaryRateSelectionCurrencyUnitEquivalentsServiceCommands
        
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
        Public Property CurrencyID() As Field
            Get
                Return Me.currencyIDField
            End Get
            Set
                Me.currencyIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property BaseCurrencyID() As Field
            Get
                Return Me.baseCurrencyIDField
            End Get
            Set
                Me.baseCurrencyIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CurrRate() As Field
            Get
                ' Reading CurrRate performs no conversion. Callers that need a numeric rate must
                ' read it out of Field themselves.
                Return Me.currRateField
            End Get
            Set
                Me.currRateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ReciprocalRate() As Field
            Get
                ' ReciprocalRate is read from its own field. If only CurrRate arrived in the XML,
                ' this getter returns Nothing, not a computed inverse.
                Return Me.reciprocalRateField
            End Get
            Set
                Me.reciprocalRateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ServiceCommands() As SO303000InvoiceSummaryRateSelectionCurrencyUnitEquivalentsServiceCommands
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
    Public Class SO303000InvoiceSummaryRateSelectionServiceCommands
        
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
    Public Class SO303000InvoiceSummaryRateSelection
        
        Private displayNameField As String
        
        ''' <summary>
        ''' This class holds the rate type and effective date but no rates. It has no member of type
        ''' SO303000InvoiceSummaryRateSelectionCurrencyUnitEquivalents, so the two sections are
        ''' filled and sent separately.
        ''' </summary>
        Private currRateTypeIDField As Field
        
        ''' <summary>
        ''' EffectiveDate is stored as a Field with no date parsing. It is not checked against the
        ''' rates held in the unit equivalents section.
        ''' </summary>
        Private effectiveDateField As Field
        
        Private serviceCommandsField As SO303000InvoiceSummaryRateSelectionServiceCommands
        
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
        Public Property CurrRateTypeID() As Field
            Get
                ' CurrRateTypeID is returned as last stored. Changing it does not clear
                ' EffectiveDate or alter the equivalents section.
                Return Me.currRateTypeIDField
            End Get
            Set
                Me.currRateTypeIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EffectiveDate() As Field
            Get
                Return Me.effectiveDateField
            End Get
            Set
                Me.effectiveDateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ServiceCommands() As SO303000InvoiceSummaryRateSelectionServiceCommands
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
    Public Class SO303000ApplicationsServiceCommands
        
        ''' <summary>
        ''' This is one of two Key members in this class. Their names mirror the DocType and
        ''' ReferenceNbrAdjgRefNbr data members of SO303000Applications.
        ''' </summary>
        Private keyDocTypeField As Key
        
        ''' <summary>
        ''' KeyReferenceNbrAdjgRefNbr is a separate Key from KeyDocType. Each is written only when
        ''' assigned, so a commands object can carry one key without the other.
        ''' </summary>
        Private keyReferenceNbrAdjgRefNbrField As Key
        
        ''' <summary>
        ''' NewRow and RowNumber sit beside the keys. Like every member here they default to
        ''' Nothing, and only the assigned ones are written.
        ''' </summary>
        Private newRowField As NewRow
        
        ''' <summary>
        ''' RowNumber uses the same type as in the other row commands classes here. This class adds
        ''' no range check to it.
        ''' </summary>
        Private rowNumberField As RowNumber
        
        ''' <summary>
        ''' DeleteRow sits beside the keys and the row members. Nothing here prevents DeleteRow and
        ''' NewRow from being assigned together.
        ''' </summary>
        Private deleteRowField As DeleteRow
        
        Private dialogAnswerField As Answer
        
        Private attachmentField As Attachment
        
        '''<remarks/>
        Public Property KeyDocType() As Key
            Get
                ' KeyDocType returns its own Key and has no link to the DocType Field of
                ' SO303000Applications. Setting one leaves the other as it was.
                Return Me.keyDocTypeField
            End Get
            Set
                Me.keyDocTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property KeyReferenceNbrAdjgRefNbr() As Key
            Get
                Return Me.keyReferenceNbrAdjgRefNbrField
            End Get
            Set
                Me.keyReferenceNbrAdjgRefNbrField = value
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
    Public Class SO303000Applications
        
        ''' <summary>
        ''' This row type has fourteen Field members plus DisplayName and ServiceCommands. None of
        ''' them is computed from another.
        ''' </summary>
        Private displayNameField As String
        
        ''' <summary>
        ''' The class does not override Equals, so two instances with identical member values still
        ''' compare unequal. Matching rows by content needs a member-by-member comparison.
        ''' </summary>
        Private docTypeField As Field
        
        ''' <summary>
        ''' The exact element name ReferenceNbrAdjgRefNbr is what fills this member. A shorter name
        ''' such as ReferenceNbr in the XML would be ignored.
        ''' </summary>
        Private referenceNbrAdjgRefNbrField As Field
        
        ''' <summary>
        ''' AmountPaid, CashDiscountTaken and Balance are stored independently. Balance is not
        ''' computed from the other two by this class.
        ''' </summary>
        Private amountPaidField As Field
        
        ''' <summary>
        ''' CashDiscountTaken may be Nothing while AmountPaid is set. Code combining them with
        ''' Balance must handle a missing member.
        ''' </summary>
        Private cashDiscountTakenField As Field
        
        ''' <summary>
        ''' PaymentDate is a Field rather than a Date, so it cannot be compared with another date
        ''' until its value is read out of Field.
        ''' </summary>
        Private paymentDateField As Field
        
        ''' <summary>
        ''' Example: with AmountPaid and Balance both assigned, the serialized row holds both
        ''' elements exactly as set, even if they do not agree with CashDiscountTaken.
        ''' </summary>
        Private balanceField As Field
        
        Private descriptionField As Field
        
        ''' <summary>
        ''' Currency is held on each application row. Nothing here relates it to the CurrencyID of
        ''' the rate selection sections.
        ''' </summary>
        Private currencyField As Field
        
        Private paymentPeriodField As Field
        
        ''' <summary>
        ''' SO303000PaymentInformation also has a member named PaymentRef. The two belong to
        ''' different parent types and hold independent values.
        ''' </summary>
        Private paymentRefField As Field
        
        ''' <summary>
        ''' Customer is a Field on each application row. This class does not check that several rows
        ''' share one customer.
        ''' </summary>
        Private customerField As Field
        
        ''' <summary>
        ''' AdjustmentNbr is stored separately from ReferenceNbrAdjgRefNbr, and neither is derived
        ''' from the other.
        ''' </summary>
        Private adjustmentNbrField As Field
        
        ''' <summary>
        ''' Status is returned and sent exactly as set. This class applies no state transitions or
        ''' allowed-value checks.
        ''' </summary>
        Private statusField As Field
        
        ''' <summary>
        ''' NoteText is a Field like the other members, so no length limit applies in this class.
        ''' </summary>
        Private noteTextField As Field
        
        Private serviceCommandsField As SO303000ApplicationsServiceCommands
        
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
        Public Property DocType() As Field
            Get
                Return Me.docTypeField
            End Get
            Set
                Me.docTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ReferenceNbrAdjgRefNbr() As Field
            Get
                Return Me.referenceNbrAdjgRefNbrField
            End Get
            Set
                Me.referenceNbrAdjgRefNbrField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property AmountPaid() As Field
            Get
                Return Me.amountPaidField
            End Get
            Set
                Me.amountPaidField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CashDiscountTaken() As Field
            Get
                Return Me.cashDiscountTakenField
            End Get
            Set
                Me.cashDiscountTakenField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PaymentDate() As Field
            Get
                Return Me.paymentDateField
            End Get
            Set
                Me.paymentDateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Balance() As Field
            Get
                Return Me.balanceField
            End Get
            Set
                Me.balanceField = value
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
        Public Property Currency() As Field
            Get
                Return Me.currencyField
            End Get
            Set
                Me.currencyField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PaymentPeriod() As Field
            Get
                ' PaymentPeriod is returned as stored. No relation to PaymentDate is checked here.
                Return Me.paymentPeriodField
            End Get
            Set
                Me.paymentPeriodField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PaymentRef() As Field
            Get
                Return Me.paymentRefField
            End Get
            Set
                Me.paymentRefField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Customer() As Field
            Get
                Return Me.customerField
            End Get
            Set
                Me.customerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property AdjustmentNbr() As Field
            Get
                Return Me.adjustmentNbrField
            End Get
            Set
                Me.adjustmentNbrField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Status() As Field
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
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
        Public Property ServiceCommands() As SO303000ApplicationsServiceCommands
            Get
                ' Within this class, the commands object returned here is the one member through
                ' which a Key, NewRow or RowNumber can be attached to an application row.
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
    Public Class SO303000TaxDetailsServiceCommands
        
        ''' <summary>
        ''' KeyTaxID is the only Key member. Unlike the other command classes here, this one has no
        ''' Attachment member, so no attachment element can be serialized for a tax row through this
        ''' type.
        ''' </summary>
        Private keyTaxIDField As Key
        
        ''' <summary>
        ''' NewRow has the same type as in the applications and document details commands classes,
        ''' yet each commands class holds its own separate member.
        ''' </summary>
        Private newRowField As NewRow
        
        Private rowNumberField As RowNumber
        
        Private deleteRowField As DeleteRow
        
        ''' <summary>
        ''' DialogAnswer is the last member of this class. Because there is no Attachment member,
        ''' code that assigns Attachment on these tax commands will not compile.
        ''' </summary>
        Private dialogAnswerField As Answer
        
        '''<remarks/>
        Public Property KeyTaxID() As Key
            Get
                ' KeyTaxID is a Key, separate from the TaxID Field of SO303000TaxDetails.
                ' Assigning one leaves the other Nothing.
                Return Me.keyTaxIDField
            End Get
            Set
                Me.keyTaxIDField = value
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
    Public Class SO303000TaxDetails
        
        Private displayNameField As String
        
        ''' <summary>
        ''' TaxID is the member whose name KeyTaxID mirrors. Nothing here makes rows hold distinct
        ''' TaxID values.
        ''' </summary>
        Private taxIDField As Field
        
        ''' <summary>
        ''' TaxRate, TaxableAmount and TaxAmount are each stored as set. No multiplication or
        ''' rounding happens here, so a row can carry a TaxAmount that does not match the other two.
        ''' </summary>
        Private taxRateField As Field
        
        ''' <summary>
        ''' Example: TaxRate and TaxableAmount can be assigned with TaxAmount left Nothing. The row
        ''' then serializes two of the three elements, and this class computes nothing for the
        ''' third.
        ''' </summary>
        Private taxableAmountField As Field
        
        Private taxAmountField As Field
        
        ''' <summary>
        ''' TaxType is stored as a Field and is not checked against the VAT flag members that follow
        ''' it.
        ''' </summary>
        Private taxTypeField As Field
        
        ''' <summary>
        ''' PendingVAT, ReverseVAT, IncludeInVATExemptTotal and StatisticalVAT are separate members.
        ''' Nothing here stops more than one of them being set on the same row.
        ''' </summary>
        Private pendingVATField As Field
        
        Private reverseVATField As Field
        
        Private includeInVATExemptTotalField As Field
        
        Private statisticalVATField As Field
        
        Private serviceCommandsField As SO303000TaxDetailsServiceCommands
        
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
        Public Property TaxID() As Field
            Get
                Return Me.taxIDField
            End Get
            Set
                Me.taxIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TaxRate() As Field
            Get
                Return Me.taxRateField
            End Get
            Set
                Me.taxRateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TaxableAmount() As Field
            Get
                Return Me.taxableAmountField
            End Get
            Set
                Me.taxableAmountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TaxAmount() As Field
            Get
                Return Me.taxAmountField
            End Get
            Set
                Me.taxAmountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TaxType() As Field
            Get
                Return Me.taxTypeField
            End Get
            Set
                Me.taxTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PendingVAT() As Field
            Get
                Return Me.pendingVATField
            End Get
            Set
                Me.pendingVATField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ReverseVAT() As Field
            Get
                Return Me.reverseVATField
            End Get
            Set
                Me.reverseVATField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IncludeInVATExemptTotal() As Field
            Get
                Return Me.includeInVATExemptTotalField
            End Get
            Set
                Me.includeInVATExemptTotalField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property StatisticalVAT() As Field
            Get
                Return Me.statisticalVATField
            End Get
            Set
                Me.statisticalVATField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ServiceCommands() As SO303000TaxDetailsServiceCommands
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
    Public Class SO303000DocumentDetailsServiceCommands
        
        ''' <summary>
        ''' This class has NewRow and RowNumber but no Key member, unlike
        ''' SO303000TaxDetailsServiceCommands and SO303000ApplicationsServiceCommands.
        ''' </summary>
        Private newRowField As NewRow
        
        ''' <summary>
        ''' RowNumber and NewRow are independent. Both can be assigned on one commands object, and
        ''' both are serialized.
        ''' </summary>
        Private rowNumberField As RowNumber
        
        Private deleteRowField As DeleteRow
        
        Private dialogAnswerField As Answer
        
        ''' <summary>
        ''' Attachment is present here, unlike in the tax commands class, so document detail rows
        ''' can carry an attachment element.
        ''' </summary>
        Private attachmentField As Attachment
        
        '''<remarks/>
        Public Property NewRow() As NewRow
            Get
                ' NewRow is returned as stored, and the getter never creates one on first access.
                ' Callers must assign a NewRow before setting anything on it.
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
        
        '''<remarks/>
        Public Property Attachment() As Attachment
            Get
                Return Me.attachmentField
            End Get
            Set
                ' Setting Attachment to Nothing removes it from the next serialization of this
                ' commands object, while the other members keep their values.
                Me.attachmentField = value
            End Set
        End Property
    End Class
    
End Namespace
