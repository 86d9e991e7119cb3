Namespace NorreLio.Obberen.Common.Settings
''' <summary>
''' Session values of the open company: the session date, the financial years and the journal
''' consolidation mode. Callers fill them from tblCompany before posting.
''' </summary>
Public Module mSysVariables
    Public dteSessionDate As Date = Date.Today
    Public dteCurrentYearBegan As Date
    Public dteCurrentYearEnds As Date
    Public dteLYStarted As Date
    Public dteLYEnded As Date
    Public dteEarliestAllowed As Date
    Public PL_JournalConsolidation As PL_LedgerConsolidationMode = PL_LedgerConsolidationMode.PL_LedgerConsolidation_AccountingSoftware
End Module
End Namespace
