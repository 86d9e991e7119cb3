ALTER TABLE tblVersion ADD intCol7 int, bitServerRunning bit
GO
UPDATE tblVersion SET intCol7 = 100081, bitServerRunning = 0
GO
ALTER TABLE tblCompany ADD intFiscalYr int, dtePeriodClose datetime
GO
ALTER TABLE tblDepartments ADD strDesc nvarchar(255)
GO
ALTER TABLE tblTradeDiscMatrix ADD strDesc nvarchar(255)
GO
ALTER TABLE tblValueBased ADD strDesc nvarchar(255)
GO
ALTER TABLE tblDeliveryMethods ADD strDesc nvarchar(255)
GO
ALTER TABLE tblVendors ADD
 uID uniqueidentifier, strVendDesc nvarchar(255), strStreet1 nvarchar(255), strStreet2 nvarchar(255),
 strCity nvarchar(50), strProvince nvarchar(50), strPostal nvarchar(50), strPhone nvarchar(50),
 strCellPhone nvarchar(50), strFax nvarchar(50), strEmail nvarchar(255), strVAT nvarchar(50),
 strCK nvarchar(50), decBalDue decimal(18,4), decYTDPurch decimal(18,4), decOpenOrders decimal(18,4),
 intDelMethod int, bitInventoryVendor bit, bitExpenseVendor bit, intExpAcct int, bitInactive bit,
 dteLastUpdated datetime, strContact nvarchar(50), strField1 nvarchar(50), strField2 nvarchar(50),
 strField3 nvarchar(50), strField4 nvarchar(50), strField5 nvarchar(50), strField6 nvarchar(50),
 strTaxCode nvarchar(50), dteSince datetime, strNotes nvarchar(max), strCountry nvarchar(50),
 strTerm nvarchar(50), intDept int, strCurrency nvarchar(50), decBalDueF decimal(18,4),
 decYTDPurchF decimal(18,4), decOpenOrdersF decimal(18,4), strField7 nvarchar(50), strField8 nvarchar(50),
 strField9 nvarchar(50), strField10 nvarchar(50), strField11 nvarchar(50), strField12 nvarchar(50),
 strVendCategory nvarchar(50), strCountryCode nvarchar(50), strTenderType nvarchar(50),
 decTradeDiscPerc decimal(18,4), strWebsite nvarchar(255)
GO
ALTER TABLE tblInvCat ADD
 strSubCategory nvarchar(50), strGroupSubCategory nvarchar(50), strDesc nvarchar(255)
GO
ALTER TABLE tblInv ADD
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
GO
ALTER TABLE tblInvTracking ADD
 dteSystemDate datetime, dteJournalDate datetime, strUserName nvarchar(50), lngJourID bigint, intModule int,
 strSource nvarchar(50), strDesc nvarchar(255), intEntryType int
GO
CREATE TABLE tblInvTrackingDT (
 lngInvTrackID bigint, intLineNo int, strPartNumber nvarchar(50), strLocName nvarchar(50), decQty decimal(18,4),
 decValue decimal(18,4)
)
GO
ALTER TABLE tblInvoiceDoc ADD
 lngJourID bigint, dteRequired datetime, strSoldTo nvarchar(255), strShipTo nvarchar(255),
 strPaidBy nvarchar(50), intAccount int, strAddInfo nvarchar(max), strTerm nvarchar(50), intDept int,
 strStatusTypeCode nvarchar(50), strCNReasonCode nvarchar(50), decDiscPerc decimal(18,4),
 decDiscAmt decimal(18,4), decDeliveryCost decimal(18,4), strCurrency nvarchar(50), bitIsForeign bit,
 decExchange decimal(18,6), decSubTotalF decimal(18,4), decVATF decimal(18,4), decTotalF decimal(18,4),
 decDiscAmtF decimal(18,4), decDeliveryCostF decimal(18,4), strField1 nvarchar(50), strField2 nvarchar(50),
 strField3 nvarchar(50), strField4 nvarchar(50), strField5 nvarchar(50), strField6 nvarchar(50),
 strField7 nvarchar(50), strField8 nvarchar(50), strField9 nvarchar(50), strField10 nvarchar(50),
 strField11 nvarchar(50), strField12 nvarchar(50), dteField13 datetime, dteField14 datetime
GO
ALTER TABLE tblInvoiceDocDT ADD
 strPartDesc nvarchar(255), strLocation nvarchar(50), decStockQty decimal(18,4), decLineTotInc decimal(18,4),
 bitDiscountTax bit, decPriceEaExcF decimal(18,4), decLineTotExcF decimal(18,4), decLineTaxAmtF decimal(18,4),
 decEaIncTaxF decimal(18,4), decTotIncTaxF decimal(18,4), decLineDiscAmtF decimal(18,4),
 strLineField1 nvarchar(50), strLineField2 nvarchar(50), strLineField3 nvarchar(50),
 strLineField4 nvarchar(50), strLineField5 nvarchar(50), strLineField6 nvarchar(50),
 strLineField7 nvarchar(50), strLineField8 nvarchar(50), strLineField9 nvarchar(50),
 strLineField10 nvarchar(50), strLineField11 nvarchar(50), strLineField12 nvarchar(50)
GO
