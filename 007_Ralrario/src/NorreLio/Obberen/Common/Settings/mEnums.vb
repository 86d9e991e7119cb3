Namespace NorreLio.Obberen.Common.Settings
''' <summary>
''' Enumerations shared by the settings, GL and inventory classes. Where callers use two names for
''' one value, both names are members with the same number.
''' </summary>
Public Module mEnums

    ''' <summary>
    ''' Numbers 1 to 5 are the intAcctTypeID values of tblAccountType, as uCheckGLBalanced and
    ''' clAcctLegend.IsCreditAccountType read them (1 assets … 5 expenses).
    ''' </summary>
    Public Enum PL_AccountType
        Asset = 1
        Liability = 2
        Equity = 3
        OperatingIncome = 4
        OperatingExpense = 5
        PL_AccType_Revenue = OperatingIncome
        PL_AccType_Asset = Asset
        PL_AccType_Expense = OperatingExpense
    End Enum

    Public Enum PL_GroupCode
        PL_GroupCode_AccountDetails = 1
        PL_GroupCode_AccTOTAL = 2
    End Enum

    ''' <summary>
    ''' The intType of tblInv: stock items are 1.
    ''' </summary>
    Public Enum PL_InvItemType
        Item = 1
        Service = 2
        Labor = 3
        Buyout = 4
    End Enum

    Public Enum PL_InvTrackingModuleTypes
        itmt_Adjustments = 0
        gclmAdjustment = itmt_Adjustments
        pl_itt_ProductionOrderResults = 1
        aetim_InventoryAndServices = 2
    End Enum

    Public Enum PL_LedgerConsolidationMode
        PL_LedgerConsolidation_AccountingSoftware = 0
        PL_LedgerConsolidation_NoConsolidation = 1
        PL_LedgerConsolidation_UserSpecified = 2
    End Enum

    Public Enum PL_SerialLotTypes
        gclsltSerial = 0
        gclsltLot = 1
    End Enum

    Public Enum PL_SerialLotNumTypes
        gcslntStockIn = 0
        gcslntStockOut = 1
    End Enum

    Public Enum PL_SerialNumberTypes
        Adjustments = 0
        gclsntAdjustment = Adjustments
        pl_snt_ProductionOrderResults = 1
        intMftInSerial = pl_snt_ProductionOrderResults
    End Enum

    Public Enum PL_SerialNumberStatus
        pl_sns_Available = 0
        intInStock = pl_sns_Available
        gclsntStockOut = 1
        Tied = 2
    End Enum

    ''' <summary>
    ''' Compared with PL_SerialLotTypes values, so the numbers match.
    ''' </summary>
    Public Enum PL_InvTrackingTypes
        aetit_Serial = PL_SerialLotTypes.gclsltSerial
        aetit_Lot = PL_SerialLotTypes.gclsltLot
    End Enum

    Public Enum PL_InvTrackingValues
        aetiv_EXIST = 1
    End Enum

    Public Enum PL_ARPartialBackorders
        No = 0
    End Enum

    Public Enum PL_PurchSalesModeType
        Combined = 0
    End Enum

End Module
End Namespace
