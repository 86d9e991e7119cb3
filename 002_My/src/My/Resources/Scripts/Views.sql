CREATE VIEW [Vecta.VectaOptions] AS
SELECT 'CompanyName' AS Code, 'Company Name' AS Description, strName AS Value FROM tblCompany
UNION ALL SELECT 'HomeCurrency', 'Home Currency', strCurrency FROM tblCurrency WHERE bitHome = 1
GO
CREATE VIEW [Vecta.VectaPeriodOptions] AS
SELECT intFiscalYr, dteYearStarts AS dteYearStart, dteYearEnds AS dteYearEnd, 'Financial Year' AS Description,
 dteEarliestTran, dtePeriodClose FROM tblCompany
GO
CREATE VIEW [Vecta.VectaCompany] AS
SELECT C.*, D.strDesc AS strDepartmentsDesc, V.strDesc AS strValueBasedDesc, M.strDesc AS strDelMethodDesc,
 T.strDesc AS strMatrixTypeDesc, AR.strDesc AS strDescAR, DP.strDesc AS strDescDEP,
 NULL AS strDistMethod, NULL AS strSalesName, NULL AS strCenter, NULL AS strPartialBackorders
FROM tblCustomers C
LEFT JOIN tblDepartments D ON D.intDept = C.intDept
LEFT JOIN tblValueBased V ON V.strValueBased = C.strValueBased
LEFT JOIN tblDeliveryMethods M ON M.strDelMethodCode = C.strDelMethodCode
LEFT JOIN tblTradeDiscMatrix T ON T.strMatrixType = C.strMatrixType
LEFT JOIN tblAccounts AR ON AR.intGLNumber = C.intGLNumberAR
LEFT JOIN tblAccounts DP ON DP.intGLNumber = C.intGLNumberDeposit
GO
CREATE VIEW [Vecta.VectaContact] AS
SELECT * FROM tblContacts
GO
CREATE VIEW [Vecta.VectaProduct] AS
SELECT * FROM tblInv
GO
CREATE VIEW [Vecta.VectaProductGroup] AS
SELECT strCategory, strSubCategory, strGroupSubCategory, strDesc FROM tblInvCat
GO
CREATE VIEW [Vecta.VectaVendorAnalysis] AS
SELECT strVendName, strVendDesc FROM tblVendors
GO
CREATE VIEW [Vecta.VectaInvoice] AS
SELECT H.*,
 L.intLineNo, L.strPartNumber, L.strPartDesc, L.strLocation, L.decQty, L.decStockQty, L.strUnit, L.strTaxCode,
 L.decPriceEaExc, L.decLineTotExc, L.decLineTaxAmt, L.decPriceEaInc, L.decLineTotInc, L.decLineDiscPerc,
 L.bitDiscountTax, L.decLineDiscAmt, L.decPriceEaExcF, L.decLineTotExcF, L.decLineTaxAmtF, L.decEaIncTaxF,
 L.decTotIncTaxF, L.decLineDiscAmtF, L.strLineField1, L.strLineField2, L.strLineField3, L.strLineField4,
 L.strLineField5, L.strLineField6, L.strLineField7, L.strLineField8, L.strLineField9, L.strLineField10,
 L.strLineField11, L.strLineField12, I.intType, I.strTypeDesc, I.strStockUnit, I.decStandardCost,
 I.decLastPPUnit
FROM tblInvoiceDoc H
INNER JOIN tblInvoiceDocDT L ON L.strInvDocID = H.strInvDocID
LEFT JOIN tblInv I ON I.strPartNumber = L.strPartNumber
GO
CREATE VIEW [Vecta.VectaTarget] AS
SELECT * FROM tblTargets
GO
CREATE VIEW [Vecta.VectaOrder] AS
SELECT H.*,
 L.intLineNo, L.strPartNumber, L.strLocation, L.strPartDesc, L.decQty, L.decQtyRemaining, L.decStockQty,
 L.decStockQtyRemain, L.strUnit, L.strTaxCode, L.imgTaxObj, L.decPriceEaExc, L.decLineTotExc, L.decLineTaxAmt,
 L.decPriceEaInc, L.decLineTotInc, L.decPriceEaExcF, L.decLineTotExcF, L.decLineTaxAmtF, L.decEaIncTaxF,
 L.decTotIncTaxF, L.decLineDiscPerc, L.decLineDiscAmt, L.decLineDiscAmtF, L.bitDiscountTax, L.decBuyoutCost,
 L.decItemWeight, L.bitContainerItem, L.bitDelCost, L.intBillingMethod, L.uidTransactionFieldID,
 L.uidContainerItem, L.strLineField1, L.strLineField2, L.strLineField3, L.strLineField4, L.strLineField5,
 L.strLineField6, L.strLineField7, L.strLineField8, L.strLineField9, L.strLineField10, L.strLineField11,
 L.strLineField12, I.intType, I.strStockUnit, I.decVolumetricWeight, I.strField1 AS strInvField1,
 I.strField2 AS strInvField2, I.strField3 AS strInvField3, I.strField4 AS strInvField4,
 I.strField5 AS strInvField5, I.strField6 AS strInvField6
FROM tblOrderDoc H
INNER JOIN tblOrderDocDT L ON L.strOrdDocID = H.strOrdDocID
LEFT JOIN tblInv I ON I.strPartNumber = L.strPartNumber
WHERE SUBSTRING(H.strOrdDocID, 1, 2) = 'SO'
GO
CREATE VIEW [Vecta.VectaQuote] AS
SELECT H.*,
 L.intLineNo, L.strPartNumber, L.strLocation, L.strPartDesc, L.decQty, L.decQtyRemaining, L.decStockQty,
 L.decStockQtyRemain, L.strUnit, L.strTaxCode, L.imgTaxObj, L.decPriceEaExc, L.decLineTotExc, L.decLineTaxAmt,
 L.decPriceEaInc, L.decLineTotInc, L.decPriceEaExcF, L.decLineTotExcF, L.decLineTaxAmtF, L.decEaIncTaxF,
 L.decTotIncTaxF, L.decLineDiscPerc, L.decLineDiscAmt, L.decLineDiscAmtF, L.bitDiscountTax, L.decBuyoutCost,
 L.decItemWeight, L.bitContainerItem, L.bitDelCost, L.intBillingMethod, L.uidTransactionFieldID,
 L.uidContainerItem, L.strLineField1, L.strLineField2, L.strLineField3, L.strLineField4, L.strLineField5,
 L.strLineField6, L.strLineField7, L.strLineField8, L.strLineField9, L.strLineField10, L.strLineField11,
 L.strLineField12, I.intType, I.strStockUnit, I.decVolumetricWeight, I.strField1 AS strInvField1,
 I.strField2 AS strInvField2, I.strField3 AS strInvField3, I.strField4 AS strInvField4,
 I.strField5 AS strInvField5, I.strField6 AS strInvField6
FROM tblOrderDoc H
INNER JOIN tblOrderDocDT L ON L.strOrdDocID = H.strOrdDocID
LEFT JOIN tblInv I ON I.strPartNumber = L.strPartNumber
WHERE SUBSTRING(H.strOrdDocID, 1, 2) = 'SQ'
GO
CREATE VIEW [Vecta.VectaSupplier] AS
SELECT * FROM tblVendors
GO
CREATE VIEW [Vecta.VectaVendorTrans] AS
SELECT * FROM tblVendTrans
GO
CREATE VIEW [Vecta.VectaProductVendor] AS
SELECT strPartNumber, strVendName, strItemCode, strItemDesc, intWarrantyDays, decPrice, bitPreferred,
 decDiscPerc, decLocalPrice, decLandedCostFactor FROM tblInvVend
GO
