Option Strict Off
Option Explicit On

Partial Public Class dsEComCustomers
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tblEComCustomersRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property strField12() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblEComCustomers.strField12Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'strField12' in table 'tblEComCustomers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblEComCustomers.strField12Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property strEmailInv() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblEComCustomers.strEmailInvColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'strEmailInv' in table 'tblEComCustomers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblEComCustomers.strEmailInvColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property strEmailStat() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblEComCustomers.strEmailStatColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'strEmailStat' in table 'tblEComCustomers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblEComCustomers.strEmailStatColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property strCustCategory() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblEComCustomers.strCustCategoryColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'strCustCategory' in table 'tblEComCustomers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblEComCustomers.strCustCategoryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property strCountryCode() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblEComCustomers.strCountryCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'strCountryCode' in table 'tblEComCustomers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblEComCustomers.strCountryCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property strTenderType() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblEComCustomers.strTenderTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'strTenderType' in table 'tblEComCustomers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblEComCustomers.strTenderTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property decTradeDiscPerc() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletblEComCustomers.decTradeDiscPercColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'decTradeDiscPerc' in table 'tblEComCustomers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblEComCustomers.decTradeDiscPercColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property decCreditLimitOverride() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletblEComCustomers.decCreditLimitOverrideColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'decCreditLimitOverride' in table 'tblEComCustomers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblEComCustomers.decCreditLimitOverrideColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property dteCreditLimitExpiryDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tabletblEComCustomers.dteCreditLimitExpiryDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'dteCreditLimitExpiryDate' in table 'tblEComCustomers' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblEComCustomers.dteCreditLimitExpiryDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property intPartialBackorders() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblEComCustomers.intPartialBackordersColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'intPartialBackorders' in table 'tblEComCustomers' is DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tabletblEComCustomers.intPartialBackordersColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property bitWithholdTax() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblEComCustomers.bitWithholdTaxColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'bitWithholdTax' in table 'tblEComCustomers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblEComCustomers.bitWithholdTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property strWithholdTaxCode() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblEComCustomers.strWithholdTaxCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'strWithholdTaxCode' in table 'tblEComCustomers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblEComCustomers.strWithholdTaxCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property strINVFormDocName() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblEComCustomers.strINVFormDocNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'strINVFormDocName' in table 'tblEComCustomers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblEComCustomers.strINVFormDocNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property strORDFormDocName() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblEComCustomers.strORDFormDocNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'strORDFormDocName' in table 'tblEComCustomers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblEComCustomers.strORDFormDocNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property bitMatrixType() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblEComCustomers.bitMatrixTypeColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'bitMatrixType' in table 'tblEComCustomers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblEComCustomers.bitMatrixTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property strMatrixType() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblEComCustomers.strMatrixTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'strMatrixType' in table 'tblEComCustomers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblEComCustomers.strMatrixTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property strParentCust() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblEComCustomers.strParentCustColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'strParentCust' in table 'tblEComCustomers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblEComCustomers.strParentCustColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property strValueBased() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblEComCustomers.strValueBasedColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'strValueBased' in table 'tblEComCustomers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblEComCustomers.strValueBasedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property bitInvWorkflowNew() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblEComCustomers.bitInvWorkflowNewColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'bitInvWorkflowNew' in table 'tblEComCustomers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblEComCustomers.bitInvWorkflowNewColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property bitInvWorkflowDA() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblEComCustomers.bitInvWorkflowDAColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'bitInvWorkflowDA' in table 'tblEComCustomers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblEComCustomers.bitInvWorkflowDAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property bitInvWorkflowSO() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblEComCustomers.bitInvWorkflowSOColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'bitInvWorkflowSO' in table 'tblEComCustomers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblEComCustomers.bitInvWorkflowSOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property strWebsite() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblEComCustomers.strWebsiteColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'strWebsite' in table 'tblEComCustomers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblEComCustomers.strWebsiteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property strRSTTerminalSync() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblEComCustomers.strRSTTerminalSyncColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'strRSTTerminalSync' in table 'tblEComCustomers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblEComCustomers.strRSTTerminalSyncColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property strContact2() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblEComCustomers.strContact2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'strContact2' in table 'tblEComCustomers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblEComCustomers.strContact2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property strSuburb() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblEComCustomers.strSuburbColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'strSuburb' in table 'tblEComCustomers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblEComCustomers.strSuburbColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property strEmailOso() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblEComCustomers.strEmailOsoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'strEmailOso' in table 'tblEComCustomers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblEComCustomers.strEmailOsoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property intNAPrintMethod() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblEComCustomers.intNAPrintMethodColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'intNAPrintMethod' in table 'tblEComCustomers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblEComCustomers.intNAPrintMethodColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property strDelMethodCode() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblEComCustomers.strDelMethodCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'strDelMethodCode' in table 'tblEComCustomers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblEComCustomers.strDelMethodCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property strField13() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblEComCustomers.strField13Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'strField13' in table 'tblEComCustomers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblEComCustomers.strField13Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property strField14() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblEComCustomers.strField14Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'strField14' in table 'tblEComCustomers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblEComCustomers.strField14Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property strField15() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblEComCustomers.strField15Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'strField15' in table 'tblEComCustomers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblEComCustomers.strField15Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property strField16() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblEComCustomers.strField16Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'strField16' in table 'tblEComCustomers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblEComCustomers.strField16Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property strFacebook() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblEComCustomers.strFacebookColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'strFacebook' in table 'tblEComCustomers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblEComCustomers.strFacebookColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property strLinkedIn() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblEComCustomers.strLinkedInColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'strLinkedIn' in table 'tblEComCustomers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblEComCustomers.strLinkedInColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property strField17() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblEComCustomers.strField17Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'strField17' in table 'tblEComCustomers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblEComCustomers.strField17Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property strField18() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblEComCustomers.strField18Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'strField18' in table 'tblEComCustomers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblEComCustomers.strField18Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property bitExclCommission() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblEComCustomers.bitExclCommissionColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'bitExclCommission' in table 'tblEComCustomers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblEComCustomers.bitExclCommissionColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
