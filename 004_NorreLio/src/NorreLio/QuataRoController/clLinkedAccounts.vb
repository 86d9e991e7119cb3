' Loads and saves the general-ledger accounts that fill each fixed posting role, such as retained
' earnings, AP, AR or work in progress, for either the current or the previous financial year. The
' constructor picks the year from a transaction date. It then reads every row flagged as a linked
' account from tblAccounts or tblAccountsLY and copies that row's GL number and description into
' the field pair of each role whose flag is set. Callers read the role properties, which throw
' when a role has no account, or assign new GL numbers and then call SaveLinkedAccounts. Saving
' checks the fields, refuses accounts that inventory items use as their expense account, then
' clears every role flag and sets them again, all in one transaction that the caller supplies or
' the save begins and owns. The constructor and the save share the connection and transaction held
' in fields, and each closes the connection only when it opened it.
Imports System.Data.SqlClient
Imports NorreLio.Obberen.Common

Namespace Global.NorreLio.QuataRoController
''' <summary>
''' Holds one snapshot of the linked-account roles for a single year. blnCurrentYear is fixed in the
''' constructor and decides which accounts table both reading and saving use, so an instance cannot
''' switch years.
''' </summary>
Class clLinkedAccounts
#Region "properties and var.."
    ''' <summary>
    ''' True selects tblAccounts and False selects tblAccountsLY. Only the constructor sets it.
    ''' </summary>
    Private blnCurrentYear As Boolean

    ''' <summary>
    ''' Holds either the caller's transaction, kept for the life of the object, or one begun by
    ''' SaveLinkedAccounts and cleared again when that save ends.
    ''' </summary>
    Private Trans As SqlTransaction = Nothing
    ''' <summary>
    ''' GL numbers per role, held as strings despite the prefix. An empty or whitespace value means
    ''' the role has no account, and both the getters and the save treat that as not set up.
    ''' </summary>
    Private intLinkREarnings As String = ""
    Private intLinkCEarnings As String = ""
    Private intLinkAP As String = ""
    Private intLinkPurDisc As String = ""
    Private intLinkAR As String = ""
    Private intLinkSalesDisc As String = ""
    Private intLinkAssCosts As String = ""
    Private intLinkAdjWriteOff As String = ""
    Private intDefBank As String = ""
    Private intLinkDeposit As String = ""
    Private intLinkPrePay As String = ""
    Private intLinkExchange As String = ""
    Private intLinkGRV As String = ""
    Private intLinkAddCost As String = ""
    Private intLinkDelAdvice As String = ""
    Private intLinkWIP As String = ""
    Private intLinkManStandardCost As String = ""
    
    ''' <summary>
    ''' Account descriptions per role. Only the constructor fills them; the role setters never
    ''' change them.
    ''' </summary>
    Private strLinkREarnings As String = ""
    Private strLinkCEarnings As String = ""
    Private strLinkAP As String = ""
    Private strLinkPurDisc As String = ""
    Private strLinkAR As String = ""
    Private strLinkSalesDisc As String = ""
    Private strLinkAssCosts As String = ""
    Private strLinkAdjWriteOff As String = ""
    Private strDefBank As String = ""
    Private strLinkDeposit As String = ""
    Private strLinkPrePay As String = ""
    Private strLinkExchange As String = ""
    Private strLinkGRV As String = ""
    Private strLinkAddCost As String = ""
    Private strLinkDelAdvice As String = ""
    Private strLinkWIP As String = ""
    Private strLinkManStandardCost As String = ""

    ''' <summary>
    ''' Replaced by the connection argument in the constructor.
    ''' </summary>
    Private cn As New SqlConnection

    ''' <summary>
    ''' Chooses which message StandardCostVariance and the save give for a missing variance account.
    ''' The account is required either way.
    ''' </summary>
    Private PL_ManStandardCost As Boolean = False
    ''' <summary>
    ''' When True, a blank delivery advice account is an error in both the getter and the save. When
    ''' False, that role is optional.
    ''' </summary>
    Private PL_DAFromSO As Boolean = False
    
#End Region

    ''' <summary>
    ''' SQLTrans is only read and stored, never reassigned, so the caller's variable is unchanged.
    ''' The connection argument is used as given and may already be open.
    ''' </summary>
    Friend Sub New(ByVal TransDate As Date, Optional ByRef SQLTrans As SqlTransaction = Nothing, Optional ByVal connection As SqlClient.SqlConnection = Nothing, Optional ByVal blnManStandardCost As Boolean = False, Optional ByVal blnDAFromSO As Boolean = False)

        'check to see if we have current or previous year
        cn = connection
        PL_ManStandardCost = blnManStandardCost
        PL_DAFromSO = blnDAFromSO

        ' The previous-year range is tested first, so a date inside both ranges counts as previous
        ' year. A date outside both ranges throws before any database work is done.
        If TransDate >= Settings.mSysVariables.dteLYStarted And TransDate <= Settings.mSysVariables.dteLYEnded Then
            blnCurrentYear = False
        ElseIf TransDate >= Settings.mSysVariables.dteCurrentYearBegan And TransDate <= Settings.mSysVariables.dteCurrentYearEnds Then
            blnCurrentYear = True
        Else
            Throw New Settings.DateOutOfRangeException("Transaction date is out of range (Current Year / Previous Year).")
        End If


        ' The transaction is stored before any command is built so the existence check and the
        ' reader can both enlist in it. SqlClient rejects a command on a connection with a pending
        ' local transaction unless the command carries that transaction.
        If SQLTrans IsNot Nothing Then
            Trans = SQLTrans
        End If

        Dim blnKeepConnectionOpen As Boolean = False
        Try
            ' An already open connection belongs to the caller and is left open in Finally. A
            ' connection opened here is closed there.
            If cn.State <> ConnectionState.Open Then cn.Open() Else blnKeepConnectionOpen = True

            If blnCurrentYear = False Then
                ' A previous-year date is usable only when tblAccountsLY has at least one row.
                ' COUNT returns 0 for an empty table, which leads to the exception below.
                Dim CheckIfLYExists As New SqlClient.SqlCommand("SELECT ISNULL(COUNT(intGLNumber),0) FROM tblAccountsLY", cn)
                If Trans IsNot Nothing Then
                    CheckIfLYExists.Transaction = Trans
                End If

                ' This exception is raised inside the Try, so Finally still closes a connection
                ' opened above before the caller sees it.
                If CLng(CheckIfLYExists.ExecuteScalar) = 0 Then
                    Throw New Settings.DateOutOfRangeException("Transaction date is in Previous Year but Previous Year does not exist.")
                End If

            End If

            'Linked Accounts here
            Dim cmd As New SqlCommand()
            cmd.Connection = cn

            If Trans IsNot Nothing Then cmd.Transaction = Trans

            ' Both queries list the same columns in the same order, so the index mapping in the
            ' read loop serves either year.
            If blnCurrentYear Then
                cmd.CommandText = "SELECT intGLNumber, strDesc, bitLinkREarnings, bitLinkCEarnings, bitLinkAP, bitLinkPurDisc, " & _
                            "bitLinkAR, bitLinkSalesDisc, bitLinkAssCosts, bitLinkAdjWriteOff, bitDefBank, " & _
                            "bitLinkPrePay, bitLinkDeposit, bitLinkExc, bitLinkGRV, " & _
                            "bitLinkAddCost, bitLinkDelAdvice, bitLinkWIP, bitLinkManStandardCost " & _
                       "FROM tblAccounts WHERE (bitIsLinkedAccount = 1)"
            Else
                cmd.CommandText = "SELECT intGLNumber, strDesc, bitLinkREarnings, bitLinkCEarnings, bitLinkAP, bitLinkPurDisc, " & _
                           "bitLinkAR, bitLinkSalesDisc, bitLinkAssCosts, bitLinkAdjWriteOff, bitDefBank, " & _
                           "bitLinkPrePay, bitLinkDeposit, bitLinkExc, bitLinkGRV, " & _
                            "bitLinkAddCost, bitLinkDelAdvice, bitLinkWIP, bitLinkManStandardCost " & _
                      "FROM tblAccountsLY WHERE (bitIsLinkedAccount = 1)"
            End If

            ' A row can carry several role flags, and each flag is tested on its own, so one
            ' account can fill several roles. When two rows set the same flag, the row read later
            ' overwrites the earlier one. A role that no row flags keeps its empty string.
            Using rdr As SqlDataReader = cmd.ExecuteReader()
                While rdr.Read()
                    ' Indices follow the SELECT list: 0 is the GL number, 1 the description, and 2
                    ' through 18 the role flags in listed order. So index 11 is the prepayments
                    ' flag and 12 the deposits flag, even though the fields are declared the other
                    ' way round. Reordering the SELECT means changing every index here.
                    If CType(rdr(2), Boolean) Then
                        ' The GL number is converted to String by implicit conversion, so the
                        ' field holds its text form.
                        intLinkREarnings = rdr(0)
                        strLinkREarnings = rdr(1)
                    End If

                    If CType(rdr(3), Boolean) Then
                        intLinkCEarnings = rdr(0)
                        strLinkCEarnings = rdr(1)
                    End If

                    If CType(rdr(4), Boolean) Then
                        intLinkAP = rdr(0)
                        strLinkAP = rdr(1)
                    End If

                    If CType(rdr(5), Boolean) Then
                        intLinkPurDisc = rdr(0)
                        strLinkPurDisc = rdr(1)
                    End If

                    If CType(rdr(6), Boolean) Then
                        intLinkAR = rdr(0)
                        strLinkAR = rdr(1)
                    End If

                    If CType(rdr(7), Boolean) Then
                        intLinkSalesDisc = rdr(0)
                        strLinkSalesDisc = rdr(1)
                    End If

                    If CType(rdr(8), Boolean) Then
                        intLinkAssCosts = rdr(0)
                        strLinkAssCosts = rdr(1)
                    End If

                    If CType(rdr(9), Boolean) Then
                        intLinkAdjWriteOff = rdr(0)
                        strLinkAdjWriteOff = rdr(1)
                    End If

                    If CType(rdr(10), Boolean) Then
                        intDefBank = rdr(0)
                        strDefBank = rdr(1)
                    End If

                    If CType(rdr(11), Boolean) Then
                        intLinkPrePay = rdr(0)
                        strLinkPrePay = rdr(1)
                    End If

                    If CType(rdr(12), Boolean) Then
                        intLinkDeposit = rdr(0)
                        strLinkDeposit = rdr(1)
                    End If

                    If CType(rdr(13), Boolean) Then
                        intLinkExchange = rdr(0)
                        strLinkExchange = rdr(1)
                    End If

                    If CType(rdr(14), Boolean) Then
                        intLinkGRV = rdr(0)
                        strLinkGRV = rdr(1)
                    End If

                    If CType(rdr(15), Boolean) Then
                        intLinkAddCost = rdr(0)
                        strLinkAddCost = rdr(1)
                    End If

                    If CType(rdr(16), Boolean) Then
                        intLinkDelAdvice = rdr(0)
                        strLinkDelAdvice = rdr(1)
                    End If

                    If CType(rdr(17), Boolean) Then
                        intLinkWIP = rdr(0)
                        strLinkWIP = rdr(1)
                    End If

                    If CType(rdr(18), Boolean) Then
                        intLinkManStandardCost = rdr(0)
                        strLinkManStandardCost = rdr(1)
                    End If
                End While

                rdr.Close()
            End Using
        Catch Ex As Exception
            ' The missing-previous-year exception and any database error reach the caller from
            ' here, after Finally has run.
            Throw Ex
        Finally
            ' Errors while closing are swallowed so they cannot replace the exception being raised
            ' or fail a load that succeeded.
            Try
                If blnKeepConnectionOpen = False AndAlso cn.State <> ConnectionState.Closed Then
                    cn.Close()
                End If
            Catch
            End Try
        End Try

    End Sub

    ''' <summary>
    ''' The getter throws LinkedAccountsNotSetupException when no GL number is held. The setter
    ''' stores any value without checking it; validation waits for SaveLinkedAccounts. Every role
    ''' property below follows this pattern unless noted.
    ''' </summary>
    Friend Property RetainedEarnings() As String
        Get
            If String.IsNullOrWhiteSpace(intLinkREarnings) Then
                Throw New Settings.LinkedAccountsNotSetupException("Retained Earnings Account not found.")
            End If

            RetainedEarnings = intLinkREarnings
        End Get
        Set(ByVal Value As String)
            intLinkREarnings = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns the description the constructor read, or an empty string when no row had the flag.
    ''' Assigning RetainedEarnings does not update it.
    ''' </summary>
    Friend ReadOnly Property RetainedEarningsDESC() As String
        Get
            Return strLinkREarnings
        End Get
    End Property

    Friend Property CurrentEarnings() As String
        Get
            If String.IsNullOrWhiteSpace(intLinkCEarnings) Then
                Throw New Settings.LinkedAccountsNotSetupException("Current Earnings Account not found.")
            End If

            CurrentEarnings = intLinkCEarnings
        End Get
        Set(ByVal Value As String)
            intLinkCEarnings = Value
        End Set
    End Property

    Friend ReadOnly Property CurrentEarningsDESC() As String
        Get
            Return strLinkCEarnings
        End Get
    End Property

    ''' <summary>
    ''' Part of the inventory expense-account check in SaveLinkedAccounts.
    ''' </summary>
    Friend Property AP() As String
        Get
            If String.IsNullOrWhiteSpace(intLinkAP) Then
                Throw New Settings.LinkedAccountsNotSetupException("AP Account not found.")
            End If

            AP = intLinkAP
        End Get
        Set(ByVal Value As String)
            intLinkAP = Value
        End Set
    End Property

    Friend ReadOnly Property APDESC() As String
        Get
            Return strLinkAP
        End Get
    End Property

    Friend Property PurchaseDiscount() As String
        Get
            If String.IsNullOrWhiteSpace(intLinkPurDisc) Then
                Throw New Settings.LinkedAccountsNotSetupException("Purchase Discount Account not found.")
            End If

            PurchaseDiscount = intLinkPurDisc
        End Get
        Set(ByVal Value As String)
            intLinkPurDisc = Value
        End Set
    End Property

    Friend ReadOnly Property PurchaseDiscountDESC() As String
        Get
            Return strLinkPurDisc
        End Get
    End Property

    Friend Property AR() As String
        Get
            If String.IsNullOrWhiteSpace(intLinkAR) Then
                Throw New Settings.LinkedAccountsNotSetupException("AR Account not found.")
            End If

            AR = intLinkAR
        End Get
        Set(ByVal Value As String)
            intLinkAR = Value
        End Set
    End Property

    Friend ReadOnly Property ARDESC() As String
        Get
            Return strLinkAR
        End Get
    End Property

    ''' <summary>
    ''' Required by the full save but left out of the inventory expense-account check.
    ''' </summary>
    Friend Property SalesDiscount() As String
        Get
            If String.IsNullOrWhiteSpace(intLinkSalesDisc) Then
                Throw New Settings.LinkedAccountsNotSetupException("Sales Discount Account not found.")
            End If

            SalesDiscount = intLinkSalesDisc
        End Get
        Set(ByVal Value As String)
            intLinkSalesDisc = Value
        End Set
    End Property

    Friend ReadOnly Property SalesDiscountDESC() As String
        Get
            Return strLinkSalesDisc
        End Get
    End Property

    Friend Property AssemblyCosts() As String
        Get
            If String.IsNullOrWhiteSpace(intLinkAssCosts) Then
                Throw New Settings.LinkedAccountsNotSetupException("Assembly Costs Account not found.")
            End If

            AssemblyCosts = intLinkAssCosts
        End Get
        Set(ByVal Value As String)
            intLinkAssCosts = Value
        End Set
    End Property

    Friend ReadOnly Property AssemblyCostsDESC() As String
        Get
            Return strLinkAssCosts
        End Get
    End Property

    Friend Property AdjustmentWriteoff() As String
        Get
            If String.IsNullOrWhiteSpace(intLinkAdjWriteOff) Then
                Throw New Settings.LinkedAccountsNotSetupException("Adjustment / Writeoff Account not found.")
            End If

            AdjustmentWriteoff = intLinkAdjWriteOff
        End Get
        Set(ByVal Value As String)
            intLinkAdjWriteOff = Value
        End Set
    End Property

    Friend ReadOnly Property AdjustmentWriteoffDESC() As String
        Get
            Return strLinkAdjWriteOff
        End Get
    End Property

    ''' <summary>
    ''' Required by the full save but not included in the inventory expense-account check, so an
    ''' account used as an item's expense account can still be chosen here.
    ''' </summary>
    Friend Property DefaultBank() As String
        Get
            If String.IsNullOrWhiteSpace(intDefBank) Then
                Throw New Settings.LinkedAccountsNotSetupException("Default Bank Account not found.")
            End If

            DefaultBank = intDefBank
        End Get
        Set(ByVal Value As String)
            intDefBank = Value
        End Set
    End Property

    Friend ReadOnly Property DefaultBankDESC() As String
        Get
            Return strDefBank
        End Get
    End Property

    Friend Property Prepayments() As String
        Get
            If String.IsNullOrWhiteSpace(intLinkPrePay) Then
                Throw New Settings.LinkedAccountsNotSetupException("Prepayments Account not found.")
            End If

            Prepayments = intLinkPrePay
        End Get
        Set(ByVal Value As String)
            intLinkPrePay = Value
        End Set
    End Property

    Friend ReadOnly Property PrepaymentsDESC() As String
        Get
            Return strLinkPrePay
        End Get
    End Property

    Friend Property Deposits() As String
        Get
            If String.IsNullOrWhiteSpace(intLinkDeposit) Then
                Throw New Settings.LinkedAccountsNotSetupException("Deposits Account not found.")
            End If

            Deposits = intLinkDeposit
        End Get
        Set(ByVal Value As String)
            intLinkDeposit = Value
        End Set
    End Property

    Friend ReadOnly Property DepositsDESC() As String
        Get
            Return strLinkDeposit
        End Get
    End Property

    ''' <summary>
    ''' Not included in the inventory expense-account check.
    ''' </summary>
    Friend Property CurrencyExchange() As String
        Get
            If String.IsNullOrWhiteSpace(intLinkExchange) Then
                Throw New Settings.LinkedAccountsNotSetupException("Currency Exchange Account not found.")
            End If

            CurrencyExchange = intLinkExchange
        End Get
        Set(ByVal Value As String)
            intLinkExchange = Value
        End Set
    End Property

    Friend ReadOnly Property CurrencyExchangeDESC() As String
        Get
            Return strLinkExchange
        End Get
    End Property

    ''' <summary>
    ''' Part of the expense-account check in SaveLinkedAccounts, together with the earnings, AP, AR,
    ''' prepayments, deposits, delivery advice and WIP accounts.
    ''' </summary>
    Friend Property GRV() As String
        Get
            If String.IsNullOrWhiteSpace(intLinkGRV) Then
                Throw New Settings.LinkedAccountsNotSetupException("GRV Account not found.")
            End If

            GRV = intLinkGRV
        End Get
        Set(ByVal Value As String)
            intLinkGRV = Value
        End Set
    End Property

    Friend ReadOnly Property GRVDESC() As String
        Get
            Return strLinkGRV
        End Get
    End Property

    Friend Property AdditionalCost() As String
        Get
            If String.IsNullOrWhiteSpace(intLinkAddCost) Then
                Throw New Settings.LinkedAccountsNotSetupException("Additional Cost Account not found.")
            End If

            AdditionalCost = intLinkAddCost
        End Get
        Set(ByVal Value As String)
            intLinkAddCost = Value
        End Set
    End Property

    Friend ReadOnly Property AdditionalCostDESC() As String
        Get
            Return strLinkAddCost
        End Get
    End Property

    ''' <summary>
    ''' Unlike the other roles, a blank account throws only when PL_DAFromSO is True.
    ''' </summary>
    Friend Property DeliveryAdvice() As String
        Get
            If String.IsNullOrWhiteSpace(intLinkDelAdvice) Then
                If PL_DAFromSO = True Then
                    Throw New Settings.LinkedAccountsNotSetupException("Delivery Advice Accrual Account not found.")
                End If
                
                ' Leaving without assigning the property returns Nothing rather than the empty
                ' string held in the field. Callers must handle Nothing when delivery advice is
                ' optional.
                Exit Property
            End If

            DeliveryAdvice = intLinkDelAdvice
        End Get
        Set(ByVal Value As String)
            intLinkDelAdvice = Value
        End Set
    End Property

    ''' <summary>
    ''' Empty when delivery advice is optional and no row carried its flag.
    ''' </summary>
    Friend ReadOnly Property DeliveryAdviceDESC() As String
        Get
            Return strLinkDelAdvice
        End Get
    End Property

    Friend Property WorkInProgress() As String
        Get
            If String.IsNullOrWhiteSpace(intLinkWIP) Then
                Throw New Settings.LinkedAccountsNotSetupException("Work In Progress Account not found.")
            End If

            WorkInProgress = intLinkWIP
        End Get
        Set(ByVal Value As String)
            intLinkWIP = Value
        End Set
    End Property

    Friend ReadOnly Property WorkInProgressDESC() As String
        Get
            Return strLinkWIP
        End Get
    End Property

    ''' <summary>
    ''' Throws whenever the account is blank. PL_ManStandardCost only switches the wording between
    ''' actual and standard cost variance.
    ''' </summary>
    Friend Property StandardCostVariance() As String
        Get
            If String.IsNullOrWhiteSpace(intLinkManStandardCost) Then
                If PL_ManStandardCost = False Then
                    Throw New Settings.LinkedAccountsNotSetupException("Actual Cost Variance Account not found.")
                Else
                    Throw New Settings.LinkedAccountsNotSetupException("Standard Cost Variance Account not found.")
                End If
            End If

            StandardCostVariance = intLinkManStandardCost
        End Get
        Set(ByVal Value As String)
            intLinkManStandardCost = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns the variance account description whichever value PL_ManStandardCost has.
    ''' </summary>
    Friend ReadOnly Property StandardCostVarianceDESC() As String
        Get
            Return strLinkManStandardCost
        End Get
    End Property

    

    ''' <summary>
    ''' With blnAddCostOnly True, every required-account check below is skipped. The expense-account
    ''' check still runs, all role flags are still cleared, and every role is rewritten from
    ''' whatever the fields hold, blank ones included.
    ''' </summary>
    Friend Sub SaveLinkedAccounts(Optional ByVal blnAddCostOnly As Boolean = False)
        ' True when cn was already open on entry. Finally then leaves it open for the caller.
        Dim keepConnectionOpen As Boolean = False
        ' Marks that this call owns Trans and must commit, roll back and clear it.
        Dim blnBeganTransaction As Boolean = False

        ' The checks run in a fixed order, and the first blank account throws before the
        ' connection is touched, so nothing is written when a required role is missing.
        If blnAddCostOnly = False Then
            If String.IsNullOrWhiteSpace(intLinkREarnings) Then
                Throw New Settings.LinkedAccountsNotSetupException("Retained Earnings Account not provided.")
            End If

            If String.IsNullOrWhiteSpace(intLinkCEarnings) Then
                Throw New Settings.LinkedAccountsNotSetupException("Current Earnings Account not provided.")
            End If

            If String.IsNullOrWhiteSpace(intLinkAP) Then
                Throw New Settings.LinkedAccountsNotSetupException("AP Account not provided.")
            End If

            If String.IsNullOrWhiteSpace(intLinkPurDisc) Then
                Throw New Settings.LinkedAccountsNotSetupException("Purchase Discount Account not provided.")
            End If

            If String.IsNullOrWhiteSpace(intLinkAR) Then
                Throw New Settings.LinkedAccountsNotSetupException("AR Account not provided.")
            End If

            If String.IsNullOrWhiteSpace(intLinkSalesDisc) Then
                Throw New Settings.LinkedAccountsNotSetupException("Sales Discount Account not provided.")
            End If

            If String.IsNullOrWhiteSpace(intLinkAssCosts) Then
                Throw New Settings.LinkedAccountsNotSetupException("Assembly Costs Account not provided.")
            End If

            If String.IsNullOrWhiteSpace(intLinkAdjWriteOff) Then
                Throw New Settings.LinkedAccountsNotSetupException("Adjustment / Writeoff Account not provided.")
            End If

            If String.IsNullOrWhiteSpace(intDefBank) Then
                Throw New Settings.LinkedAccountsNotSetupException("Default Bank Account not provided.")
            End If

            If String.IsNullOrWhiteSpace(intLinkPrePay) Then
                Throw New Settings.LinkedAccountsNotSetupException("Prepayments Account not provided.")
            End If

            If String.IsNullOrWhiteSpace(intLinkDeposit) Then
                Throw New Settings.LinkedAccountsNotSetupException("Deposits Account not provided.")
            End If

            If String.IsNullOrWhiteSpace(intLinkExchange) Then
                Throw New Settings.LinkedAccountsNotSetupException("Currency Exchange Account not provided.")
            End If

            If String.IsNullOrWhiteSpace(intLinkGRV) Then
                Throw New Settings.LinkedAccountsNotSetupException("GRV Account not provided.")
            End If

            If String.IsNullOrWhiteSpace(intLinkAddCost) Then
                Throw New Settings.LinkedAccountsNotSetupException("Additional Cost Account not provided.")
            End If

            ' Delivery advice is required only when PL_DAFromSO is True, matching the getter.
            If PL_DAFromSO = True Then
                If String.IsNullOrWhiteSpace(intLinkDelAdvice) Then
                    Throw New Settings.LinkedAccountsNotSetupException("Delivery Advice Accrual Account not provided.")
                End If
            End If
            
            If String.IsNullOrWhiteSpace(intLinkWIP) Then
                Throw New Settings.LinkedAccountsNotSetupException("Work In Progress Account not provided.")
            End If

            ' Both branches require the variance account; the flag only changes the message.
            If PL_ManStandardCost = False Then
                If String.IsNullOrWhiteSpace(intLinkManStandardCost) Then
                    Throw New Settings.LinkedAccountsNotSetupException("Actual Cost Variance Account not provided.")
                End If

            Else
                If String.IsNullOrWhiteSpace(intLinkManStandardCost) Then
                    Throw New Settings.LinkedAccountsNotSetupException("Standard Cost Variance Account not provided.")
                End If

            End If
        End If

        Try
            If cn.State <> ConnectionState.Open Then
                cn.Open()
            Else
                keepConnectionOpen = True
            End If

            ' A transaction is begun here only when the constructor did not supply one. The flag
            ' records who owns the commit.
            If Trans Is Nothing Then
                Trans = cn.BeginTransaction
                blnBeganTransaction = True
            End If

            ' Only the roles added below are checked. Purchase and sales discount, assembly costs,
            ' adjustment write-off, default bank, currency exchange, additional cost and variance
            ' accounts are not. Blank roles are left out, so the list holds only accounts that are
            ' set.
            Dim AccountsToCheck As New List(Of String)

            If intLinkREarnings.Length > 0 Then
                AccountsToCheck.Add(intLinkREarnings)
            End If

            If intLinkCEarnings.Length > 0 Then
                AccountsToCheck.Add(intLinkCEarnings)
            End If

            If intLinkAP.Length > 0 Then
                AccountsToCheck.Add(intLinkAP)
            End If

            If intLinkAR.Length > 0 Then
                AccountsToCheck.Add(intLinkAR)
            End If

            If intLinkPrePay.Length > 0 Then
                AccountsToCheck.Add(intLinkPrePay)
            End If

            If intLinkDeposit.Length > 0 Then
                AccountsToCheck.Add(intLinkDeposit)
            End If

            If intLinkGRV.Length > 0 Then
                AccountsToCheck.Add(intLinkGRV)
            End If

            If intLinkDelAdvice.Length > 0 Then
                AccountsToCheck.Add(intLinkDelAdvice)
            End If

            If intLinkWIP.Length > 0 Then
                AccountsToCheck.Add(intLinkWIP)
            End If

            Dim intErrors As Integer = 0
            Dim strErrorMessage As String = String.Empty

            ' Finds inventory items whose intExpAcct is one of the collected GL numbers. The join
            ' always uses tblAccounts, even when saving the previous year, because the table-name
            ' replacement further down covers only the update commands.
            Dim CheckIfSelectedAccountsHasJC As New SqlCommand("SELECT tblInv.strPartNumber, tblAccounts.intGLNumber " & _
                                                                "FROM tblInv INNER JOIN tblAccounts ON tblInv.intExpAcct = tblAccounts.intGLNumber " & _
                                                                "WHERE (tblAccounts.intGLNumber IN (SELECT * FROM fnSplitStringAsTable(@SQGLNumber, ',')))", cn, Trans)

            ' The accounts go in as one comma-separated parameter, which fnSplitStringAsTable
            ' turns into rows. For example, accounts 1000, 2000 and 3000 become the string
            ' "1000,2000,3000".
            CheckIfSelectedAccountsHasJC.Parameters.AddWithValue("@SQGLNumber", String.Join(",", AccountsToCheck.ToArray))

            Using ErrorReader As SqlDataReader = CheckIfSelectedAccountsHasJC.ExecuteReader()
                While ErrorReader.Read()
                    ' At most three items are listed. With five matching rows, rows one to three
                    ' are appended, and the loop exits on the fourth read.
                    If intErrors >= 3 Then Exit While

                    ' Each entry starts with a line break, so the header added below is followed
                    ' by one item per line.
                    strErrorMessage = strErrorMessage & vbCrLf & String.Format("Journal Code: {0} - GL Account: {1}", CType(ErrorReader(0), String), CType(ErrorReader(1), String))
                    intErrors += 1
                End While

                ErrorReader.Close()

                If intErrors > 0 Then
                    strErrorMessage = "Journal Code exists for a Linked Account selected." & strErrorMessage
                    ' Raised inside the Try so the Catch rolls back a transaction begun by this
                    ' call before passing the error on. No update has run yet at this point.
                    Throw New Settings.InvalidUserOperationException(strErrorMessage)
                End If
            End Using

            ' There is no WHERE clause, so every row of the year's table loses all role flags and
            ' its linked-account marker. This must run before the setters. Otherwise an account
            ' that left a role would keep its flag, and the constructor, which lets the last row
            ' win, could load it again.
            Dim CleanLinkedAcctCMD As New SqlCommand("UPDATE tblAccounts SET bitLinkREarnings = 0, bitLinkAP = 0, bitLinkCEarnings = 0, bitLinkPurDisc = 0, " & _
                                                    "bitLinkAR = 0, bitLinkSalesDisc = 0, bitLinkAssCosts = 0, bitLinkAdjWriteOff = 0, bitDefBank = 0, " & _
                                                    "bitLinkDeposit = 0, bitLinkPrePay = 0, bitLinkExc = 0, bitLinkGRV = 0, bitLinkAddCost = 0, bitLinkDelAdvice = 0, bitLinkWIP = 0, bitLinkManStandardCost = 0, " & _
                                                    "bitIsLinkedAccount = 0", cn, Trans)

            ' One command per role sets that role's flag and marks the account as linked. An
            ' account used by several roles receives several of these updates.
            Dim setLinkREarningsCMD As New SqlCommand("UPDATE tblAccounts SET bitLinkREarnings = 1, bitIsLinkedAccount = 1 WHERE intGLNumber = @SQGLNumber", cn, Trans)
            Dim setLinkCEarningsCMD As New SqlCommand("UPDATE tblAccounts SET bitLinkCEarnings = 1, bitIsLinkedAccount = 1 WHERE intGLNumber = @SQGLNumber", cn, Trans)
            Dim setLinkAPCMD As New SqlCommand("UPDATE tblAccounts SET bitLinkAP = 1, bitIsLinkedAccount = 1 WHERE intGLNumber = @SQGLNumber", cn, Trans)
            Dim setLinkPurDiscCMD As New SqlCommand("UPDATE tblAccounts SET bitLinkPurDisc = 1, bitIsLinkedAccount = 1 WHERE intGLNumber = @SQGLNumber", cn, Trans)
            Dim setLinkARCMD As New SqlCommand("UPDATE tblAccounts SET bitLinkAR = 1, bitIsLinkedAccount = 1 WHERE intGLNumber = @SQGLNumber", cn, Trans)
            Dim setLinkSalesDiscCMD As New SqlCommand("UPDATE tblAccounts SET bitLinkSalesDisc = 1, bitIsLinkedAccount = 1 WHERE intGLNumber = @SQGLNumber", cn, Trans)
            Dim setLinkAssCostsCMD As New SqlCommand("UPDATE tblAccounts SET bitLinkAssCosts = 1, bitIsLinkedAccount = 1 WHERE intGLNumber = @SQGLNumber", cn, Trans)
            Dim setLinkAdjWriteOffCMD As New SqlCommand("UPDATE tblAccounts SET bitLinkAdjWriteOff = 1, bitIsLinkedAccount = 1 WHERE intGLNumber = @SQGLNumber", cn, Trans)
            Dim setLinkDefBankCMD As New SqlCommand("UPDATE tblAccounts SET bitDefBank = 1, bitIsLinkedAccount = 1 WHERE intGLNumber = @SQGLNumber", cn, Trans)
            Dim setLinkPrePayCMD As New SqlCommand("UPDATE tblAccounts SET bitLinkPrePay = 1, bitIsLinkedAccount = 1 WHERE intGLNumber = @SQGLNumber", cn, Trans)
            Dim setLinkDepositCMD As New SqlCommand("UPDATE tblAccounts SET bitLinkDeposit = 1, bitIsLinkedAccount = 1 WHERE intGLNumber = @SQGLNumber", cn, Trans)
            Dim setLinkExchangeCMD As New SqlCommand("UPDATE tblAccounts SET bitlinkexc = 1, bitIsLinkedAccount = 1 WHERE intGLNumber = @SQGLNumber", cn, Trans)
            Dim setLinkGRVCMD As New SqlCommand("UPDATE tblAccounts SET bitLinkGRV = 1, bitIsLinkedAccount = 1 WHERE intGLNumber = @SQGLNumber", cn, Trans)
            Dim setLinkAddCostCMD As New SqlCommand("UPDATE tblAccounts SET bitLinkAddCost = 1, bitIsLinkedAccount = 1 WHERE intGLNumber = @SQGLNumber", cn, Trans)
            Dim setLinkDelAdviceCMD As New SqlCommand("UPDATE tblAccounts SET bitLinkDelAdvice = 1, bitIsLinkedAccount = 1 WHERE intGLNumber = @SQGLNumber", cn, Trans)
            Dim setLinkWIPCMD As New SqlCommand("UPDATE tblAccounts SET bitLinkWIP = 1, bitIsLinkedAccount = 1 WHERE intGLNumber = @SQGLNumber", cn, Trans)
            Dim setLinkManStandardCostCMD As New SqlCommand("UPDATE tblAccounts SET bitLinkManStandardCost = 1, bitIsLinkedAccount = 1 WHERE intGLNumber = @SQGLNumber", cn, Trans)

            If blnCurrentYear = False Then
                ' Replace is case-sensitive, so a command text is redirected only if it names the
                ' table exactly as tblAccounts. In the exchange command only the column name is
                ' lowercase, so its table name is still replaced.
                CleanLinkedAcctCMD.CommandText = CleanLinkedAcctCMD.CommandText.Replace("tblAccounts", "tblAccountsLY")
                setLinkREarningsCMD.CommandText = setLinkREarningsCMD.CommandText.Replace("tblAccounts", "tblAccountsLY")
                setLinkCEarningsCMD.CommandText = setLinkCEarningsCMD.CommandText.Replace("tblAccounts", "tblAccountsLY")
                setLinkAPCMD.CommandText = setLinkAPCMD.CommandText.Replace("tblAccounts", "tblAccountsLY")
                setLinkPurDiscCMD.CommandText = setLinkPurDiscCMD.CommandText.Replace("tblAccounts", "tblAccountsLY")
                setLinkARCMD.CommandText = setLinkARCMD.CommandText.Replace("tblAccounts", "tblAccountsLY")
                setLinkSalesDiscCMD.CommandText = setLinkSalesDiscCMD.CommandText.Replace("tblAccounts", "tblAccountsLY")
                setLinkAssCostsCMD.CommandText = setLinkAssCostsCMD.CommandText.Replace("tblAccounts", "tblAccountsLY")
                setLinkAdjWriteOffCMD.CommandText = setLinkAdjWriteOffCMD.CommandText.Replace("tblAccounts", "tblAccountsLY")
                setLinkDefBankCMD.CommandText = setLinkDefBankCMD.CommandText.Replace("tblAccounts", "tblAccountsLY")
                setLinkPrePayCMD.CommandText = setLinkPrePayCMD.CommandText.Replace("tblAccounts", "tblAccountsLY")
                setLinkDepositCMD.CommandText = setLinkDepositCMD.CommandText.Replace("tblAccounts", "tblAccountsLY")
                setLinkExchangeCMD.CommandText = setLinkExchangeCMD.CommandText.Replace("tblAccounts", "tblAccountsLY")
                setLinkGRVCMD.CommandText = setLinkGRVCMD.CommandText.Replace("tblAccounts", "tblAccountsLY")
                setLinkAddCostCMD.CommandText = setLinkAddCostCMD.CommandText.Replace("tblAccounts", "tblAccountsLY")
                setLinkDelAdviceCMD.CommandText = setLinkDelAdviceCMD.CommandText.Replace("tblAccounts", "tblAccountsLY")
                setLinkWIPCMD.CommandText = setLinkWIPCMD.CommandText.Replace("tblAccounts", "tblAccountsLY")
                setLinkManStandardCostCMD.CommandText = setLinkManStandardCostCMD.CommandText.Replace("tblAccounts", "tblAccountsLY")
            End If

            ' All updates run in the same transaction. When this call owns it, a failure in any
            ' later update also rolls back this clearing.
            CleanLinkedAcctCMD.ExecuteNonQuery()

            ' The parameter is typed NVarChar because the GL number is held as a string.
            setLinkREarningsCMD.Parameters.AddWithValue("@SQGLNumber", intLinkREarnings).SqlDbType = SqlDbType.NVarChar
            setLinkREarningsCMD.ExecuteNonQuery()

            setLinkCEarningsCMD.Parameters.AddWithValue("@SQGLNumber", intLinkCEarnings).SqlDbType = SqlDbType.NVarChar
            setLinkCEarningsCMD.ExecuteNonQuery()

            setLinkAPCMD.Parameters.AddWithValue("@SQGLNumber", intLinkAP).SqlDbType = SqlDbType.NVarChar
            setLinkAPCMD.ExecuteNonQuery()

            setLinkPurDiscCMD.Parameters.AddWithValue("@SQGLNumber", intLinkPurDisc).SqlDbType = SqlDbType.NVarChar
            setLinkPurDiscCMD.ExecuteNonQuery()

            setLinkARCMD.Parameters.AddWithValue("@SQGLNumber", intLinkAR).SqlDbType = SqlDbType.NVarChar
            setLinkARCMD.ExecuteNonQuery()

            setLinkSalesDiscCMD.Parameters.AddWithValue("@SQGLNumber", intLinkSalesDisc).SqlDbType = SqlDbType.NVarChar
            setLinkSalesDiscCMD.ExecuteNonQuery()

            setLinkAssCostsCMD.Parameters.AddWithValue("@SQGLNumber", intLinkAssCosts).SqlDbType = SqlDbType.NVarChar
            setLinkAssCostsCMD.ExecuteNonQuery()

            setLinkAdjWriteOffCMD.Parameters.AddWithValue("@SQGLNumber", intLinkAdjWriteOff).SqlDbType = SqlDbType.NVarChar
            setLinkAdjWriteOffCMD.ExecuteNonQuery()

            setLinkDefBankCMD.Parameters.AddWithValue("@SQGLNumber", intDefBank).SqlDbType = SqlDbType.NVarChar
            setLinkDefBankCMD.ExecuteNonQuery()

            setLinkPrePayCMD.Parameters.AddWithValue("@SQGLNumber", intLinkPrePay).SqlDbType = SqlDbType.NVarChar
            setLinkPrePayCMD.ExecuteNonQuery()

            setLinkDepositCMD.Parameters.AddWithValue("@SQGLNumber", intLinkDeposit).SqlDbType = SqlDbType.NVarChar
            setLinkDepositCMD.ExecuteNonQuery()

            setLinkExchangeCMD.Parameters.AddWithValue("@SQGLNumber", intLinkExchange).SqlDbType = SqlDbType.NVarChar
            setLinkExchangeCMD.ExecuteNonQuery()

            setLinkGRVCMD.Parameters.AddWithValue("@SQGLNumber", intLinkGRV).SqlDbType = SqlDbType.NVarChar
            setLinkGRVCMD.ExecuteNonQuery()

            setLinkAddCostCMD.Parameters.AddWithValue("@SQGLNumber", intLinkAddCost).SqlDbType = SqlDbType.NVarChar
            setLinkAddCostCMD.ExecuteNonQuery()

            ' With PL_DAFromSO False this value may be blank, and the update still runs with it.
            setLinkDelAdviceCMD.Parameters.AddWithValue("@SQGLNumber", intLinkDelAdvice).SqlDbType = SqlDbType.NVarChar
            setLinkDelAdviceCMD.ExecuteNonQuery()

            setLinkWIPCMD.Parameters.AddWithValue("@SQGLNumber", intLinkWIP).SqlDbType = SqlDbType.NVarChar
            setLinkWIPCMD.ExecuteNonQuery()

            setLinkManStandardCostCMD.Parameters.AddWithValue("@SQGLNumber", intLinkManStandardCost).SqlDbType = SqlDbType.NVarChar
            setLinkManStandardCostCMD.ExecuteNonQuery()


            ' A transaction supplied by the caller is left uncommitted, so the caller decides
            ' whether these updates are kept together with its own work.
            If blnBeganTransaction = True Then Trans.Commit()
        Catch Ex As Exception
            ' Only a transaction begun here is rolled back. Errors from the rollback are swallowed
            ' so the original exception is the one rethrown.
            If blnBeganTransaction = True Then
                Try
                    If Trans IsNot Nothing Then Trans.Rollback()
                Catch
                End Try
            End If

            Throw Ex
        Finally
            ' Clearing Trans lets a later save on the same instance begin a fresh transaction
            ' instead of reusing a finished one. A supplied transaction stays for further calls.
            If blnBeganTransaction = True Then Trans = Nothing
            Try
                ' Closes only a connection this call opened, and ignores any error while closing.
                If keepConnectionOpen = False AndAlso cn.State <> ConnectionState.Closed Then
                    cn.Close()
                End If
            Catch
            End Try
        End Try

    End Sub

End Class
End Namespace
