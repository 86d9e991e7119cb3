' Builds one general-ledger journal inside a caller's SQL transaction and posts it. The
' constructor loads the financial-year dates, checks tblCurrency and tblDepartments to decide
' whether foreign amounts and departments are allowed, and fixes the journal's currency and
' exchange rate. Lines arrive through AddEntry, either directly or from the reversal loaders,
' which read an earlier journal and add each line with debit and credit swapped. AddEntry
' validates and rounds each line, and the private collection may merge lines for the same account
' and department. uCommit checks the debit-credit balance, picks the current or previous year's
' tables from the date, writes the lines under a new journal number, moves account balances and
' the current-earnings account, and can check the whole ledger; an object commits only once.
Imports System.Math
Imports System.Data.SqlClient
Imports System.Data.Odbc
Imports System.Text.RegularExpressions
Imports NorreLio.Obberen.Common.Settings
Imports NorreLio.QuataRoController.clGLEntry

Namespace Global.NorreLio.QuataRoController

Class clGLEntry

    ''' <summary>
    ''' The caller's open transaction. Every command here is enlisted in it, so nothing posted is
    ''' final until the caller commits it.
    ''' </summary>
    Private Trans As SqlTransaction

    ''' <summary>
    ''' Lines collected so far. Created in the constructor, filled by AddEntry and the reversal
    ''' loaders, and read by uCommit.
    ''' </summary>
    Private oJournalEntries As cJournalEntries
    ''' <summary>
    ''' Becomes True only after uCommit finishes all its writes. It blocks a second commit and
    ''' guards reading the journal number.
    ''' </summary>
    Private blnCommitted As Boolean
    ''' <summary>
    ''' Assigned in uCommit as the highest journal number in either year's table plus one; it stays
    ''' 0 until then.
    ''' </summary>
    Private m_JournalNumber As Long = 0
    ''' <summary>
    ''' Date written to every line. It also chooses the year tables in uCommit and is the default
    ''' lookup date for LoadReversalEntryIntoObject.
    ''' </summary>
    Private TransDate As Date
    ''' <summary>
    ''' Journal-wide currency and rate. At commit, a line with no currency of its own, or with a
    ''' zero rate, is written with these.
    ''' </summary>
    Private m_CurrencyCode As String = ""
    Private m_ExchangeRate As Decimal = 1

    ''' <summary>
    ''' Fallbacks for uCommit: Source is used for lines whose own source is empty, and Comment for
    ''' lines whose comment is Nothing.
    ''' </summary>
    Friend Source As String
    Friend Comment As String
    ''' <summary>
    ''' CallingModule, EntryType and PayType are written as integers into intModule, intEntryType
    ''' and intPayType on every line of the journal.
    ''' </summary>
    Friend CallingModule As JournalModule
    Friend EntryType As JournalEntryType
    Friend CustVendGenInvID As String
    Friend PayType As JournalEntryPayType
    Friend BankReconType As BankReconTransModuleTypes
    Friend BankReconTransType As BankReconTransTransactionTypes
    ''' <summary>
    ''' Holds the last non-null department read by any reversal loader, as a boxed Integer. It stays
    ''' 0 if no line read had a department.
    ''' </summary>
    Friend ReversingEntryDepartment As Object = 0

    ''' <summary>
    ''' Replaced in the constructor by the connection passed in, which every command in the class
    ''' then uses with Trans.
    ''' </summary>
    Private cn As SqlConnection = New SqlConnection
    ''' <summary>
    ''' Set in the constructor. Foreign amounts are accepted by AddEntry only when tblCurrency has
    ''' at least one non-home row.
    ''' </summary>
    Private PL_MulticurrencyEnabled As Boolean = False
    ''' <summary>
    ''' Set in the constructor from whether tblDepartments has any rows. When False, AddEntry forces
    ''' every department to 0.
    ''' </summary>
    Private PL_DepartmentsEnabled As Boolean = False
    ''' <summary>
    ''' Home code read from tblCurrency, or taken from the constructor's argument when no home row
    ''' exists. AddEntry compares the journal currency against it.
    ''' </summary>
    Private PL_HomeCurrencyCode As String = String.Empty

    ''' <summary>
    ''' Built with the transaction date on the same connection and transaction. uCommit reads its
    ''' CurrentEarnings account number.
    ''' </summary>
    Friend LinkedAccounts As clLinkedAccounts

    ''' <summary>
    ''' Ordered list of journal lines backed by CollectionBase's ArrayList. With consolidation on, a
    ''' line for an account and department already present is merged into the existing line instead
    ''' of appended.
    ''' </summary>
    Private Class cJournalEntries
        Inherits CollectionBase
        ''' <summary>
        ''' Kept from the constructor argument. It affects merging only in the user-specified
        ''' consolidation mode.
        ''' </summary>
        Private mi_JETypeForConsolidation As Boolean

        ''' <summary>
        ''' True lets Add merge lines and lets Entry and Remove run. Both of those throw
        ''' InvalidOperationException when it is False.
        ''' </summary>
        Private blnConsolidateEntry As Boolean

        ''' <summary>
        ''' Returns the underlying ArrayList itself, so changes made through it change the journal's
        ''' lines directly.
        ''' </summary>
        Public ReadOnly Property ListOf() As ArrayList
            Get
                Return Me.InnerList
            End Get
        End Property

        ''' <summary>
        ''' Reads the shared consolidation mode. AccountingSoftware turns merging off,
        ''' NoConsolidation turns it on, and UserSpecified merges when the flag is False. Any other
        ''' value throws ArgumentException, so the object cannot be built.
        ''' </summary>
        Public Sub New(iJETypeForConsolidation As Boolean)
            mi_JETypeForConsolidation = iJETypeForConsolidation


            Select Case mSysVariables.PL_JournalConsolidation
                Case mEnums.PL_LedgerConsolidationMode.PL_LedgerConsolidation_AccountingSoftware
                    blnConsolidateEntry = False
                Case mEnums.PL_LedgerConsolidationMode.PL_LedgerConsolidation_NoConsolidation
                    blnConsolidateEntry = True
                Case mEnums.PL_LedgerConsolidationMode.PL_LedgerConsolidation_UserSpecified
                    blnConsolidateEntry = Not mi_JETypeForConsolidation
                Case Else
                    Throw New ArgumentException("Unknown consolidation parameter passed to Journal Entry Object")
            End Select
        End Sub

        ''' <summary>
        ''' Merges into a matching line only when consolidation is on; otherwise, or when no merge
        ''' case applies, it appends a new line. Example with an existing debit of 100 home and 10
        ''' foreign: a debit of 20/2 gives 120/12, a credit of 30/3 leaves a debit of 70/7, a credit
        ''' of 150/15 turns it into a credit of 50/5, and a credit of 100/10 removes it. A merged
        ''' line keeps its first comment, source, currency and rate.
        ''' </summary>
        Friend Sub Add(GLNumber As String, Amount As Decimal, IsCredit As Boolean, Comment As String, Department As Integer, ForeignAmount As Decimal, Source As String, Optional Currency As String = "", Optional Exchange As Decimal = 0)

            If Me.Contains(GLNumber, Department) And blnConsolidateEntry = True Then
                If Me.Entry(GLNumber, Department).AmountIsCredit = IsCredit Then
                    Me.Entry(GLNumber, Department).AmountHome += Amount
                    Me.Entry(GLNumber, Department).AmountForeign += ForeignAmount
                    Exit Sub
                Else
                    ' Opposite side: the larger home amount wins only if the foreign amounts point
                    ' the same way. A credit of 30 home with 20 foreign against a debit of 100/10
                    ' fails the foreign test and is appended as a separate line.
                    If Me.Entry(GLNumber, Department).AmountHome > Amount Then
                        If Me.Entry(GLNumber, Department).AmountForeign >= ForeignAmount Then
                            Me.Entry(GLNumber, Department).AmountHome -= Amount
                            Me.Entry(GLNumber, Department).AmountForeign -= ForeignAmount
                            Exit Sub
                        End If
                    ElseIf Me.Entry(GLNumber, Department).AmountHome < Amount Then
                        If Me.Entry(GLNumber, Department).AmountForeign <= ForeignAmount Then
                            Me.Entry(GLNumber, Department).AmountIsCredit = IsCredit
                            Me.Entry(GLNumber, Department).AmountHome = Amount - Me.Entry(GLNumber, Department).AmountHome
                            Me.Entry(GLNumber, Department).AmountForeign = ForeignAmount - Me.Entry(GLNumber, Department).AmountForeign
                            Exit Sub
                        End If
                    Else
                        ' Equal home amounts cancel only when the foreign amounts are equal too;
                        ' otherwise the new line is appended beside the old one.
                        If Me.Entry(GLNumber, Department).AmountForeign = ForeignAmount Then
                            Me.Entry(GLNumber, Department).AmountHome = 0
                            Me.Entry(GLNumber, Department).AmountForeign = 0
                            Me.Remove(GLNumber, Department)
                            Exit Sub
                        End If
                    End If
                End If
            End If

            ' The new line keeps the caller's per-line currency and rate. An empty currency or a
            ' zero rate means the journal's own are written at commit.
            Dim cTemp As New cJournalEntry
            cTemp.GLNumber = GLNumber
            cTemp.Department = Department
            cTemp.AmountHome = Amount
            cTemp.AmountForeign = ForeignAmount
            cTemp.CurrencyCode = Currency
            cTemp.ExchangeRate = Exchange
            cTemp.AmountIsCredit = IsCredit
            cTemp.Comment = Comment
            cTemp.Source = Source
            Me.InnerList.Add(cTemp)

        End Sub

        ''' <summary>
        ''' Linear search on account text and department that returns the first match, or Nothing.
        ''' Account numbers compare as strings, so "4000" and "04000" are treated as different
        ''' lines.
        ''' </summary>
        Friend ReadOnly Property Entry(ByVal GLNumber As String, ByVal Department As Integer) As cJournalEntry
            Get
                If blnConsolidateEntry = False Then Throw New InvalidOperationException("Non-Consolidated Entry cannot access consolidated methods.")

                Dim tmp As cJournalEntry

                For Tel As Integer = 0 To Me.InnerList.Count - 1
                    tmp = Me.InnerList.Item(Tel)
                    If tmp.GLNumber = GLNumber And tmp.Department = Department Then
                        Return tmp
                    End If
                Next
                Return Nothing
            End Get
        End Property

        ''' <summary>
        ''' Scans from the end and removes the first match found. With merging on, there is at most
        ''' one line per account and department.
        ''' </summary>
        Private Sub Remove(ByVal GLNumber As String, ByVal Department As Integer)
            If blnConsolidateEntry = False Then Throw New InvalidOperationException("Non-Consolidated Entry cannot access consolidated methods.")

            Dim tmp As cJournalEntry

            For Tel As Integer = Me.InnerList.Count - 1 To 0 Step -1
                tmp = Me.InnerList.Item(Tel)
                If tmp.GLNumber = GLNumber And tmp.Department = Department Then
                    Me.InnerList.Remove(tmp)
                    Exit Sub
                End If
            Next
        End Sub

        ''' <summary>
        ''' Uses the same match rule as Entry but has no consolidation guard, so Add can call it in
        ''' either mode.
        ''' </summary>
        Private Function Contains(ByVal GLNumber As String, ByVal Department As Integer) As Boolean
            Dim tmp As cJournalEntry

            For Tel As Integer = 0 To Me.InnerList.Count - 1
                tmp = Me.InnerList.Item(Tel)
                If tmp.GLNumber = GLNumber And tmp.Department = Department Then
                    Return True
                End If
            Next
            Return False
        End Function

    End Class

    ''' <summary>
    ''' One journal line. Home and foreign amounts are held as non-negative values with a side flag.
    ''' uCommit fills m_AccType from the account table before the effective-amount functions are
    ''' used.
    ''' </summary>
    Private Class cJournalEntry
        Friend GLNumber As String
        Friend Department As Integer

        Friend AmountHome As Decimal
        Friend AmountForeign As Decimal

        Friend CurrencyCode As String
        Friend ExchangeRate As Decimal

        Friend AmountIsCredit As Boolean
        Friend Comment As String
        Friend m_AccType As mEnums.PL_AccountType

        Private i_GroupCode As mEnums.PL_GroupCode
        ''' <summary>
        ''' The setter accepts only the account-detail and account-total codes and throws
        ''' ArgumentException for any other group code.
        ''' </summary>
        Friend Property m_GroupCode() As mEnums.PL_GroupCode
            Get
                Return i_GroupCode
            End Get
            Set(ByVal value As mEnums.PL_GroupCode)
                Select Case value
                    Case mEnums.PL_GroupCode.PL_GroupCode_AccountDetails, mEnums.PL_GroupCode.PL_GroupCode_AccTOTAL
                        i_GroupCode = value
                    Case Else
                        Throw New ArgumentException("Can't Post GL Entries to Non-Account Group Types (Group Header, Group Total, Subtotal)", "Group Code")
                End Select
            End Set
        End Property
        Friend m_IsRecon As Boolean
        Friend m_DoForeignBalanceInAccount As Boolean = False
        Friend m_AccountCurrencyType As String
        Friend Source As String


        ''' <summary>
        ''' Gives the line's contribution to current earnings. Revenue lines add their effective
        ''' amount, expense lines subtract theirs, and all others add nothing. A 200 credit to
        ''' revenue gives +200; a 200 debit to expense gives -200.
        ''' </summary>
        Friend Function m_CurrentEarningsEffectiveAmount() As Decimal

            Select Case m_AccType
                Case mEnums.PL_AccountType.PL_AccType_Revenue
                    Return m_EffectiveAmount()
                Case mEnums.PL_AccountType.PL_AccType_Expense
                    Return m_EffectiveAmount() * -1
                Case Else
                    Return 0
            End Select

        End Function

        ''' <summary>
        ''' Asset and expense accounts are treated as debit-type; every other account type counts as
        ''' credit-type.
        ''' </summary>
        Friend Function m_AccountIsCreditType() As Boolean

            Select Case m_AccType
                Case mEnums.PL_AccountType.PL_AccType_Asset, mEnums.PL_AccountType.PL_AccType_Expense
                    Return False
                Case Else
                    Return True
            End Select

        End Function

        ''' <summary>
        ''' Signed change to the account's balance, positive when the line falls on the account's
        ''' normal side. A 50 debit to an asset gives +50; a 50 debit to a credit-type account gives
        ''' -50.
        ''' </summary>
        Friend Function m_EffectiveAmount() As Decimal

            If m_AccountIsCreditType() = True Then
                If AmountIsCredit = True Then
                    Return AmountHome
                Else
                    Return AmountHome * -1
                End If
            Else
                If AmountIsCredit = True Then
                    Return AmountHome * -1
                Else
                    Return AmountHome
                End If
            End If

        End Function

        ''' <summary>
        ''' Applies the same sign rule as m_EffectiveAmount to the foreign amount.
        ''' </summary>
        Friend Function m_EffectiveAmountForeign() As Decimal

            If m_AccountIsCreditType() = True Then
                If AmountIsCredit = True Then
                    Return AmountForeign
                Else
                    Return AmountForeign * -1
                End If
            Else
                If AmountIsCredit = True Then
                    Return AmountForeign * -1
                Else
                    Return AmountForeign
                End If
            End If

        End Function

    End Class

    ''' <summary>
    ''' Values are stored as integers in intModule on journal rows, so existing members must keep
    ''' their numbers.
    ''' </summary>
    Friend Enum JournalModule As Integer
        aecjm_GeneralJournal = 0
        aecjm_VendorsAndPurchases = 1
        aecjm_CustomersAndSales = 2
        aecjm_InventoryAndServices = 3
        aecjm_BankReconciliation = 4
    End Enum

    ''' <summary>
    ''' Stored in intEntryType. aecjet_ReceiptPaymentJournal is 8, and no member has the value 7.
    ''' </summary>
    Friend Enum JournalEntryType As Integer
        aecjet_General = 0
        aecjet_SalesInvoices = 1
        aecjet_PurchaseInvoices = 2
        aecjet_InventoryAdjustments = 3
        aecjet_BankReconEntries = 4
        aecjet_Receipts = 5
        aecjet_Payments = 6
        aecjet_ReceiptPaymentJournal = 8
    End Enum

    ''' <summary>
    ''' Stored in intPayType on every line uCommit writes.
    ''' </summary>
    Friend Enum JournalEntryPayType As Integer
        Unclassifed = 0
        InvoicePayment = 1
        MiscBillPayment = 2
        CreditCardPayment = 3
    End Enum

    Friend Enum BankReconTransModuleTypes As Integer
        General = 0
        Vendor = 1
        Customer = 2
        Inventory = 3
    End Enum

    Friend Enum BankReconJETypes As Integer
        Income = 0
        Expense = 1
        Adjustment = 2
        SetupAdjustment = 3
    End Enum

    Friend Enum BankReconTransTransactionTypes As Integer
        Misc = 0
        Purchases = 1
        Sales = 2
        Payroll = 3
        Transfers = 4
        Payments = 5
        Receipts = 6
        Adjustments = 7
    End Enum

    ''' <summary>
    ''' Setting this replaces the constructor's currency choice. uCommit reads the value at commit
    ''' time for lines without their own currency.
    ''' </summary>
    Friend Property CurrencyCode() As String
        Get
            Return m_CurrencyCode
        End Get
        Set(ByVal value As String)
            m_CurrencyCode = value
        End Set
    End Property

    ''' <summary>
    ''' Exposed as a String and converted to and from the Decimal field by implicit conversion, so a
    ''' non-numeric value throws when set.
    ''' </summary>
    Friend Property ExchangeRate() As String
        Get
            Return m_ExchangeRate
        End Get
        Set(ByVal value As String)
            m_ExchangeRate = value
        End Set
    End Property

    ''' <summary>
    ''' Trans and cn must be assigned first, because CheckFinancialYears and every query below run
    ''' on them. Throws ArgumentException if the year dates cannot be read or if the exchange rate
    ''' is zero or negative.
    ''' </summary>
    Friend Sub New(ByRef ACTIVETRNS As SqlTransaction, TransactionDate As Date, CurrencyCode As String, ExchangeRate As Decimal, JETypeForConsolidation As Boolean, Optional connection As SqlConnection = Nothing)

        'Create a journal entry at the date specified.

        Trans = ACTIVETRNS
        cn = connection

        ' A False result means that reading tblCompany raised an error.
        If CheckFinancialYears() = False Then
            Throw New ArgumentException("Current and Previous Financial Years could not be retrieved. Please close Obberen Accounting completely and go back in again.")
        End If

        oJournalEntries = New cJournalEntries(JETypeForConsolidation)
        blnCommitted = False
        ' Built before the currency checks, on the same connection and transaction, with the
        ' journal's date.
        LinkedAccounts = New clLinkedAccounts(TransactionDate, ACTIVETRNS, cn, False, False)
        TransDate = TransactionDate

        'Here, we must set whether we are allowing Further Currencies.

        Dim intCntRecs As Integer
        ' Any non-home currency row enables multicurrency for this journal.
        Dim cmdTest As New SqlCommand("SELECT COUNT(strCurrency) FROM tblCurrency WHERE bitHome = 0", cn, Trans)
        intCntRecs = CInt(cmdTest.ExecuteScalar)


        If intCntRecs > 0 Then
            PL_MulticurrencyEnabled = True
        Else
            PL_MulticurrencyEnabled = False
        End If

        ' The home code comes from tblCurrency, or from the caller when no home row exists. After
        ' the next lines, an empty code takes the home code, and any other code is kept.
        Dim cmdHome As New SqlCommand("SELECT TOP 1 strCurrency FROM tblCurrency WHERE bitHome = 1", cn, Trans)
        Dim objHome As Object = cmdHome.ExecuteScalar
        If objHome IsNot Nothing AndAlso objHome IsNot DBNull.Value Then
            PL_HomeCurrencyCode = CStr(objHome)
        Else
            PL_HomeCurrencyCode = CurrencyCode
        End If

        If PL_MulticurrencyEnabled = False Then
            m_CurrencyCode = PL_HomeCurrencyCode
        End If

        If Len(CurrencyCode) = 0 Then
            m_CurrencyCode = PL_HomeCurrencyCode
        Else
            m_CurrencyCode = CurrencyCode
        End If

        ' This check runs before the multicurrency test, so a rate of 0 throws even when the rate
        ' would be forced to 1.
        If ExchangeRate <= 0 Then
            Throw New ArgumentException("Journal Entry Exchange Rate cannot be negative or zero")
        End If

        ' Without foreign currencies the rate is always 1. Otherwise it is rounded to 6 decimals,
        ' so 1.23456789 becomes 1.234568.
        If PL_MulticurrencyEnabled = False Then
            m_ExchangeRate = 1
        Else
            m_ExchangeRate = Decimal.Round(ExchangeRate, 6)
        End If

        'Here, we must set whether we are allowing Departments.
        cmdTest = New SqlCommand("SELECT COUNT(intDept) FROM tblDepartments", cn, Trans)
        ' Any department row enables department validation in AddEntry.
        intCntRecs = CInt(cmdTest.ExecuteScalar)

        If intCntRecs > 0 Then
            PL_DepartmentsEnabled = True
        Else
            PL_DepartmentsEnabled = False
        End If

    End Sub

    ''' <summary>
    ''' Validates one line and passes it to the collection. A blank account with a zero amount is
    ''' ignored silently; a blank account with a non-zero amount throws. Currency and Exchange are
    ''' per-line overrides, while ForeignBank and Journal only relax the foreign-amount check.
    ''' </summary>
    Friend Sub AddEntry(GLNumber As String,
                    HomeAmount As Decimal,
                    AmountIsCredit As Boolean,
                    Comment As String,
                    Department As Integer,
                    Optional ForeignAmount As Decimal = 0,
                    Optional Source As String = "",
                    Optional ForeignBank As Boolean = False,
                    Optional Currency As String = "",
                    Optional Exchange As Decimal = 0,
                    Optional Journal As Boolean = False)
        'Non-zero amounts need to be present.
        If String.IsNullOrWhiteSpace(GLNumber) = True And HomeAmount <> 0 Then
            Throw New AccountNotFoundException("Journal Account Number not provided")
        Else
            If Not (String.IsNullOrWhiteSpace(GLNumber) = True And HomeAmount = 0) Then
                ' Amounts are always positive. The side comes only from AmountIsCredit.
                If HomeAmount < 0 Then
                    Throw New ArgumentException("Journal Entry Amount (Home Currency) cannot be negative")
                End If

                'Round the Amount to 2 dp.
                Dim SQFltHomeTransAmt As Decimal = Decimal.Round(HomeAmount, 2)

                Dim intDept As Integer
                ' Departments are forced to 0 when the company has none. Otherwise 0, or a value
                ' from 1000 to 9999, is accepted, so 500 or 10000 throws.
                intDept = Department

                'Validate department
                If PL_DepartmentsEnabled = False Then
                    intDept = 0
                ElseIf intDept <> 0 And intDept < 1000 Then
                    Throw New ArgumentException("Journal Entry Department Number is Invalid")
                ElseIf intDept > 9999 Then
                    Throw New ArgumentException("Journal Entry Department Number is Invalid")
                End If

                If ForeignAmount < 0 Then
                    Throw New ArgumentException("Journal Entry Amount (Foreign Currency) cannot be negative")
                End If

                'If the foreign amount has a value or set then validation will be done
                If ForeignAmount > 0 Then
                    ' A positive foreign amount needs multicurrency. When the journal currency
                    ' matches home (case-insensitive), it is still allowed for a comment of
                    ' exactly "Bank Transfer", or when ForeignBank or Journal is True.
                    If PL_MulticurrencyEnabled = False Then
                        Throw New ArgumentException("Journal Entry Multicurrency is disabled but foreign currency amount was passed")
                    Else
                        If StrComp(m_CurrencyCode, PL_HomeCurrencyCode, vbTextCompare) = 0 And Comment <> "Bank Transfer" And ForeignBank = False And Journal = False Then
                            Throw New ArgumentException("Journal Entry foreign currency amount was passed with home currency type")
                        End If
                    End If
                End If

                'Round the Amount to 2 dp.
                Dim SQFltForeignTransAmt As Decimal = Decimal.Round(ForeignAmount, 2)

                ' Both amounts were rounded with Decimal.Round's default half-to-even rule before
                ' this call, so 10.125 becomes 10.12 and 10.135 becomes 10.14; merging then works
                ' on the rounded values.
                oJournalEntries.Add(GLNumber, SQFltHomeTransAmt, AmountIsCredit, Comment, intDept, SQFltForeignTransAmt, Source, Currency, Exchange)

            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns True if any held line has a non-zero home or foreign amount.
    ''' </summary>
    Private Function HasEntries() As Boolean

        Dim aEntry As cJournalEntry
        For Each aEntry In Me.oJournalEntries
            If aEntry.AmountHome <> 0 Or aEntry.AmountForeign <> 0 Then
                Return True
            End If
        Next
        Return False

    End Function


    ''' <summary>
    ''' Sums each line's current-earnings contribution. It depends on m_AccType, so the total is
    ''' right only after uCommit's posting loop has set the type for each written line.
    ''' </summary>
    Private Function ReturnEffectiveCurrEarnAmount() As Decimal

        Dim aEntry As cJournalEntry
        Dim dAmt As Decimal

        For Each aEntry In Me.oJournalEntries
            dAmt += aEntry.m_CurrentEarningsEffectiveAmount()
        Next

        Return dAmt

    End Function

    ''' <summary>
    ''' Posts the lines held to the ledger of the transaction date's year: every line with an amount
    ''' goes to tblJournalEnt (tblJournalEntLY for last year) under a new journal number, each
    ''' account's balance moves by the line's effective amount, and the current-earnings account
    ''' takes the revenue and expense total. With blnIgnoreUnbalanced False the debits must equal the
    ''' credits; with blnIgnoreLedgerCheck False the ledger must still balance afterwards.
    ''' </summary>
    Friend Sub uCommit(ByVal blnIgnoreUnbalanced As Boolean, ByVal blnIgnoreLedgerCheck As Boolean)

        ' A second call would post the same lines again under a new journal number.
        If blnCommitted Then
            Throw New InvalidOperationException("Journal Entry has already been committed.")
        End If

        ' Compares home amounts after rounding and merging. Foreign amounts are not checked for
        ' balance.
        Dim decDebits As Decimal = 0
        Dim decCredits As Decimal = 0
        For Each aEntry As cJournalEntry In Me.oJournalEntries
            If aEntry.AmountIsCredit Then decCredits += aEntry.AmountHome Else decDebits += aEntry.AmountHome
        Next
        If Not blnIgnoreUnbalanced And decDebits <> decCredits Then
            Throw New AccountsUnbalancedException("Journal Entry is unbalanced. Debits: " & decDebits & " Credits: " & decCredits)
        End If

        ' The date picks the year, as in LoadReversalEntryIntoObject.
        Dim blnCurrentYear As Boolean
        If TransDate < mSysVariables.dteEarliestAllowed Then
            Throw New DateOutOfRangeException("Transaction date is in a closed or historical period.")
        ElseIf TransDate >= mSysVariables.dteCurrentYearBegan Then
            blnCurrentYear = True
        ElseIf TransDate >= mSysVariables.dteLYStarted And CheckLastYearExists() Then
            blnCurrentYear = False
        Else
            Throw New DateOutOfRangeException("Transaction date is out of range (Current Year / Previous Year).")
        End If
        ' Table names come only from these fixed pairs, which are what get concatenated into the
        ' SQL below.
        Dim strJournalTable As String = If(blnCurrentYear, "tblJournalEnt", "tblJournalEntLY")
        Dim strAccountTable As String = If(blnCurrentYear, "tblAccounts", "tblAccountsLY")

        ' Journal numbers are shared across both years' tables: the highest in either, plus one,
        ' or 1 when both tables are empty.
        Dim cmdNext As New SqlCommand("SELECT ISNULL(MAX(lngJourID),0) + 1 FROM (SELECT lngJourID FROM tblJournalEnt UNION ALL SELECT lngJourID FROM tblJournalEntLY) AS J", cn, Trans)
        m_JournalNumber = CLng(cmdNext.ExecuteScalar)

        ' Reused for each line, with only the account parameter changing. An account number that
        ' is not numeric fails in CInt before any query runs.
        Dim cmdAccType As New SqlCommand("SELECT intAccType FROM " & strAccountTable & " WHERE intGLNumber = @SQGLNumber", cn, Trans)
        cmdAccType.Parameters.Add("@SQGLNumber", SqlDbType.Int)
        Dim cmdInsert As New SqlCommand("INSERT INTO " & strJournalTable & " (lngJourID, intLineNum, dteJournalDate, intGLNumber, decDebits, decCredits, intDept, decDebitsF, decCreditsF, strCurrency, decExchange, strComment, strSource, intModule, intEntryType, intPayType) " &
                                        "VALUES (@SQJourID, @SQLineNum, @SQDate, @SQGLNumber, @SQDebits, @SQCredits, @SQDept, @SQDebitsF, @SQCreditsF, @SQCurrency, @SQExchange, @SQComment, @SQSource, @SQModule, @SQEntryType, @SQPayType)", cn, Trans)
        Dim cmdBalance As New SqlCommand("UPDATE " & strAccountTable & " SET decBalance = decBalance + @SQAmount WHERE intGLNumber = @SQGLNumber", cn, Trans)

        ' Lines are numbered from 1 in list order, counting only the lines that are written.
        Dim intLineNum As Integer = 0
        For Each aEntry As cJournalEntry In Me.oJournalEntries
            ' All-zero lines, such as one added with a zero amount, are neither written nor given
            ' a line number.
            If aEntry.AmountHome = 0 And aEntry.AmountForeign = 0 Then Continue For

            cmdAccType.Parameters("@SQGLNumber").Value = CInt(aEntry.GLNumber)
            Dim objAccType As Object = cmdAccType.ExecuteScalar
            ' An account not found throws, and earlier lines of this journal remain written inside
            ' the transaction.
            If objAccType Is Nothing OrElse objAccType Is DBNull.Value Then
                Throw New AccountNotFoundException("General Ledger Account Not Found: " & aEntry.GLNumber)
            End If
            ' The type set here drives m_EffectiveAmount below and the earnings total after the
            ' loop.
            aEntry.m_AccType = CType(CInt(objAccType), mEnums.PL_AccountType)

            intLineNum += 1
            cmdInsert.Parameters.Clear()
            cmdInsert.Parameters.AddWithValue("@SQJourID", m_JournalNumber)
            cmdInsert.Parameters.AddWithValue("@SQLineNum", intLineNum)
            cmdInsert.Parameters.AddWithValue("@SQDate", TransDate)
            cmdInsert.Parameters.AddWithValue("@SQGLNumber", CInt(aEntry.GLNumber))
            ' Each row fills only its own side: the debit columns for a debit, the credit columns
            ' for a credit, and zero on the other side.
            cmdInsert.Parameters.AddWithValue("@SQDebits", If(aEntry.AmountIsCredit, 0D, aEntry.AmountHome))
            cmdInsert.Parameters.AddWithValue("@SQCredits", If(aEntry.AmountIsCredit, aEntry.AmountHome, 0D))
            cmdInsert.Parameters.AddWithValue("@SQDept", aEntry.Department)
            cmdInsert.Parameters.AddWithValue("@SQDebitsF", If(aEntry.AmountIsCredit, 0D, aEntry.AmountForeign))
            cmdInsert.Parameters.AddWithValue("@SQCreditsF", If(aEntry.AmountIsCredit, aEntry.AmountForeign, 0D))
            ' A line's own currency and rate win; an empty currency or a zero rate falls back to
            ' the journal's values.
            cmdInsert.Parameters.AddWithValue("@SQCurrency", If(String.IsNullOrEmpty(aEntry.CurrencyCode), m_CurrencyCode, aEntry.CurrencyCode))
            cmdInsert.Parameters.AddWithValue("@SQExchange", If(aEntry.ExchangeRate = 0, m_ExchangeRate, aEntry.ExchangeRate))
            ' A line comment that is Nothing falls back to the object's Comment, then to an empty
            ' string. An empty line comment is kept as it is.
            cmdInsert.Parameters.AddWithValue("@SQComment", If(aEntry.Comment, If(Comment, "")))
            cmdInsert.Parameters.AddWithValue("@SQSource", If(String.IsNullOrEmpty(aEntry.Source), If(Source, ""), aEntry.Source))
            cmdInsert.Parameters.AddWithValue("@SQModule", CInt(CallingModule))
            cmdInsert.Parameters.AddWithValue("@SQEntryType", CInt(EntryType))
            cmdInsert.Parameters.AddWithValue("@SQPayType", CInt(PayType))
            cmdInsert.ExecuteNonQuery()

            cmdBalance.Parameters.Clear()
            ' Example: a 200 debit to an expense account adds 200 to its balance, and a 200 debit
            ' to a credit-type account subtracts 200.
            cmdBalance.Parameters.AddWithValue("@SQAmount", aEntry.m_EffectiveAmount())
            cmdBalance.Parameters.AddWithValue("@SQGLNumber", CInt(aEntry.GLNumber))
            cmdBalance.ExecuteNonQuery()
        Next

        ' Revenue and expense lines also move the current-earnings account.
        Dim decEarnings As Decimal = ReturnEffectiveCurrEarnAmount()
        ' This must follow the loop that sets each line's account type. Example: a revenue credit
        ' of 500 and an expense debit of 300 add 200 to the current-earnings account.
        If decEarnings <> 0 Then
            cmdBalance.Parameters.Clear()
            cmdBalance.Parameters.AddWithValue("@SQAmount", decEarnings)
            cmdBalance.Parameters.AddWithValue("@SQGLNumber", CInt(LinkedAccounts.CurrentEarnings))
            cmdBalance.ExecuteNonQuery()
        End If

        ' Checks the whole year's ledger, not just this journal, so an imbalance already present
        ' also throws here.
        If Not blnIgnoreLedgerCheck Then
            If blnCurrentYear Then uCheckGLBalanced() Else uCheckGLBalancedLastYear()
        End If

        ' Set last, so any exception above leaves the object uncommitted; undoing the writes is
        ' left to the caller's transaction.
        blnCommitted = True

    End Sub

    ''' <summary>
    ''' Readable only after uCommit has succeeded, because the number is assigned there.
    ''' </summary>
    Friend ReadOnly Property RETURNTransJournalNumber() As Long

        Get
            If blnCommitted = False Then
                Throw New InvalidOperationException("Invalid attempt to read Journal Number when transaction has not been committed.")
            End If
            Return m_JournalNumber
        End Get

    End Property

    ''' <summary>
    ''' Reads an earlier journal's lines and adds each through AddEntry with debit and credit
    ''' swapped, keeping the same home and foreign amounts and the original line's currency and
    ''' rate, with the comment "Correcting J" plus the number. Nothing is posted until uCommit,
    ''' which uses this object's own date.
    ''' </summary>
    Friend Sub LoadReversalEntryIntoObject(JournalNumber As Long, NoInventory As Boolean, Optional UseSpecificDateForLookup As Boolean = False, Optional ReversalDateToUse As Date = Nothing, Optional ForeignBank As Boolean = False, Optional blnJournal As Boolean = False, Optional blnAdjustPIGRVAccrualProcess As Boolean = False)
        'This will import a journal entry into the current object to be reversed.

        Dim AdjRevTranDate As Date
        ' The lookup date only picks which year's table is read; it does not change the date the
        ' reversal is posted under.
        If UseSpecificDateForLookup = False Then
            AdjRevTranDate = TransDate
        Else
            AdjRevTranDate = ReversalDateToUse
        End If

        ' Dates before the earliest allowed date throw; the year start dates then pick the table
        ' to read.
        If AdjRevTranDate < mSysVariables.dteEarliestAllowed Then
            Throw New InvalidUserOperationException("This transaction occurred in a closed or historical period and therefore cannot be reversed.")
        End If

        Dim blnCurrentYear As Boolean

        If AdjRevTranDate >= mSysVariables.dteCurrentYearBegan Then
            blnCurrentYear = True
        ElseIf AdjRevTranDate >= mSysVariables.dteLYStarted Then
            blnCurrentYear = False
        Else
            Throw New InvalidUserOperationException("Cannot adjust transactions that took place in historical periods.")

        End If

        Dim cmdLookup As New SqlCommand
        cmdLookup.Connection = cn
        cmdLookup.Transaction = Trans


        ' With NoInventory False, or with the GRV-accrual flag set, every line is read. Otherwise,
        ' lines posted to any account named in tblAccountSets' asset, revenue, COGS or variance
        ' columns are left out.
        If NoInventory = False Then
            If blnCurrentYear = True Then
                cmdLookup.CommandText = "SELECT intGLNumber, decDebits, decCredits, intDept, decDebitsF, decCreditsF, strCurrency, decExchange " & _
                                        "FROM tblJournalEnt WHERE (lngJourID = @SQJourID) ORDER BY intLineNum"
            Else
                cmdLookup.CommandText = "SELECT intGLNumber, decDebits, decCredits, intDept, decDebitsF, decCreditsF, strCurrency, decExchange " & _
                                        "FROM tblJournalEntLY WHERE (lngJourID = @SQJourID) ORDER BY intLineNum"
            End If
        Else
            If blnAdjustPIGRVAccrualProcess = True Then
                If blnCurrentYear = True Then
                    cmdLookup.CommandText = "SELECT intGLNumber, decDebits, decCredits, intDept, decDebitsF, decCreditsF, strCurrency, decExchange " & _
                                            "FROM tblJournalEnt WHERE (lngJourID = @SQJourID) ORDER BY intLineNum"
                Else
                    cmdLookup.CommandText = "SELECT intGLNumber, decDebits, decCredits, intDept, decDebitsF, decCreditsF, strCurrency, decExchange " & _
                                            "FROM tblJournalEntLY WHERE (lngJourID = @SQJourID) ORDER BY intLineNum"
                End If
            Else
                If blnCurrentYear = True Then
                    cmdLookup.CommandText = "SELECT intGLNumber, decDebits, decCredits, intDept, decDebitsF, decCreditsF, strCurrency, decExchange " & _
                                            "FROM tblJournalEnt WHERE (lngJourID = @SQJourID) AND (intGLNumber NOT IN (SELECT intGLAsset FROM tblAccountSets)) AND (intGLNumber NOT IN (SELECT intGLRevenue FROM tblAccountSets)) AND (intGLNumber NOT IN (SELECT intGLExpCOGS FROM tblAccountSets)) AND (intGLNumber NOT IN (SELECT intGLVariance FROM tblAccountSets)) ORDER BY intLineNum"
                Else
                    cmdLookup.CommandText = "SELECT intGLNumber, decDebits, decCredits, intDept, decDebitsF, decCreditsF, strCurrency, decExchange " & _
                                            "FROM tblJournalEntLY WHERE (lngJourID = @SQJourID) AND (intGLNumber NOT IN (SELECT intGLAsset FROM tblAccountSets)) AND (intGLNumber NOT IN (SELECT intGLRevenue FROM tblAccountSets)) AND (intGLNumber NOT IN (SELECT intGLExpCOGS FROM tblAccountSets)) AND (intGLNumber NOT IN (SELECT intGLVariance FROM tblAccountSets)) ORDER BY intLineNum"
                End If
            End If
        End If

        cmdLookup.Parameters.AddWithValue("@SQJourID", JournalNumber)

        Using recReversingEntry As SqlDataReader = cmdLookup.ExecuteReader

            While recReversingEntry.Read
                ' The account number is read as text to match AddEntry. A null amount, currency or
                ' rate column fails the conversions below.
                Dim sqSQGLNumber As String = CStr(recReversingEntry(0))
                Dim sqFltDebitAmount As Decimal = CDec(recReversingEntry(1))
                Dim sqFltCreditAmount As Decimal = CDec(recReversingEntry(2))
                Dim sqSQDept As Integer


                ' A null department becomes 0, and ReversingEntryDepartment keeps its previous
                ' value.
                If recReversingEntry.IsDBNull(3) = False Then
                    sqSQDept = CInt(recReversingEntry(3))
                    ReversingEntryDepartment = sqSQDept
                Else
                    sqSQDept = 0
                End If

                Dim sqFltDebitAmountF As Decimal = CDec(recReversingEntry(4))
                Dim sqFltCreditAmountF As Decimal = CDec(recReversingEntry(5))
                Dim sqX = CStr(recReversingEntry(6))
                Dim sqW = CDec(recReversingEntry(7))

                ' A line with both amounts zero adds nothing. AddEntry's checks still apply, so a
                ' foreign amount under a home-currency journal needs ForeignBank or blnJournal, or
                ' it throws.
                If sqFltDebitAmount > 0 Then
                    'We want to reverse out a debit, i.e. a credit.
                    AddEntry(sqSQGLNumber, sqFltDebitAmount, True, "Correcting J" & JournalNumber, sqSQDept, sqFltDebitAmountF, "", ForeignBank, CStr(sqX), CDec(sqW), blnJournal)
                ElseIf sqFltCreditAmount > 0 Then
                    'We want to reverse out a credit, i.e. a debit.
                    AddEntry(sqSQGLNumber, sqFltCreditAmount, False, "Correcting J" & JournalNumber, sqSQDept, sqFltCreditAmountF, "", ForeignBank, CStr(sqX), CDec(sqW), blnJournal)
                End If
            End While
        End Using

        Exit Sub

    End Sub
    ''' <summary>
    ''' Works like the reversal loader above, but for a given date, and also leaves out the expense
    ''' accounts of tblInv rows with intType 5. It passes no currency or rate, so the reversed lines
    ''' get the journal's own at commit, and ForeignBank is False.
    ''' </summary>
    Friend Sub LoadReversalEntryIntoObjectGRV(JournalNumber As Long, GRVDate As Date)
        'This will import a journal entry into the current object for PIGRV Conversions
        Dim blnCurrentYear As Boolean

        ' There is no earliest-allowed check here; only dates before the previous year's start
        ' throw.
        If GRVDate >= mSysVariables.dteCurrentYearBegan Then
            blnCurrentYear = True
        ElseIf GRVDate >= mSysVariables.dteLYStarted Then
            blnCurrentYear = False
        Else
            Throw New InvalidUserOperationException("Cannot adjust transactions that took place in historical periods.")

        End If

        Dim cmdLookup As New SqlCommand
        cmdLookup.Connection = cn
        cmdLookup.Transaction = Trans

        If blnCurrentYear = True Then
            cmdLookup.CommandText = "SELECT intGLNumber, decDebits, decCredits, intDept, decDebitsF, decCreditsF, strCurrency, decExchange " & _
                "FROM tblJournalEnt WHERE (lngJourID = @SQJourID) AND (intGLNumber NOT IN (SELECT intGLAsset FROM tblAccountSets)) AND (intGLNumber NOT IN (SELECT intGLRevenue FROM tblAccountSets)) AND (intGLNumber NOT IN (SELECT intGLExpCOGS FROM tblAccountSets)) AND (intGLNumber NOT IN (SELECT intGLVariance FROM tblAccountSets)) AND (intGLNumber NOT IN (SELECT tblAccounts.intGLNumber FROM tblInv INNER JOIN tblAccounts ON tblInv.intExpAcct = tblAccounts.intGLNumber WHERE tblInv.intType = 5)) ORDER BY intLineNum"
        Else
            cmdLookup.CommandText = "SELECT intGLNumber, decDebits, decCredits, intDept, decDebitsF, decCreditsF, strCurrency, decExchange " & _
                "FROM tblJournalEntLY WHERE (lngJourID = @SQJourID) AND (intGLNumber NOT IN (SELECT intGLAsset FROM tblAccountSets)) AND (intGLNumber NOT IN (SELECT intGLRevenue FROM tblAccountSets)) AND (intGLNumber NOT IN (SELECT intGLExpCOGS FROM tblAccountSets)) AND (intGLNumber NOT IN (SELECT intGLVariance FROM tblAccountSets)) AND (intGLNumber NOT IN (SELECT tblAccounts.intGLNumber FROM tblInv INNER JOIN tblAccounts ON tblInv.intExpAcct = tblAccounts.intGLNumber WHERE tblInv.intType = 5)) ORDER BY intLineNum"
        End If

        cmdLookup.Parameters.AddWithValue("@SQJourID", JournalNumber)

        Using recReversingEntry As SqlDataReader = cmdLookup.ExecuteReader

            While recReversingEntry.Read
                Dim sqSQGLNumber As String = CStr(recReversingEntry(0))
                Dim sqFltDebitAmount As Decimal = CDec(recReversingEntry(1))
                Dim sqFltCreditAmount As Decimal = CDec(recReversingEntry(2))
                Dim sqSQDept As Integer

                If recReversingEntry.IsDBNull(3) = False Then
                    sqSQDept = CInt(recReversingEntry(3))
                    ReversingEntryDepartment = sqSQDept
                Else
                    sqSQDept = 0
                End If

                Dim sqFltDebitAmountF As Decimal = CDec(recReversingEntry(4))
                Dim sqFltCreditAmountF As Decimal = CDec(recReversingEntry(5))
                Dim sqX = CStr(recReversingEntry(6))
                Dim sqW = CDec(recReversingEntry(7))

                If sqFltDebitAmount > 0 Then
                    'We want to reverse out a debit, i.e. a credit.
                    AddEntry(sqSQGLNumber, sqFltDebitAmount, True, "GRV Conversion, Reversing J" & JournalNumber, sqSQDept, sqFltDebitAmountF, "", False)
                ElseIf sqFltCreditAmount > 0 Then
                    'We want to reverse out a credit, i.e. a debit.
                    AddEntry(sqSQGLNumber, sqFltCreditAmount, False, "GRV Conversion, Reversing J" & JournalNumber, sqSQDept, sqFltCreditAmountF, "", False)
                End If
            End While
        End Using

        Exit Sub

    End Sub
    ''' <summary>
    ''' Works like the GRV loader but without the tblInv exclusion, so only the tblAccountSets
    ''' accounts are left out. The lines carry the "Delivery Advice Conversion" comment.
    ''' </summary>
    Friend Sub LoadReversalEntryIntoObjectDeliveryAdvice(JournalNumber As Long, DADate As Date)
        'This will import a journal entry into the current object for Delivery Advice Conversions
        Dim blnCurrentYear As Boolean

        If DADate >= mSysVariables.dteCurrentYearBegan Then
            blnCurrentYear = True
        ElseIf DADate >= mSysVariables.dteLYStarted Then
            blnCurrentYear = False
        Else
            Throw New InvalidUserOperationException("Cannot adjust transactions that took place in historical periods.")

        End If

        Dim cmdLookup As New SqlCommand
        cmdLookup.Connection = cn
        cmdLookup.Transaction = Trans

        If blnCurrentYear = True Then
            cmdLookup.CommandText = "SELECT intGLNumber, decDebits, decCredits, intDept, decDebitsF, decCreditsF, strCurrency, decExchange " & _
                "FROM tblJournalEnt WHERE (lngJourID = @SQJourID) AND (intGLNumber NOT IN (SELECT intGLAsset FROM tblAccountSets)) AND (intGLNumber NOT IN (SELECT intGLRevenue FROM tblAccountSets)) AND (intGLNumber NOT IN (SELECT intGLExpCOGS FROM tblAccountSets)) AND (intGLNumber NOT IN (SELECT intGLVariance FROM tblAccountSets)) ORDER BY intLineNum"
        Else
            cmdLookup.CommandText = "SELECT intGLNumber, decDebits, decCredits, intDept, decDebitsF, decCreditsF, strCurrency, decExchange " & _
                "FROM tblJournalEntLY WHERE (lngJourID = @SQJourID) AND (intGLNumber NOT IN (SELECT intGLAsset FROM tblAccountSets)) AND (intGLNumber NOT IN (SELECT intGLRevenue FROM tblAccountSets)) AND (intGLNumber NOT IN (SELECT intGLExpCOGS FROM tblAccountSets)) AND (intGLNumber NOT IN (SELECT intGLVariance FROM tblAccountSets)) ORDER BY intLineNum"
        End If

        cmdLookup.Parameters.AddWithValue("@SQJourID", JournalNumber)

        Using recReversingEntry As SqlDataReader = cmdLookup.ExecuteReader

            While recReversingEntry.Read
                Dim sqSQGLNumber As String = CStr(recReversingEntry(0))
                Dim sqFltDebitAmount As Decimal = CDec(recReversingEntry(1))
                Dim sqFltCreditAmount As Decimal = CDec(recReversingEntry(2))
                Dim sqSQDept As Integer

                If recReversingEntry.IsDBNull(3) = False Then
                    sqSQDept = CInt(recReversingEntry(3))
                    ReversingEntryDepartment = sqSQDept
                Else
                    sqSQDept = 0
                End If

                Dim sqFltDebitAmountF As Decimal = CDec(recReversingEntry(4))
                Dim sqFltCreditAmountF As Decimal = CDec(recReversingEntry(5))
                Dim sqX = CStr(recReversingEntry(6))
                Dim sqW = CDec(recReversingEntry(7))

                If sqFltDebitAmount > 0 Then
                    'We want to reverse out a debit, i.e. a credit.
                    AddEntry(sqSQGLNumber, sqFltDebitAmount, True, "Delivery Advice Conversion, Reversing J" & JournalNumber, sqSQDept, sqFltDebitAmountF, "", False)
                ElseIf sqFltCreditAmount > 0 Then
                    'We want to reverse out a credit, i.e. a debit.
                    AddEntry(sqSQGLNumber, sqFltCreditAmount, False, "Delivery Advice Conversion, Reversing J" & JournalNumber, sqSQDept, sqFltCreditAmountF, "", False)
                End If
            End While
        End Using

        Exit Sub

    End Sub
    ''' <summary>
    ''' Returns True when tblAccountsLY has any rows. Any error, such as the table not existing,
    ''' counts as False.
    ''' </summary>
    Private Function CheckLastYearExists() As Boolean

        Dim cmdCheckLY As SqlCommand
        Dim blnResult As Long
        Try
            cmdCheckLY = New SqlCommand("SELECT ISNULL(COUNT(intGLNumber),0) FROM tblAccountsLY", cn, Trans)
            blnResult = CLng(cmdCheckLY.ExecuteScalar)
            If blnResult = 0 Then
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Runs one expression over the previous year's balances: the sum of type 1, minus types 2 and
    ''' 3, plus type 4, minus type 5, minus the current-earnings account. Zero means balanced.
    ''' ISNULL makes empty types count as 0, so only an absent current-earnings account gives null
    ''' and throws AccountNotFoundException.
    ''' </summary>
    Private Function uCheckGLBalancedLastYear() As Boolean

        Dim cmdCheckBal As SqlCommand
        Dim NumResult As Object
        Dim fltBalTest As Decimal

        Try
            cmdCheckBal = New SqlCommand("SELECT (((SELECT ISNULL(SUM(decBalance),0) FROM tblAccountsLY WHERE intAccType = 1) - (SELECT ISNULL(SUM(decBalance),0) FROM tblAccountsLY WHERE intAccType = 2)) - (SELECT ISNULL(SUM(decBalance),0) FROM tblAccountsLY WHERE intAccType = 3)) + (((SELECT ISNULL(SUM(decBalance),0) FROM tblAccountsLY WHERE intAccType = 4) - (SELECT ISNULL(SUM(decBalance),0) FROM tblAccountsLY WHERE intAccType = 5)) - (SELECT decBalance FROM tblAccountsLY WHERE bitLinkCEarnings = 1))", cn, Trans)
            NumResult = cmdCheckBal.ExecuteScalar

            If NumResult Is DBNull.Value Then
                Throw New AccountNotFoundException("General Ledger Accounts Not Found - Previous Year")
            End If

            fltBalTest = CDec(NumResult)
            If fltBalTest <> 0 Then
                Throw New AccountsUnbalancedException("General Ledger Accounts Unbalanced - Previous Year")
            Else
                Return True
            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Runs the same test on the current year but without ISNULL. If any of the five types has no
    ''' accounts, or no current-earnings account is flagged, the result is null and
    ''' AccountNotFoundException is thrown.
    ''' </summary>
    Private Function uCheckGLBalanced() As Boolean

        Dim cmdCheckBal As SqlCommand
        Dim NumResult As Object
        Dim fltBalTest As Decimal

        Try
            cmdCheckBal = New SqlCommand("SELECT (((SELECT SUM(decBalance) FROM tblAccounts WHERE intAccType = 1) - (SELECT SUM(decBalance) FROM tblAccounts WHERE intAccType = 2)) - (SELECT SUM(decBalance) FROM tblAccounts WHERE intAccType = 3)) + (((SELECT SUM(decBalance) FROM tblAccounts WHERE intAccType = 4) - (SELECT SUM(decBalance) FROM tblAccounts WHERE intAccType = 5)) - (SELECT decBalance FROM tblAccounts WHERE bitLinkCEarnings = 1))", cn, Trans)
            NumResult = cmdCheckBal.ExecuteScalar

            If NumResult Is DBNull.Value Then
                Throw New AccountNotFoundException("General Ledger Accounts Not Found - Current Year")
            End If

            fltBalTest = CDec(NumResult)
            If fltBalTest <> 0 Then
                Throw New AccountsUnbalancedException("General Ledger Accounts Unbalanced - Current Year")
            Else
                Return True
            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Copies tblCompany's year dates into the shared mSysVariables only when the stored
    ''' current-year start differs from the row's, so later journals in the same year skip the
    ''' reassignment. With no row it changes nothing and still returns True.
    ''' </summary>
    Private Function CheckFinancialYears() As Boolean
        'Must be run within the same Transaction. Returns True / False.
        Try
            ' The column order here fixes the indexes 0 to 4 read below.
            Dim cmdGetYearEnds As New SqlCommand("SELECT dteEarliestTran, dteYearEnds, dteYearStarts, dteLYStarted, dteLYEnded FROM tblCompany", cn, Trans)
            Using SQDtrCurrentYear As SqlDataReader = cmdGetYearEnds.ExecuteReader

                If SQDtrCurrentYear.HasRows = True Then
                    SQDtrCurrentYear.Read()

                    If mSysVariables.dteCurrentYearBegan <> CDate(SQDtrCurrentYear.Item(2)) Then
                        mSysVariables.dteEarliestAllowed = SQDtrCurrentYear.Item(0)
                        mSysVariables.dteCurrentYearEnds = SQDtrCurrentYear.Item(1)
                        mSysVariables.dteCurrentYearBegan = SQDtrCurrentYear.Item(2)
                        mSysVariables.dteLYStarted = SQDtrCurrentYear.Item(3)
                        mSysVariables.dteLYEnded = SQDtrCurrentYear.Item(4)
                    End If
                End If
                SQDtrCurrentYear.Close()

            End Using
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function


End Class
End Namespace
