CREATE DATABASE [paldbSampleEnterprise]
GO
USE [paldbSampleEnterprise]
GO
CREATE TABLE tblVersion (
 intVersion int, intCol2 int, intYear int, strCol4 nvarchar(50), intDBVersion int, uidCol6 uniqueidentifier,
 intCol7 int, bitServerRunning bit
)
GO
CREATE TABLE tblCompany (
 strName nvarchar(50), strCountry nvarchar(50), strCountryCode nvarchar(50), dteYearStarts datetime,
 dteYearEnds datetime, dteLYStarted datetime, dteLYEnded datetime, dteEarliestTran datetime, intFiscalYr int,
 dtePeriodClose datetime
)
GO
CREATE TABLE tblCoOpts (
 bitIsVectaRead bit, strVectaFTPPath nvarchar(255), strVectaFTPUserID nvarchar(255),
 strVectaFTPPassword nvarchar(255), bitManPromtekRead bit, strPromtekFTPPath nvarchar(255),
 strPromtekFTPUserId nvarchar(255), strPromtekFTPPassword nvarchar(255), strManPromtekLoc nvarchar(50),
 strCompCode nvarchar(50), strObberenFTPPath nvarchar(255), strObberenFTPUserID nvarchar(255),
 strObberenFTPPassword nvarchar(255), bitEasyRosterDatabaseUpdate bit, strEasyRosterServerName nvarchar(255),
 strEasyRosterUsername nvarchar(255), strEasyRosterPassword nvarchar(255), strEasyRosterDatabase nvarchar(255),
 bitManStandardCost bit, bitNonIntegrated bit, bitARDelAdvSO bit, bitNegInv bit, bitNegInvMovingAvg bit,
 bitInvExtDescOnSI bit, bitInvExtDescOnSO bit, bitInvExtDescOnSQ bit, bitInvExtDescOnSFHQ bit,
 bitInvExtDescOnCR bit, bitInvExtDescOnPI bit, bitInvExtDescOnPO bit, bitInvExtDescOnPQ bit,
 bitInvExtDescOnBRQ bit, strDimUnitOfMeasure nvarchar(50)
)
GO
CREATE TABLE tblPOSOpts (
 bitActivateERPIntegration bit, bitERPAR bit, strERPSystem nvarchar(50), strERPURL nvarchar(255),
 strERPUser nvarchar(255), strERPPassword nvarchar(255), dteLastUpdatedSynchTime datetime
)
GO
CREATE TABLE tblPOSDrs (
 strDrawerName nvarchar(50), intStatus int
)
GO
CREATE TABLE tblVendECom (
 strURL nvarchar(255), strERPAccountNo nvarchar(50), strERPPassword nvarchar(255), bitSyncAR bit
)
GO
CREATE TABLE tblFTPTracking (
 dteSystemDateTime datetime, strModule nvarchar(50), strStatus nvarchar(50), strFileName nvarchar(255),
 strDesc nvarchar(255), strUserName nvarchar(50)
)
GO
CREATE TABLE tblCurrency (
 strCurrency nvarchar(50), strCurrName nvarchar(50), strCurrSymbol nvarchar(50), bitHome bit,
 dteUpdateTime time, bitUpdateMon bit, bitUpdateTue bit, bitUpdateWed bit, bitUpdateThu bit, bitUpdateFri bit,
 bitUpdateSat bit, bitUpdateSun bit
)
GO
CREATE TABLE tblCurrencyExc (
 strCurrency nvarchar(50), dteDate datetime, decRate decimal(18,6), decMinRate decimal(18,6),
 decMaxRate decimal(18,6)
)
GO
CREATE TABLE tblAccountType (
 intAcctTypeID int, strAcctType nvarchar(50)
)
GO
CREATE TABLE tblAccountsLegend (
 intAccType int, intGLNumberFrom int, intGLNumberTo int
)
GO
CREATE TABLE tblAccounts (
 intGLNumber int, strDesc nvarchar(255), intAccType int, intAccClass int, decBalance decimal(18,4),
 bitIsLinkedAccount bit, bitLinkREarnings bit, bitLinkCEarnings bit, bitLinkAP bit, bitLinkPurDisc bit,
 bitLinkAR bit, bitLinkSalesDisc bit, bitLinkAssCosts bit, bitLinkAdjWriteOff bit, bitDefBank bit,
 bitLinkPrePay bit, bitLinkDeposit bit, bitLinkExc bit, bitLinkGRV bit, bitLinkAddCost bit,
 bitLinkDelAdvice bit, bitLinkWIP bit, bitLinkManStandardCost bit
)
GO
CREATE TABLE tblAccountsLY (
 intGLNumber int, strDesc nvarchar(255), intAccType int, intAccClass int, decBalance decimal(18,4),
 bitIsLinkedAccount bit, bitLinkREarnings bit, bitLinkCEarnings bit, bitLinkAP bit, bitLinkPurDisc bit,
 bitLinkAR bit, bitLinkSalesDisc bit, bitLinkAssCosts bit, bitLinkAdjWriteOff bit, bitDefBank bit,
 bitLinkPrePay bit, bitLinkDeposit bit, bitLinkExc bit, bitLinkGRV bit, bitLinkAddCost bit,
 bitLinkDelAdvice bit, bitLinkWIP bit, bitLinkManStandardCost bit
)
GO
CREATE TABLE tblAccountsSec (
 intGLNumber int, strUserName nvarchar(50)
)
GO
CREATE TABLE tblAccountSets (
 strAcctSet nvarchar(50), intGLAsset int, intGLRevenue int, intGLExpCOGS int, intGLVariance int
)
GO
CREATE TABLE tblJournalEnt (
 lngJourID bigint, intLineNum int, dteJournalDate datetime, intGLNumber int, decDebits decimal(18,4),
 decCredits decimal(18,4), intDept int, decDebitsF decimal(18,4), decCreditsF decimal(18,4),
 strCurrency nvarchar(50), decExchange decimal(18,6), strComment nvarchar(255), strSource nvarchar(50),
 intModule int, intEntryType int, intPayType int
)
GO
CREATE TABLE tblJournalEntLY (
 lngJourID bigint, intLineNum int, dteJournalDate datetime, intGLNumber int, decDebits decimal(18,4),
 decCredits decimal(18,4), intDept int, decDebitsF decimal(18,4), decCreditsF decimal(18,4),
 strCurrency nvarchar(50), decExchange decimal(18,6), strComment nvarchar(255), strSource nvarchar(50),
 intModule int, intEntryType int, intPayType int
)
GO
CREATE TABLE tblDepartments (
 intDept int, strDesc nvarchar(255)
)
GO
CREATE TABLE tblTaxCodes (
 strTaxCode nvarchar(50)
)
GO
CREATE TABLE tblTerms (
 strTerm nvarchar(50), intCol2 int, intCol3 int, intCol4 int, intCol5 int, intCol6 int, intCol7 int,
 intCol8 int, intCol9 int, intCol10 int, intCol11 int, intCol12 int, intCol13 int, intCol14 int, intCol15 int
)
GO
CREATE TABLE tblCountries (
 strCountryCode nvarchar(50)
)
GO
CREATE TABLE tblCustomerCat (
 strCustCategory nvarchar(50)
)
GO
CREATE TABLE tblTenderTypes (
 strName nvarchar(50)
)
GO
CREATE TABLE tblTradeDiscMatrix (
 strMatrixType nvarchar(50), strDesc nvarchar(255)
)
GO
CREATE TABLE tblValueBased (
 strValueBased nvarchar(50), strDesc nvarchar(255)
)
GO
CREATE TABLE tblDeliveryMethods (
 strDelMethodCode nvarchar(50), strDesc nvarchar(255)
)
GO
CREATE TABLE tblCustomers (
 strCustName nvarchar(50) DEFAULT '', strStreet1 nvarchar(255) DEFAULT '', strStreet2 nvarchar(255) DEFAULT '', strCity nvarchar(50) DEFAULT '',
 strProvince nvarchar(50) DEFAULT '', strPostal nvarchar(50) DEFAULT '', strPhone nvarchar(50) DEFAULT '', strCellPhone nvarchar(50) DEFAULT '',
 strFax nvarchar(50) DEFAULT '', strEmail nvarchar(255) DEFAULT '', strVAT nvarchar(50) DEFAULT '', strCK nvarchar(50) DEFAULT '', decBalDue decimal(18,4) DEFAULT 0,
 decYTDPurch decimal(18,4) DEFAULT 0, decOpenOrders decimal(18,4) DEFAULT 0, intDelMethod int DEFAULT 0, bitCreditCtrl bit DEFAULT 0,
 decCreditLimit decimal(18,4) DEFAULT 0, bitCreditHold bit DEFAULT 0, bitInactive bit DEFAULT 0, dteUpdated datetime DEFAULT CURRENT_TIMESTAMP,
 strContact nvarchar(50) DEFAULT '', strField1 nvarchar(50) DEFAULT '', strField2 nvarchar(50) DEFAULT '', strField3 nvarchar(50) DEFAULT '',
 strField4 nvarchar(50) DEFAULT '', strField5 nvarchar(50) DEFAULT '', strField6 nvarchar(50) DEFAULT '', strTaxCode nvarchar(50) DEFAULT '',
 dteSince datetime DEFAULT CURRENT_TIMESTAMP, strNotes nvarchar(max) DEFAULT '', strPricelist nvarchar(50) DEFAULT '', uID uniqueidentifier,
 decIntRate decimal(18,4) DEFAULT 0, strCustDesc nvarchar(255) DEFAULT '', strCountry nvarchar(50) DEFAULT '', strTerm nvarchar(50) DEFAULT '',
 intDept int DEFAULT 0, strCurrency nvarchar(50) DEFAULT '', decBalDueF decimal(18,4) DEFAULT 0, decYTDPurchF decimal(18,4) DEFAULT 0,
 decOpenOrdersF decimal(18,4) DEFAULT 0, strField7 nvarchar(50) DEFAULT '', strField8 nvarchar(50) DEFAULT '', strField9 nvarchar(50) DEFAULT '',
 strField10 nvarchar(50) DEFAULT '', strField11 nvarchar(50) DEFAULT '', strField12 nvarchar(50) DEFAULT '', strEmailInv nvarchar(255) DEFAULT '',
 strEmailStat nvarchar(255) DEFAULT '', strCustCategory nvarchar(50) DEFAULT '', strCountryCode nvarchar(50) DEFAULT '',
 strTenderType nvarchar(50) DEFAULT '', decTradeDiscPerc decimal(18,4) DEFAULT 0, decCreditLimitOverride decimal(18,4) DEFAULT 0,
 dteCreditLimitExpiryDate datetime DEFAULT CURRENT_TIMESTAMP, intPartialBackorders int DEFAULT 0, bitWithholdTax bit DEFAULT 0,
 strWithholdTaxCode nvarchar(50) DEFAULT '', strINVFormDocName nvarchar(50) DEFAULT '', strORDFormDocName nvarchar(50) DEFAULT '',
 bitMatrixType bit DEFAULT 0, strMatrixType nvarchar(50) DEFAULT '', strParentCust nvarchar(50) DEFAULT '', strValueBased nvarchar(50) DEFAULT '',
 bitInvWorkflowNew bit DEFAULT 0, bitInvWorkflowDA bit DEFAULT 0, bitInvWorkflowSO bit DEFAULT 0, strWebsite nvarchar(255) DEFAULT '',
 strRSTTerminalSync nvarchar(50) DEFAULT '', strContact2 nvarchar(50) DEFAULT '', strSuburb nvarchar(50) DEFAULT '', strEmailOso nvarchar(255) DEFAULT '',
 intNAPrintMethod int DEFAULT 0, strDelMethodCode nvarchar(50) DEFAULT '', strField13 nvarchar(50) DEFAULT '', strField14 nvarchar(50) DEFAULT '',
 strField15 nvarchar(50) DEFAULT '', strField16 nvarchar(50) DEFAULT '', strFacebook nvarchar(255) DEFAULT '', strLinkedIn nvarchar(255) DEFAULT '',
 strField17 nvarchar(50) DEFAULT '', strField18 nvarchar(50) DEFAULT '', bitExclCommission bit DEFAULT 0, streComPassword nvarchar(255) DEFAULT '',
 dteRowUpdated datetime DEFAULT CURRENT_TIMESTAMP, geoCoord geography, intGLNumberAR int DEFAULT 0, intGLNumberDeposit int DEFAULT 0,
 imgPicture varbinary(max)
)
GO
CREATE TABLE tblEmployees (
 strEmpNumber nvarchar(50), strEmpName nvarchar(50), strTitle nvarchar(50), strSurname nvarchar(50),
 strTagNo nvarchar(50), strTelNo nvarchar(50), strEmail nvarchar(255), intDept int,
 strDefaultApprover nvarchar(50), bitInactive bit, dteLastUpdated datetime, dteSince datetime,
 uID uniqueidentifier, dteInactiveDate datetime, strField1 nvarchar(50), strField2 nvarchar(50),
 strField3 nvarchar(50), strField4 nvarchar(50), strField5 nvarchar(50), strField6 nvarchar(50),
 strField7 nvarchar(50), strField8 nvarchar(50), strField9 nvarchar(50), strField10 nvarchar(50),
 strField11 nvarchar(50), strField12 nvarchar(50), strCustNumber nvarchar(50), imgEmpPhoto varbinary(max),
 lngProfileId bigint, dteBudgetDate datetime, bitNonBudgetRefNo bit, strPinNo nvarchar(50)
)
GO
CREATE TABLE tblVendors (
 strVendName nvarchar(50), uID uniqueidentifier, strVendDesc nvarchar(255), strStreet1 nvarchar(255),
 strStreet2 nvarchar(255), strCity nvarchar(50), strProvince nvarchar(50), strPostal nvarchar(50),
 strPhone nvarchar(50), strCellPhone nvarchar(50), strFax nvarchar(50), strEmail nvarchar(255),
 strVAT nvarchar(50), strCK nvarchar(50), decBalDue decimal(18,4), decYTDPurch decimal(18,4),
 decOpenOrders decimal(18,4), intDelMethod int, bitInventoryVendor bit, bitExpenseVendor bit, intExpAcct int,
 bitInactive bit, dteLastUpdated datetime, strContact nvarchar(50), strField1 nvarchar(50),
 strField2 nvarchar(50), strField3 nvarchar(50), strField4 nvarchar(50), strField5 nvarchar(50),
 strField6 nvarchar(50), strTaxCode nvarchar(50), dteSince datetime, strNotes nvarchar(max),
 strCountry nvarchar(50), strTerm nvarchar(50), intDept int, strCurrency nvarchar(50),
 decBalDueF decimal(18,4), decYTDPurchF decimal(18,4), decOpenOrdersF decimal(18,4), strField7 nvarchar(50),
 strField8 nvarchar(50), strField9 nvarchar(50), strField10 nvarchar(50), strField11 nvarchar(50),
 strField12 nvarchar(50), strVendCategory nvarchar(50), strCountryCode nvarchar(50),
 strTenderType nvarchar(50), decTradeDiscPerc decimal(18,4), strWebsite nvarchar(255)
)
GO
CREATE TABLE tblInvLoc (
 strLocName nvarchar(50)
)
GO
CREATE TABLE tblInvLocBin (
 lngID bigint, strLocName nvarchar(50), strBinCode nvarchar(50)
)
GO
CREATE TABLE tblInvCat (
 strCategory nvarchar(50), bitDefault bit, strSubCategory nvarchar(50), strGroupSubCategory nvarchar(50),
 strDesc nvarchar(255)
)
GO
CREATE TABLE tblInv (
 strPartNumber nvarchar(50), strDesc nvarchar(255), strCategory nvarchar(50), intType int,
 bitInvSerialType bit, strInvSerialType nvarchar(50), strBarcode nvarchar(50), bitInactive bit,
 bitOtherCmp bit, decBuyToStock decimal(18,4), decLastPPUnit decimal(18,4), decSumOnHand decimal(18,4),
 decSumAvail decimal(18,4), decSumValue decimal(18,4), strUnitOfMeasure nvarchar(50), intExpAcct int,
 bitAutoBuild bit, bitAutoBuildSameLoc bit, decLastManCost decimal(18,4), dteLastPurchase datetime,
 dteDateLastSale datetime, dteLastUpdated datetime, decSumCOGSYTD decimal(18,4),
 decSumAmtSoldYTD decimal(18,4), decSumQtySoldYTD decimal(18,4), intSumNumTransYTD int,
 strPOSDesc nvarchar(255), strBarCode2 nvarchar(50), strTypeDesc nvarchar(255), strSubCategory nvarchar(50),
 strSubCategoryGroup nvarchar(50), strRSTTerminalSync nvarchar(50), strStockUnit nvarchar(50),
 strBuyUnit nvarchar(50), strSellUnit nvarchar(50), decSellFromStock decimal(18,4), bitUseLPPOnPO bit,
 decCostOnPO decimal(18,4), decStandardCost decimal(18,4), decDefSaleQty decimal(18,4),
 decRepairCharge decimal(18,4), intDecimalQuantity int, bitPallet bit, bitInclInvForecast bit,
 bitAllowPriceChg bit, strDimProCode nvarchar(50), bitDimProSales bit, bitDimProPurchases bit,
 decMass decimal(18,4), decVolumetricWeight decimal(18,4), decW decimal(18,4), decH decimal(18,4),
 decD decimal(18,4), decCube decimal(18,4), decFactor decimal(18,4), decMinimumLevel decimal(18,4),
 decMaxLevel decimal(18,4), decEconomicOrderQty decimal(18,4), decOrderLeadTime decimal(18,4),
 strField1 nvarchar(50), strField2 nvarchar(50), strField3 nvarchar(50), strField4 nvarchar(50),
 strField5 nvarchar(50), strField6 nvarchar(50)
)
GO
CREATE TABLE tblInvExt (
 strPartNumber nvarchar(50), strLocName nvarchar(50), strAcctSet nvarchar(50), bitDefault bit, bitInactive bit,
 decOnHand decimal(18,4), decAvail decimal(18,4), decValue decimal(18,4)
)
GO
CREATE TABLE tblInvExtBin (
 strPartNumber nvarchar(50), strLocName nvarchar(50), lngBinId bigint, bitDefault bit, bitAllowed bit,
 decOnHand decimal(18,4), decAvail decimal(18,4)
)
GO
CREATE TABLE tblInvBOM (
 strPartNumber nvarchar(50), strPartItemNumber nvarchar(50), intQtyToUse int, strLocName nvarchar(50)
)
GO
CREATE TABLE tblInvVend (
 strPartNumber nvarchar(50), strVendName nvarchar(50), strItemCode nvarchar(50), strItemDesc nvarchar(255),
 intWarrantyDays int, decPrice decimal(18,4), bitPreferred bit, decDiscPerc decimal(18,4),
 decLandedCostFactor decimal(18,4), decLocalPrice decimal(18,4), decOnHand decimal(18,4),
 decAvail decimal(18,4), bitOtherCmp bit, strLocName nvarchar(50)
)
GO
CREATE TABLE tblInvTracking (
 lngInvTrackID bigint, dteSystemDate datetime, dteJournalDate datetime, strUserName nvarchar(50), lngJourID bigint,
 intModule int, strSource nvarchar(50), strDesc nvarchar(255), intEntryType int
)
GO
CREATE TABLE tblInvTrackingDT (
 lngInvTrackID bigint, intLineNo int, strPartNumber nvarchar(50), strLocName nvarchar(50), decQty decimal(18,4),
 decValue decimal(18,4)
)
GO
CREATE TABLE tblInvLotExt (
 strPartNumber nvarchar(50), strLotNumber nvarchar(50), strLocName nvarchar(50), decQty decimal(18,4),
 bitExpiryDate bit, dteExpiryDate datetime, dteUpdatedDate datetime, lngBinId bigint, dteCol9 datetime
)
GO
CREATE TABLE tblInvSerialExt (
 strPartNumber nvarchar(50), strSerialNumber nvarchar(50), strLocName nvarchar(50), decQty decimal(18,4),
 intStatus int, strDocID nvarchar(50), dteUpdatedDate datetime, bitDimensionExist bit,
 strDimension nvarchar(255), lngBinId bigint, dteCol11 datetime
)
GO
CREATE TABLE tblSerialNumberTracking (
 strPartNumber nvarchar(50), strSerialNumber nvarchar(50), strUserName nvarchar(50), dteUpdatedDate datetime,
 intType int, strDocID nvarchar(50), intLineNo int, decQty decimal(18,4), strLocation nvarchar(50),
 intStatus int, bitExpiryDate bit, dteExpiryDate datetime, lngBinId bigint
)
GO
CREATE TABLE tblInvAdjDoc (
 strAdjDocID nvarchar(50) PRIMARY KEY, intAdjDocID int, lngInvTrackID bigint, lngJourID bigint,
 dteSystemDate datetime, dteJournalDate datetime, strUserName nvarchar(50), strLocName nvarchar(50),
 strComment nvarchar(255), intAccount int, decTotal decimal(18,4), intDept int, strFileName nvarchar(255),
 intCol14 int, strCol15 nvarchar(50), strCol16 nvarchar(50), strCol17 nvarchar(50)
)
GO
CREATE TABLE tblInvAdjDocDT (
 strAdjDocID nvarchar(50), intLineNo int, strPartNumber nvarchar(50), decQty decimal(18,4),
 decUnitCost decimal(18,4), decAmount decimal(18,4), lngBinId bigint, intCol8 int, intCol9 int, intCol10 int
)
GO
CREATE TABLE tblInvAdjDocDTPrj (
 strAdjDocID nvarchar(50), intLineNo int, strProjNumber nvarchar(50), strStage nvarchar(50)
)
GO
CREATE TABLE tblInvAdjDocDTSerial (
 strAdjDocID nvarchar(50), intLineNo int, strSerialNumber nvarchar(50), decQty decimal(18,4),
 strUnit nvarchar(50), bitExpiryDate bit, dteExpiryDate datetime, intSerialLotType int, lngBinId bigint
)
GO
CREATE TABLE tblPriceData (
 strPricelist nvarchar(50), strDesc nvarchar(255), bitInactive bit, bitPriceIncl bit, strTaxCode nvarchar(50)
)
GO
CREATE TABLE tblPricelists (
 uidPriceBasedID uniqueidentifier, strPricelist nvarchar(50), intPriceListType int,
 decPercentage decimal(18,4), intRoundPrices int, bitUpdateSellingPrice bit, bitOnlySellingPriceIncrease bit,
 bitShowZeroSellingPrice bit, dteRowUpdated datetime, uidLinkPricelistId uniqueidentifier
)
GO
CREATE TABLE tblPriceListsByDate (
 uidPriceBasedID uniqueidentifier, strPricelist nvarchar(50), dteStartDate datetime, dteFinishDate datetime,
 bitInactive bit, dteRowUpdated datetime
)
GO
CREATE TABLE tblPricelistsCat (
 uidPriceBasedID uniqueidentifier, strPricelist nvarchar(50), strCategory nvarchar(50),
 decMarkup decimal(18,4), dteRowUpdated datetime
)
GO
CREATE TABLE tblPricelistsCatBuyout (
 uidPriceBasedID uniqueidentifier, strPricelist nvarchar(50), strCategory nvarchar(50),
 decBuyoutMarkup decimal(18,4), dteRowUpdated datetime
)
GO
CREATE TABLE tblInvPrice (
 uidPriceBasedID uniqueidentifier, strPartNumber nvarchar(50), strPricelist nvarchar(50),
 decSelling decimal(18,4), decEstLocalCost decimal(18,4), decEstImportCost decimal(18,4),
 bitPromotionalPricing bit, dtePromotionalStartDate datetime, dtePromotionalEndDate datetime,
 decPromotionalPrice decimal(18,4), dteRowUpdated datetime, bitCashPricing bit, decCashPrice decimal(18,4)
)
GO
CREATE TABLE tblInvoiceDoc (
 strInvDocID nvarchar(50), strCustName nvarchar(50), dteSystemDate datetime, dteSystemDateTime datetime,
 dteJournalDate datetime, strUserName nvarchar(50), strReference nvarchar(255), strSalesName nvarchar(50),
 decSubTotal decimal(18,4), decVAT decimal(18,4), decTotal decimal(18,4), bitHistoryTrans bit, intSentDoc int,
 lngJourID bigint, dteRequired datetime, strSoldTo nvarchar(255), strShipTo nvarchar(255),
 strPaidBy nvarchar(50), intAccount int, strAddInfo nvarchar(max), strTerm nvarchar(50), intDept int,
 strStatusTypeCode nvarchar(50), strCNReasonCode nvarchar(50), decDiscPerc decimal(18,4),
 decDiscAmt decimal(18,4), decDeliveryCost decimal(18,4), strCurrency nvarchar(50), bitIsForeign bit,
 decExchange decimal(18,6), decSubTotalF decimal(18,4), decVATF decimal(18,4), decTotalF decimal(18,4),
 decDiscAmtF decimal(18,4), decDeliveryCostF decimal(18,4), strField1 nvarchar(50), strField2 nvarchar(50),
 strField3 nvarchar(50), strField4 nvarchar(50), strField5 nvarchar(50), strField6 nvarchar(50),
 strField7 nvarchar(50), strField8 nvarchar(50), strField9 nvarchar(50), strField10 nvarchar(50),
 strField11 nvarchar(50), strField12 nvarchar(50), dteField13 datetime, dteField14 datetime
)
GO
CREATE TABLE tblInvoiceDocDT (
 strInvDocID nvarchar(50), intLineNo int, strPartNumber nvarchar(50), decQty decimal(18,4),
 strUnit nvarchar(50), decPriceEaExc decimal(18,4), decLineTotExc decimal(18,4), decLineTaxAmt decimal(18,4),
 decPriceEaInc decimal(18,4), strTaxCode nvarchar(50), decLineDiscPerc decimal(18,4),
 decLineDiscAmt decimal(18,4), strPartDesc nvarchar(255), strLocation nvarchar(50), decStockQty decimal(18,4),
 decLineTotInc decimal(18,4), bitDiscountTax bit, decPriceEaExcF decimal(18,4), decLineTotExcF decimal(18,4),
 decLineTaxAmtF decimal(18,4), decEaIncTaxF decimal(18,4), decTotIncTaxF decimal(18,4),
 decLineDiscAmtF decimal(18,4), strLineField1 nvarchar(50), strLineField2 nvarchar(50),
 strLineField3 nvarchar(50), strLineField4 nvarchar(50), strLineField5 nvarchar(50),
 strLineField6 nvarchar(50), strLineField7 nvarchar(50), strLineField8 nvarchar(50),
 strLineField9 nvarchar(50), strLineField10 nvarchar(50), strLineField11 nvarchar(50),
 strLineField12 nvarchar(50)
)
GO
CREATE TABLE tblInvoiceDocDTSerial (
 strInvDocID nvarchar(50), intLineNo int, strSerialNumber nvarchar(50)
)
GO
CREATE TABLE tblManJob (
 strJBDocID nvarchar(50), strReference nvarchar(255), intType int
)
GO
CREATE TABLE tblManJobByProd (
 strJBDocID nvarchar(50), strPartNumber nvarchar(50), strLocation nvarchar(50), intCol4 int,
 decQty decimal(18,4), strPartDesc nvarchar(255), dteRevDate datetime, strCol8 nvarchar(50)
)
GO
CREATE TABLE tblManJobByProdSerial (
 strJBDocID nvarchar(50), strPartNumber nvarchar(50), strSerialNumber nvarchar(50), decQty decimal(18,4),
 strUnit nvarchar(50), bitExpiryDate bit, dteExpiryDate datetime, intSerialLotType int, lngBinId bigint
)
GO
CREATE TABLE tblManJobClose (
 lngID bigint IDENTITY(1,1), strJBDocID nvarchar(50), dteSystemDate datetime, strUserName nvarchar(50),
 intType int, strPartNumber nvarchar(50), decManQty decimal(18,4), decManQtyClosed decimal(18,4),
 decManUnitCost decimal(18,4), decManAmount decimal(18,4), lngJourID bigint, decLRC decimal(18,4),
 decActualCost decimal(18,4), decStandardCost decimal(18,4), bitManStandardCost bit, dteJournalDate datetime,
 strFileName nvarchar(255)
)
GO
CREATE TABLE tblManJobCloseBin (
 strInvDocID nvarchar(50), intLineNo int, lngBinId bigint, decQty decimal(18,4)
)
GO
CREATE TABLE tblManWIP (
 lngID bigint IDENTITY(1,1), strWIPDocID nvarchar(50), strJBDocID nvarchar(50), lngInvTrackID bigint,
 lngJourID bigint, dteSystemDate datetime, dteJournalDate datetime, strUserName nvarchar(50), intType int,
 strFileName nvarchar(255)
)
GO
CREATE TABLE tblManWIPCompInv (
 strWIPDocID nvarchar(50), intLineNo int, strPartNumber nvarchar(50), strLocName nvarchar(50),
 decQty decimal(18,4), decUnitCost decimal(18,4), decPostAmount decimal(18,4), lngBinId bigint
)
GO
CREATE TABLE tblManWIPCompLab (
 strWIPDocID nvarchar(50), intLineNo int, strCode nvarchar(50), strDesc nvarchar(255), decQty decimal(18,4),
 decUnitCost decimal(18,4), decPostAmount decimal(18,4)
)
GO
CREATE TABLE tblManWIPCompMach (
 strWIPDocID nvarchar(50), intLineNo int, strCode nvarchar(50), strDesc nvarchar(255), decQty decimal(18,4),
 decUnitCost decimal(18,4), decPostAmount decimal(18,4)
)
GO
CREATE TABLE tblManWIPCompOverhead (
 strWIPDocID nvarchar(50), decPostAmount decimal(18,4)
)
GO
CREATE TABLE tblContacts (
 lngID bigint, strCustName nvarchar(50), strName nvarchar(50), intJobTitle int, strJobTitle nvarchar(50),
 strTel nvarchar(50), strCell nvarchar(50), strFax nvarchar(50), strEmail nvarchar(255),
 strStreet1 nvarchar(255), strStreet2 nvarchar(255), strCity nvarchar(50), strProvince nvarchar(50),
 strPostal nvarchar(50), strFacebook nvarchar(255), strLinkedIn nvarchar(255), strSkype nvarchar(255),
 strNotes nvarchar(max)
)
GO
CREATE TABLE tblTargets (
 strCustName nvarchar(50), decValue decimal(18,4), dteFiscalPeriod datetime
)
GO
CREATE TABLE tblVendTrans (
 lngVendTrID bigint, strVendName nvarchar(50), dteSystemDate datetime, strUserName nvarchar(50),
 strInvPDocID nvarchar(50), strPoNumber nvarchar(50), decInvAmount decimal(18,4), strCurrency nvarchar(50),
 lngID bigint, dteJournalDate datetime, decAmount decimal(18,4), intTransType int,
 decAmtOwingAtTime decimal(18,4), bitReversed bit
)
GO
CREATE TABLE tblOrderDoc (
 strOrdDocID nvarchar(50), strOrdFQDocID nvarchar(50), dteSystemDate datetime, dteJournalDate datetime,
 dteRequired datetime, strUserName nvarchar(50), strCustName nvarchar(50), strSoldTo nvarchar(255),
 strShipTo nvarchar(255), strReference nvarchar(255), strSalesName nvarchar(50), strTerm nvarchar(50),
 intDept int, strCurrency nvarchar(50), bitIsForeign bit, decExchange decimal(18,6), decSubTotal decimal(18,4),
 decVAT decimal(18,4), decTotal decimal(18,4), decSubTotalF decimal(18,4), decVATF decimal(18,4),
 decTotalF decimal(18,4), decDiscPerc decimal(18,4), decDiscAmt decimal(18,4), decDiscAmtF decimal(18,4),
 decDeliveryCost decimal(18,4), decDeliveryCostF decimal(18,4), strSubFormated nvarchar(50),
 strVATFormatted nvarchar(50), strTotFormatted nvarchar(50), strDiscFormatted nvarchar(50),
 strDeliveryCostFormatted nvarchar(50), strNotes nvarchar(max), strAddInfo nvarchar(max), bitPrinted bit,
 bitEmailed bit, bitCleared bit, bitBookmark bit, strStatusTypeCode nvarchar(50), strCNReasonCode nvarchar(50),
 strSOReasonCode nvarchar(50), bitIsRepair bit, strDelMethodCode nvarchar(50), decTotalWeight decimal(18,4),
 decTotalVolWeight decimal(18,4), bitShipmentsAuditTrail bit, intRevisionNumber int, bitIsLayby bit,
 strStoreNumber nvarchar(50), strEDI nvarchar(50), CustomerSignature varbinary(max), bitIsFromWorkshop bit,
 bitNewsSubscribed bit, strEmail nvarchar(255), varDocumentSignature varbinary(max),
 uidSessionID uniqueidentifier, dteRowUpdated datetime, strField1 nvarchar(50), strField2 nvarchar(50),
 strField3 nvarchar(50), strField4 nvarchar(50), strField5 nvarchar(50), strField6 nvarchar(50),
 strField7 nvarchar(50), strField8 nvarchar(50), strField9 nvarchar(50), strField10 nvarchar(50),
 strField11 nvarchar(50), strField12 nvarchar(50), dteField13 datetime, dteField14 datetime
)
GO
CREATE TABLE tblOrderDocDT (
 strOrdDocID nvarchar(50), intLineNo int, strPartNumber nvarchar(50), strLocation nvarchar(50),
 strPartDesc nvarchar(255), decQty decimal(18,4), decQtyRemaining decimal(18,4), decStockQty decimal(18,4),
 decStockQtyRemain decimal(18,4), strUnit nvarchar(50), strTaxCode nvarchar(50), imgTaxObj varbinary(max),
 decPriceEaExc decimal(18,4), decLineTotExc decimal(18,4), decLineTaxAmt decimal(18,4),
 decPriceEaInc decimal(18,4), decLineTotInc decimal(18,4), decPriceEaExcF decimal(18,4),
 decLineTotExcF decimal(18,4), decLineTaxAmtF decimal(18,4), decEaIncTaxF decimal(18,4),
 decTotIncTaxF decimal(18,4), decLineDiscPerc decimal(18,4), decLineDiscAmt decimal(18,4),
 decLineDiscAmtF decimal(18,4), bitDiscountTax bit, decBuyoutCost decimal(18,4), decItemWeight decimal(18,4),
 bitContainerItem bit, bitDelCost bit, intBillingMethod int, uidTransactionFieldID uniqueidentifier,
 uidContainerItem uniqueidentifier, strLineField1 nvarchar(50), strLineField2 nvarchar(50),
 strLineField3 nvarchar(50), strLineField4 nvarchar(50), strLineField5 nvarchar(50),
 strLineField6 nvarchar(50), strLineField7 nvarchar(50), strLineField8 nvarchar(50),
 strLineField9 nvarchar(50), strLineField10 nvarchar(50), strLineField11 nvarchar(50),
 strLineField12 nvarchar(50)
)
GO
CREATE TABLE tblDocuments (
 lngDocumentID bigint IDENTITY(1,1), strDocumentNumber nvarchar(50), strFileName nvarchar(255),
 strDescription nvarchar(255), strExtension nvarchar(50), varFile varbinary(max), dteModified datetime,
 strType nvarchar(50), intSize bigint, strUserName nvarchar(50), bitEnc bit, intAttachOn int
)
GO
CREATE TABLE tblUsersSets (
 strUserName nvarchar(50), strKey nvarchar(50), strSetting nvarchar(255), intSetting int, decSetting decimal(18,4),
 dteSetting datetime, bitSetting bit
)
GO
INSERT INTO tblVersion (intVersion, intCol2, intYear, strCol4, intDBVersion, uidCol6, intCol7, bitServerRunning) VALUES
 (1297, 1297, 2023, '1.0', 3, 'A1C3E5F7-0B2D-4F6A-8C1E-3A5B7D9F1C2E', 100081, 0)
GO
INSERT INTO tblCompany (strName, strCountry, strCountryCode, dteYearStarts, dteYearEnds, dteLYStarted, dteLYEnded, dteEarliestTran, intFiscalYr, dtePeriodClose) VALUES
 ('Sample Enterprise', 'South Africa', 'ZA', '2026-03-01 00:00:00.000', '2027-02-28 00:00:00.000', '2025-03-01 00:00:00.000', '2026-02-28 00:00:00.000', '2025-03-01 00:00:00.000', 2027, '2026-02-28 00:00:00.000')
GO
INSERT INTO tblCoOpts (bitIsVectaRead, bitManPromtekRead, strManPromtekLoc, bitEasyRosterDatabaseUpdate, bitManStandardCost, bitNonIntegrated, bitARDelAdvSO, bitNegInv, bitNegInvMovingAvg, bitInvExtDescOnSI, bitInvExtDescOnSO, bitInvExtDescOnSQ, bitInvExtDescOnSFHQ, bitInvExtDescOnCR, bitInvExtDescOnPI, bitInvExtDescOnPO, bitInvExtDescOnPQ, bitInvExtDescOnBRQ, strDimUnitOfMeasure) VALUES
 (0, 0, 'MAIN', 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 'mm')
GO
INSERT INTO tblPOSOpts (bitActivateERPIntegration, bitERPAR) VALUES
 (0, 0)
GO
INSERT INTO tblCurrency (strCurrency, strCurrName, strCurrSymbol, bitHome, dteUpdateTime, bitUpdateMon, bitUpdateTue, bitUpdateWed, bitUpdateThu, bitUpdateFri, bitUpdateSat, bitUpdateSun) VALUES
 ('ZAR', 'South African Rand', 'R', 1, '08:00', 0, 0, 0, 0, 0, 0, 0),
 ('USD', 'US Dollar', '$', 0, '08:00', 1, 1, 1, 1, 1, 0, 0)
GO
INSERT INTO tblCurrencyExc (strCurrency, dteDate, decRate, decMinRate, decMaxRate) VALUES
 ('USD', '2026-03-01 00:00:00.000', 18.5, 18.0, 19.0)
GO
INSERT INTO tblAccountType (intAcctTypeID, strAcctType) VALUES
 (1, 'Assets'),
 (2, 'Liabilities'),
 (3, 'Equity'),
 (4, 'Revenue'),
 (5, 'Expenses')
GO
INSERT INTO tblAccountsLegend (intAccType, intGLNumberFrom, intGLNumberTo) VALUES
 (1, 1000, 1999),
 (2, 2000, 2999),
 (3, 3000, 3999),
 (4, 4000, 4999),
 (5, 5000, 5999)
GO
INSERT INTO tblAccounts (intGLNumber, strDesc, intAccType, intAccClass, decBalance, bitIsLinkedAccount, bitLinkREarnings, bitLinkCEarnings, bitLinkAP, bitLinkPurDisc, bitLinkAR, bitLinkSalesDisc, bitLinkAssCosts, bitLinkAdjWriteOff, bitDefBank, bitLinkPrePay, bitLinkDeposit, bitLinkExc, bitLinkGRV, bitLinkAddCost, bitLinkDelAdvice, bitLinkWIP, bitLinkManStandardCost) VALUES
 (1000, 'Bank', 1, 0, 0, 1, 0, 0, 0, 0, 0, 0, 0, 0, 1, 0, 0, 0, 0, 0, 0, 0, 0),
 (1100, 'Accounts Receivable', 1, 0, 0, 1, 0, 0, 0, 0, 1, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0),
 (1200, 'Inventory', 1, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0),
 (2000, 'Accounts Payable', 2, 0, 0, 1, 0, 0, 1, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0),
 (2100, 'Goods Received', 2, 0, 0, 1, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 1, 0, 0, 0, 0),
 (3000, 'Retained Earnings', 3, 0, 0, 1, 1, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0),
 (3100, 'Current Earnings', 3, 0, 0, 1, 0, 1, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0),
 (4000, 'Sales', 4, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0),
 (5000, 'Cost of Sales', 5, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0),
 (5100, 'Stock Adjustments', 5, 0, 0, 1, 0, 0, 0, 0, 0, 0, 0, 1, 0, 0, 0, 0, 0, 0, 0, 0, 0),
 (5200, 'Exchange Differences', 5, 0, 0, 1, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 1, 0, 0, 0, 0, 0)
GO
INSERT INTO tblAccountSets (strAcctSet, intGLAsset, intGLRevenue, intGLExpCOGS, intGLVariance) VALUES
 ('Default', 1200, 4000, 5000, 5100)
GO
INSERT INTO tblDepartments (intDept, strDesc) VALUES
 (1, 'Head Office')
GO
INSERT INTO tblTaxCodes (strTaxCode) VALUES
 ('VAT')
GO
INSERT INTO tblTerms (strTerm, intCol2, intCol3, intCol4, intCol5, intCol6, intCol7, intCol8, intCol9, intCol10, intCol11, intCol12, intCol13, intCol14, intCol15) VALUES
 ('30 Days From Invoice', 2, 30, 0, 0, 10, 0, 0, 0, 1, 1, 0, 1, 0, 0)
GO
INSERT INTO tblInvLoc (strLocName) VALUES
 ('MAIN')
GO
INSERT INTO tblInvCat (strCategory, bitDefault) VALUES
 ('General', 1)
GO
INSERT INTO tblInv (strPartNumber, strDesc, strCategory, intType, bitInvSerialType, strInvSerialType, strBarcode, bitInactive, bitOtherCmp, decBuyToStock, decLastPPUnit, decSumOnHand, decSumAvail, decSumValue, strUnitOfMeasure, bitAutoBuild, bitAutoBuildSameLoc, decSumCOGSYTD, decSumAmtSoldYTD, decSumQtySoldYTD, intSumNumTransYTD) VALUES
 ('BOLT-10', 'Bolt 10mm', 'General', 1, 0, '', 'BC0001', 0, 0, 1, 2.5, 100, 100, 250.0, 'EA', 0, 0, 0, 0, 0, 0),
 ('NUT-10', 'Nut 10mm', 'General', 1, 0, '', 'BC0002', 0, 0, 1, 1.2, 150, 150, 180.0, 'EA', 0, 0, 0, 0, 0, 0),
 ('WASHER-10', 'Washer 10mm', 'General', 1, 0, '', 'BC0003', 0, 0, 1, 0.4, 200, 200, 80.0, 'EA', 0, 0, 0, 0, 0, 0)
GO
INSERT INTO tblInvExt (strPartNumber, strLocName, strAcctSet, bitDefault, bitInactive, decOnHand, decAvail, decValue) VALUES
 ('BOLT-10', 'MAIN', 'Default', 1, 0, 100, 100, 250.0),
 ('NUT-10', 'MAIN', 'Default', 1, 0, 150, 150, 180.0),
 ('WASHER-10', 'MAIN', 'Default', 1, 0, 200, 200, 80.0)
GO
INSERT INTO tblPriceData (strPricelist, strDesc, bitInactive, bitPriceIncl, strTaxCode) VALUES
 ('Retail', 'Retail Prices', 0, 0, 'VAT')
GO
INSERT INTO tblPricelists (uidPriceBasedID, strPricelist, intPriceListType, decPercentage, intRoundPrices, bitUpdateSellingPrice, bitOnlySellingPriceIncrease, bitShowZeroSellingPrice) VALUES
 ('D2B1A6C4-5E7F-4A8B-9C0D-1E2F3A4B5C6D', 'Retail', 0, 0, 0, 0, 0, 0)
GO
INSERT INTO tblPriceListsByDate (uidPriceBasedID, strPricelist, dteStartDate, dteFinishDate, bitInactive) VALUES
 ('D2B1A6C4-5E7F-4A8B-9C0D-1E2F3A4B5C6D', 'Retail', '2026-03-01 00:00:00.000', '2027-02-28 00:00:00.000', 0)
GO
INSERT INTO tblInvPrice (uidPriceBasedID, strPartNumber, strPricelist, decSelling, decEstLocalCost, decEstImportCost) VALUES
 ('D2B1A6C4-5E7F-4A8B-9C0D-1E2F3A4B5C6D', 'BOLT-10', 'Retail', 5.0, 2.5, 0),
 ('D2B1A6C4-5E7F-4A8B-9C0D-1E2F3A4B5C6D', 'NUT-10', 'Retail', 2.4, 1.2, 0),
 ('D2B1A6C4-5E7F-4A8B-9C0D-1E2F3A4B5C6D', 'WASHER-10', 'Retail', 0.8, 0.4, 0)
GO
INSERT INTO tblCustomers (strCustName, strContact, strStreet1, strStreet2, strCity, strProvince, strPostal, strCountry, strCountryCode, strPhone, strEmail, decBalDue, decYTDPurch, decOpenOrders, bitCreditCtrl, decCreditLimit, bitCreditHold, bitInactive, dteSince, dteUpdated, uID, strTerm, strCurrency, strPricelist, strTaxCode, intDept) VALUES
 ('Acme Traders', 'Jane Smith', '12 Main Road', '', 'Cape Town', 'Western Cape', '8001', 'South Africa', 'ZA', '021 555 0100', 'acme@example.com', 0, 0, 0, 0, 0, 0, 0, '2026-03-01 00:00:00.000', '2026-03-01 00:00:00.000', 'B1D2F3A4-5C6E-4F70-8192-A3B4C5D6E7F8', '30 Days From Invoice', 'ZAR', 'Retail', 'VAT', 1),
 ('Bright Hardware', 'Peter Jones', '4 Long Street', '', 'Durban', 'KwaZulu-Natal', '4001', 'South Africa', 'ZA', '031 555 0100', 'bright@example.com', 0, 0, 0, 0, 0, 0, 0, '2026-03-01 00:00:00.000', '2026-03-01 00:00:00.000', 'C2E3A4B5-6D7F-4081-92A3-B4C5D6E7F809', '30 Days From Invoice', 'ZAR', 'Retail', 'VAT', 1),
 ('Coastal Builders', 'Mary Brown', '9 Beach Road', '', 'Port Elizabeth', 'Eastern Cape', '6001', 'South Africa', 'ZA', '041 555 0100', 'coastal@example.com', 0, 0, 0, 0, 0, 0, 0, '2026-03-01 00:00:00.000', '2026-03-01 00:00:00.000', 'D3F4B5C6-7E80-4192-A3B4-C5D6E7F8091A', '30 Days From Invoice', 'ZAR', 'Retail', 'VAT', 1)
GO
INSERT INTO tblVendors (strVendName, strVendDesc, strCity, strCurrency, bitInactive) VALUES
 ('Steel Supplies', 'Steel Supplies (Pty) Ltd', 'Johannesburg', 'ZAR', 0)
GO
INSERT INTO tblInvVend (strPartNumber, strVendName, strItemCode, strItemDesc, intWarrantyDays, decPrice, bitPreferred, decDiscPerc, decLandedCostFactor, decLocalPrice) VALUES
 ('BOLT-10', 'Steel Supplies', 'BOLT-10', 'Bolt 10mm', 0, 2.5, 1, 0, 0, 0),
 ('NUT-10', 'Steel Supplies', 'NUT-10', 'Nut 10mm', 0, 1.2, 1, 0, 0, 0),
 ('WASHER-10', 'Steel Supplies', 'WASHER-10', 'Washer 10mm', 0, 0.4, 1, 0, 0, 0)
GO
INSERT INTO tblContacts (lngID, strCustName, strName, strEmail, strCity) VALUES
 (1, 'Acme Traders', 'Jane Smith', 'jane@example.com', 'Cape Town')
GO
INSERT INTO tblTargets (strCustName, decValue, dteFiscalPeriod) VALUES
 ('Acme Traders', 50000, '2027-02-28 00:00:00.000')
GO
