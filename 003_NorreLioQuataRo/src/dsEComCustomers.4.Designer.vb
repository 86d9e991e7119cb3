''' <summary>
''' The part of the typed DataSet that none of the other pieces holds: the DataSet constructor and
''' its tblEComCustomers property, the table's constructor, column fields and properties and row
''' events, and the row-change delegate and event class.
''' </summary>
Partial Public Class dsEComCustomers

    Private tabletblEComCustomers As tblEComCustomersDataTable

    Public Sub New()
        MyBase.New()
        Me.BeginInit()
        Me.DataSetName = "dsEComCustomers"
        Me.tabletblEComCustomers = New tblEComCustomersDataTable()
        MyBase.Tables.Add(Me.tabletblEComCustomers)
        Me.EndInit()
    End Sub

    Public ReadOnly Property tblEComCustomers() As tblEComCustomersDataTable
        Get
            Return Me.tabletblEComCustomers
        End Get
    End Property

    Public Delegate Sub tblEComCustomersRowChangeEventHandler(ByVal sender As Object, ByVal e As tblEComCustomersRowChangeEvent)

    Partial Public Class tblEComCustomersDataTable
        Private columnstrCustName As Global.System.Data.DataColumn
        Private columnstrStreet1 As Global.System.Data.DataColumn
        Private columnstrStreet2 As Global.System.Data.DataColumn
        Private columnstrCity As Global.System.Data.DataColumn
        Private columnstrProvince As Global.System.Data.DataColumn
        Private columnstrPostal As Global.System.Data.DataColumn
        Private columnstrPhone As Global.System.Data.DataColumn
        Private columnstrCellPhone As Global.System.Data.DataColumn
        Private columnstrFax As Global.System.Data.DataColumn
        Private columnstrEmail As Global.System.Data.DataColumn
        Private columnstrVAT As Global.System.Data.DataColumn
        Private columnuID As Global.System.Data.DataColumn
        Private columnstrCK As Global.System.Data.DataColumn
        Private columndecBalDue As Global.System.Data.DataColumn
        Private columndecYTDPurch As Global.System.Data.DataColumn
        Private columndecOpenOrders As Global.System.Data.DataColumn
        Private columnintDelMethod As Global.System.Data.DataColumn
        Private columnbitCreditCtrl As Global.System.Data.DataColumn
        Private columndecCreditLimit As Global.System.Data.DataColumn
        Private columnbitCreditHold As Global.System.Data.DataColumn
        Private columnbitInactive As Global.System.Data.DataColumn
        Private columndteUpdated As Global.System.Data.DataColumn
        Private columnstrContact As Global.System.Data.DataColumn
        Private columnstrField1 As Global.System.Data.DataColumn
        Private columnstrField2 As Global.System.Data.DataColumn
        Private columnstrField3 As Global.System.Data.DataColumn
        Private columnstrField4 As Global.System.Data.DataColumn
        Private columnstrField5 As Global.System.Data.DataColumn
        Private columnstrField6 As Global.System.Data.DataColumn
        Private columnstrTaxCode As Global.System.Data.DataColumn
        Private columndteSince As Global.System.Data.DataColumn
        Private columnstrNotes As Global.System.Data.DataColumn
        Private columnstrPricelist As Global.System.Data.DataColumn
        Private columndecIntRate As Global.System.Data.DataColumn
        Private columnstrCustDesc As Global.System.Data.DataColumn
        Private columnstrCountry As Global.System.Data.DataColumn
        Private columnstrTerm As Global.System.Data.DataColumn
        Private columnintDept As Global.System.Data.DataColumn
        Private columnstrCurrency As Global.System.Data.DataColumn
        Private columndecBalDueF As Global.System.Data.DataColumn
        Private columndecYTDPurchF As Global.System.Data.DataColumn
        Private columndecOpenOrdersF As Global.System.Data.DataColumn
        Private columnstrField7 As Global.System.Data.DataColumn
        Private columnstrField8 As Global.System.Data.DataColumn
        Private columnstrField9 As Global.System.Data.DataColumn
        Private columnstrField10 As Global.System.Data.DataColumn
        Private columnstrField11 As Global.System.Data.DataColumn
        Private columnstrField12 As Global.System.Data.DataColumn
        Private columnstrEmailInv As Global.System.Data.DataColumn
        Private columnstrEmailStat As Global.System.Data.DataColumn
        Private columnstrCustCategory As Global.System.Data.DataColumn
        Private columnstrCountryCode As Global.System.Data.DataColumn
        Private columnstrTenderType As Global.System.Data.DataColumn
        Private columndecTradeDiscPerc As Global.System.Data.DataColumn
        Private columndecCreditLimitOverride As Global.System.Data.DataColumn
        Private columndteCreditLimitExpiryDate As Global.System.Data.DataColumn
        Private columnintPartialBackorders As Global.System.Data.DataColumn
        Private columnbitWithholdTax As Global.System.Data.DataColumn
        Private columnstrWithholdTaxCode As Global.System.Data.DataColumn
        Private columnstrINVFormDocName As Global.System.Data.DataColumn
        Private columnstrORDFormDocName As Global.System.Data.DataColumn
        Private columnbitMatrixType As Global.System.Data.DataColumn
        Private columnstrMatrixType As Global.System.Data.DataColumn
        Private columnstrParentCust As Global.System.Data.DataColumn
        Private columnstrValueBased As Global.System.Data.DataColumn
        Private columnbitInvWorkflowNew As Global.System.Data.DataColumn
        Private columnbitInvWorkflowDA As Global.System.Data.DataColumn
        Private columnbitInvWorkflowSO As Global.System.Data.DataColumn
        Private columnstrWebsite As Global.System.Data.DataColumn
        Private columnstrRSTTerminalSync As Global.System.Data.DataColumn
        Private columnstrContact2 As Global.System.Data.DataColumn
        Private columnstrSuburb As Global.System.Data.DataColumn
        Private columnstrEmailOso As Global.System.Data.DataColumn
        Private columnintNAPrintMethod As Global.System.Data.DataColumn
        Private columnstrDelMethodCode As Global.System.Data.DataColumn
        Private columnstrField13 As Global.System.Data.DataColumn
        Private columnstrField14 As Global.System.Data.DataColumn
        Private columnstrField15 As Global.System.Data.DataColumn
        Private columnstrField16 As Global.System.Data.DataColumn
        Private columnstrFacebook As Global.System.Data.DataColumn
        Private columnstrLinkedIn As Global.System.Data.DataColumn
        Private columnstrField17 As Global.System.Data.DataColumn
        Private columnstrField18 As Global.System.Data.DataColumn
        Private columnbitExclCommission As Global.System.Data.DataColumn
        Private columnstreComPassword As Global.System.Data.DataColumn

        Public Event tblEComCustomersRowChanging As tblEComCustomersRowChangeEventHandler

        Public Event tblEComCustomersRowChanged As tblEComCustomersRowChangeEventHandler

        Public Event tblEComCustomersRowDeleting As tblEComCustomersRowChangeEventHandler

        Public Event tblEComCustomersRowDeleted As tblEComCustomersRowChangeEventHandler

        Public Sub New()
            MyBase.New()
            Me.TableName = "tblEComCustomers"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        Public ReadOnly Property strCustNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstrCustName
            End Get
        End Property

        Public ReadOnly Property strStreet1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnstrStreet1
            End Get
        End Property

        Public ReadOnly Property strStreet2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnstrStreet2
            End Get
        End Property

        Public ReadOnly Property strCityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstrCity
            End Get
        End Property

        Public ReadOnly Property strProvinceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstrProvince
            End Get
        End Property

        Public ReadOnly Property strPostalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstrPostal
            End Get
        End Property

        Public ReadOnly Property strPhoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstrPhone
            End Get
        End Property

        Public ReadOnly Property strCellPhoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstrCellPhone
            End Get
        End Property

        Public ReadOnly Property strFaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstrFax
            End Get
        End Property

        Public ReadOnly Property strEmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstrEmail
            End Get
        End Property

        Public ReadOnly Property strVATColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstrVAT
            End Get
        End Property

        Public ReadOnly Property strCKColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstrCK
            End Get
        End Property

        Public ReadOnly Property decBalDueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndecBalDue
            End Get
        End Property

        Public ReadOnly Property decYTDPurchColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndecYTDPurch
            End Get
        End Property

        Public ReadOnly Property decOpenOrdersColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndecOpenOrders
            End Get
        End Property

        Public ReadOnly Property intDelMethodColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnintDelMethod
            End Get
        End Property

        Public ReadOnly Property bitCreditCtrlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbitCreditCtrl
            End Get
        End Property

        Public ReadOnly Property decCreditLimitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndecCreditLimit
            End Get
        End Property

        Public ReadOnly Property bitCreditHoldColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbitCreditHold
            End Get
        End Property

        Public ReadOnly Property bitInactiveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbitInactive
            End Get
        End Property

        Public ReadOnly Property dteUpdatedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndteUpdated
            End Get
        End Property

        Public ReadOnly Property strContactColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstrContact
            End Get
        End Property

        Public ReadOnly Property strField1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnstrField1
            End Get
        End Property

        Public ReadOnly Property strField2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnstrField2
            End Get
        End Property

        Public ReadOnly Property strField3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnstrField3
            End Get
        End Property

        Public ReadOnly Property strField4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnstrField4
            End Get
        End Property

        Public ReadOnly Property strField5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnstrField5
            End Get
        End Property

        Public ReadOnly Property strField6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnstrField6
            End Get
        End Property

        Public ReadOnly Property strTaxCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstrTaxCode
            End Get
        End Property

        Public ReadOnly Property dteSinceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndteSince
            End Get
        End Property

        Public ReadOnly Property strNotesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstrNotes
            End Get
        End Property

        Public ReadOnly Property strPricelistColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstrPricelist
            End Get
        End Property

        Public ReadOnly Property decIntRateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndecIntRate
            End Get
        End Property

        Public ReadOnly Property strCustDescColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstrCustDesc
            End Get
        End Property

        Public ReadOnly Property strCountryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstrCountry
            End Get
        End Property

        Public ReadOnly Property strTermColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstrTerm
            End Get
        End Property

        Public ReadOnly Property intDeptColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnintDept
            End Get
        End Property

        Public ReadOnly Property strCurrencyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstrCurrency
            End Get
        End Property

        Public ReadOnly Property decBalDueFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndecBalDueF
            End Get
        End Property

        Public ReadOnly Property decYTDPurchFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndecYTDPurchF
            End Get
        End Property

        Public ReadOnly Property decOpenOrdersFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndecOpenOrdersF
            End Get
        End Property

        Public ReadOnly Property strField7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnstrField7
            End Get
        End Property

        Public ReadOnly Property strField8Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnstrField8
            End Get
        End Property

        Public ReadOnly Property strField9Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnstrField9
            End Get
        End Property

        Public ReadOnly Property strField10Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnstrField10
            End Get
        End Property

        Public ReadOnly Property strField11Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnstrField11
            End Get
        End Property

        Public ReadOnly Property strField12Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnstrField12
            End Get
        End Property

        Public ReadOnly Property strEmailInvColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstrEmailInv
            End Get
        End Property

        Public ReadOnly Property strEmailStatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstrEmailStat
            End Get
        End Property

        Public ReadOnly Property strCustCategoryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstrCustCategory
            End Get
        End Property

        Public ReadOnly Property strCountryCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstrCountryCode
            End Get
        End Property

        Public ReadOnly Property strTenderTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstrTenderType
            End Get
        End Property

        Public ReadOnly Property decTradeDiscPercColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndecTradeDiscPerc
            End Get
        End Property

        Public ReadOnly Property decCreditLimitOverrideColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndecCreditLimitOverride
            End Get
        End Property

        Public ReadOnly Property dteCreditLimitExpiryDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndteCreditLimitExpiryDate
            End Get
        End Property

        Public ReadOnly Property intPartialBackordersColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnintPartialBackorders
            End Get
        End Property

        Public ReadOnly Property bitWithholdTaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbitWithholdTax
            End Get
        End Property

        Public ReadOnly Property strWithholdTaxCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstrWithholdTaxCode
            End Get
        End Property

        Public ReadOnly Property strINVFormDocNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstrINVFormDocName
            End Get
        End Property

        Public ReadOnly Property strORDFormDocNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstrORDFormDocName
            End Get
        End Property

        Public ReadOnly Property bitMatrixTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbitMatrixType
            End Get
        End Property

        Public ReadOnly Property strMatrixTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstrMatrixType
            End Get
        End Property

        Public ReadOnly Property strParentCustColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstrParentCust
            End Get
        End Property

        Public ReadOnly Property strValueBasedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstrValueBased
            End Get
        End Property

        Public ReadOnly Property bitInvWorkflowNewColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbitInvWorkflowNew
            End Get
        End Property

        Public ReadOnly Property bitInvWorkflowDAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbitInvWorkflowDA
            End Get
        End Property

        Public ReadOnly Property bitInvWorkflowSOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbitInvWorkflowSO
            End Get
        End Property

        Public ReadOnly Property strWebsiteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstrWebsite
            End Get
        End Property

        Public ReadOnly Property strRSTTerminalSyncColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstrRSTTerminalSync
            End Get
        End Property

        Public ReadOnly Property strContact2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnstrContact2
            End Get
        End Property

        Public ReadOnly Property strSuburbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstrSuburb
            End Get
        End Property

        Public ReadOnly Property strEmailOsoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstrEmailOso
            End Get
        End Property

        Public ReadOnly Property intNAPrintMethodColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnintNAPrintMethod
            End Get
        End Property

        Public ReadOnly Property strDelMethodCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstrDelMethodCode
            End Get
        End Property

        Public ReadOnly Property strField13Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnstrField13
            End Get
        End Property

        Public ReadOnly Property strField14Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnstrField14
            End Get
        End Property

        Public ReadOnly Property strField15Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnstrField15
            End Get
        End Property

        Public ReadOnly Property strField16Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnstrField16
            End Get
        End Property

        Public ReadOnly Property strFacebookColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstrFacebook
            End Get
        End Property

        Public ReadOnly Property strLinkedInColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstrLinkedIn
            End Get
        End Property

        Public ReadOnly Property strField17Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnstrField17
            End Get
        End Property

        Public ReadOnly Property strField18Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnstrField18
            End Get
        End Property

        Public ReadOnly Property bitExclCommissionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbitExclCommission
            End Get
        End Property

        Public ReadOnly Property streComPasswordColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstreComPassword
            End Get
        End Property

        Public ReadOnly Property uIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnuID
            End Get
        End Property
    End Class

    Public Class tblEComCustomersRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As tblEComCustomersRow

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As tblEComCustomersRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As tblEComCustomersRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
