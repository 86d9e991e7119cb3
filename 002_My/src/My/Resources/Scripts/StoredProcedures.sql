CREATE TYPE typDocuments AS TABLE (
 lngDocumentID bigint, strDocumentNumber nvarchar(50), strFileName nvarchar(255), strDescription nvarchar(255),
 strExtension nvarchar(50), varFile varbinary(max), dteModified datetime, strType nvarchar(50), intSize bigint,
 strUserName nvarchar(50), bitEnc bit, intAttachOn int
)
GO
CREATE PROCEDURE prImportPODViaService @tblDocuments typDocuments READONLY AS
INSERT INTO tblDocuments (strDocumentNumber, strFileName, strDescription, strExtension, varFile, dteModified, strType, intSize, strUserName, bitEnc, intAttachOn)
SELECT strDocumentNumber, strFileName, strDescription, strExtension, varFile, dteModified, strType, intSize, strUserName, bitEnc, intAttachOn FROM @tblDocuments n
WHERE NOT EXISTS (SELECT 1 FROM tblDocuments d WHERE d.strDocumentNumber = n.strDocumentNumber AND d.strFileName = n.strFileName)
GO
CREATE TYPE typInvEntries AS TABLE (
 PartNumber nvarchar(50), Location nvarchar(50), [LineNo] int, Qty decimal(18,4), AmountAsset decimal(18,4),
 AmountRevenue decimal(18,4), AmountExp decimal(18,4), AmountVarianceIsCredit bit, AmountVariance decimal(18,4),
 OnHandQty decimal(18,4), RevenueAccountIsOperating bit, ExpenseAccountIsOperating bit, VarianceAccountIsOperating bit,
 DiscountTax bit, StandardCost decimal(18,4), LastReceivedCost decimal(18,4), IsService bit, IsBuyout bit, MainLineNo int,
 AmountCOGS int
)
GO
CREATE TYPE typInvBinEntries AS TABLE (
 lngBinId bigint, [LineNo] int, Qty decimal(18,4), OnHandQty decimal(18,4), IsService bit, IsBuyout bit,
 PartNumber nvarchar(50), Location nvarchar(50), MainLineNo int
)
GO
CREATE PROCEDURE uCommitInvTrans @SQID bigint, @SQSysDate datetime, @SQJourDate datetime, @SQUser nvarchar(50), @SQJourID bigint,
 @SQModule int, @SQSource nvarchar(50), @SQDesc nvarchar(255), @SQInvEntryType int, @SQInvEntryTypeSales int,
 @SQInvEntryTypeSalesDeliveryAdvice int, @SQInvEntryTypePurchases int, @SQInvEntryTypeAdjustments int,
 @AddingEntries typInvEntries READONLY, @RemovingEntries typInvEntries READONLY, @AddingBinEntries typInvBinEntries READONLY,
 @RemovingBinEntries typInvBinEntries READONLY, @MessageOUT varchar(1000) OUTPUT AS
INSERT INTO tblInvTracking (lngInvTrackID, dteSystemDate, dteJournalDate, strUserName, lngJourID, intModule, strSource, strDesc, intEntryType)
VALUES (@SQID, @SQSysDate, @SQJourDate, @SQUser, @SQJourID, @SQModule, @SQSource, @SQDesc, @SQInvEntryType);
INSERT INTO tblInvTrackingDT (lngInvTrackID, intLineNo, strPartNumber, strLocName, decQty, decValue)
SELECT @SQID, [LineNo], PartNumber, Location, Qty, AmountAsset FROM @AddingEntries;
INSERT INTO tblInvTrackingDT (lngInvTrackID, intLineNo, strPartNumber, strLocName, decQty, decValue)
SELECT @SQID, [LineNo], PartNumber, Location, -Qty, -AmountAsset FROM @RemovingEntries;
UPDATE tblInvExtBin SET
 decOnHand = decOnHand + ISNULL((SELECT SUM(Qty) FROM @AddingBinEntries B WHERE B.lngBinId = tblInvExtBin.lngBinId AND B.PartNumber = tblInvExtBin.strPartNumber AND B.Location = tblInvExtBin.strLocName), 0)
  - ISNULL((SELECT SUM(Qty) FROM @RemovingBinEntries B WHERE B.lngBinId = tblInvExtBin.lngBinId AND B.PartNumber = tblInvExtBin.strPartNumber AND B.Location = tblInvExtBin.strLocName), 0),
 decAvail = decAvail + ISNULL((SELECT SUM(Qty) FROM @AddingBinEntries B WHERE B.lngBinId = tblInvExtBin.lngBinId AND B.PartNumber = tblInvExtBin.strPartNumber AND B.Location = tblInvExtBin.strLocName), 0)
  - ISNULL((SELECT SUM(Qty) FROM @RemovingBinEntries B WHERE B.lngBinId = tblInvExtBin.lngBinId AND B.PartNumber = tblInvExtBin.strPartNumber AND B.Location = tblInvExtBin.strLocName), 0)
GO
CREATE PROCEDURE ReadCS_XML @XMLFile xml AS
SELECT M.c.value('(ItemCode)[1]', 'nvarchar(50)') AS strPartNumber, I.strDesc, M.c.value('(Location)[1]', 'nvarchar(50)') AS strLocName,
 M.c.value('(Quantity)[1]', 'decimal(18,4)') AS decQty, I.strUnitOfMeasure, I.decLastPPUnit, I.decBuyToStock, ISNULL(E.decValue, 0) AS decValue,
 ISNULL(E.decOnHand, 0) AS decOnHand, ISNULL(I.decStandardCost, 0) AS decStandardCost, I.bitInvSerialType,
 CASE WHEN M.c.value('count(SerialLot/Dimension)', 'int') > 0 THEN 1 ELSE 0 END AS bitDimensionExist,
 CASE WHEN ISNULL(I.strInvSerialType, '') <> '' THEN 1 ELSE 0 END AS bitSerialRequired
FROM @XMLFile.nodes('/StockMoves/StockMove') AS M(c)
LEFT JOIN tblInv I ON I.strPartNumber = M.c.value('(ItemCode)[1]', 'nvarchar(50)')
LEFT JOIN tblInvExt E ON E.strPartNumber = I.strPartNumber AND E.strLocName = M.c.value('(Location)[1]', 'nvarchar(50)');
SELECT S.c.value('(../ItemCode)[1]', 'nvarchar(50)') AS OriginItemCode, S.c.value('(Number)[1]', 'nvarchar(50)') AS strSerialNumber,
 S.c.value('(Quantity)[1]', 'decimal(18,4)') AS decQty, ISNULL(I.strUnitOfMeasure, '') AS strUnit, S.c.value('(../Location)[1]', 'nvarchar(50)') AS strLocName,
 CASE WHEN S.c.value('count(ExpiryDate)', 'int') > 0 THEN 1 ELSE 0 END AS bitExpiryDate, S.c.value('(ExpiryDate)[1]', 'datetime') AS dteExpiryDate,
 CASE WHEN I.strInvSerialType = 'Lot' THEN 1 ELSE 0 END AS intSerialLotType, I.strInvSerialType,
 CASE WHEN S.c.value('count(Dimension)', 'int') > 0 THEN 1 ELSE 0 END AS bitDimensionExist, ISNULL(S.c.value('(Dimension)[1]', 'nvarchar(255)'), '') AS strDimension
FROM @XMLFile.nodes('/StockMoves/StockMove/SerialLot') AS S(c)
LEFT JOIN tblInv I ON I.strPartNumber = S.c.value('(../ItemCode)[1]', 'nvarchar(50)')
GO
CREATE PROCEDURE ReadDO_XML @MyXML xml, @SQJBDocID nvarchar(50) AS
SELECT M.c.value('(ItemCode)[1]', 'nvarchar(50)') AS strPartNumber, I.strDesc, M.c.value('(Location)[1]', 'nvarchar(50)') AS strLocName,
 M.c.value('(Quantity)[1]', 'decimal(18,4)') AS decQty, I.strUnitOfMeasure, I.decLastPPUnit, I.decBuyToStock, ISNULL(E.decValue, 0) AS decValue,
 ISNULL(E.decOnHand, 0) AS decOnHand, ISNULL(I.decStandardCost, 0) AS decStandardCost, I.bitInvSerialType,
 CASE WHEN M.c.value('count(SerialLot/Dimension)', 'int') > 0 THEN 1 ELSE 0 END AS bitDimensionExist,
 CASE WHEN ISNULL(I.strInvSerialType, '') <> '' THEN 1 ELSE 0 END AS bitSerialRequired
FROM @MyXML.nodes('/ComponentResults/ComponentResult') AS M(c)
LEFT JOIN tblInv I ON I.strPartNumber = M.c.value('(ItemCode)[1]', 'nvarchar(50)')
LEFT JOIN tblInvExt E ON E.strPartNumber = I.strPartNumber AND E.strLocName = M.c.value('(Location)[1]', 'nvarchar(50)')
WHERE M.c.value('(WONumber)[1]', 'nvarchar(50)') = @SQJBDocID
ORDER BY M.c.value('(LineNumber)[1]', 'int');
SELECT S.c.value('(../ItemCode)[1]', 'nvarchar(50)') AS OriginItemCode, S.c.value('(Number)[1]', 'nvarchar(50)') AS strSerialNumber,
 S.c.value('(Quantity)[1]', 'decimal(18,4)') AS decQty, ISNULL(I.strUnitOfMeasure, '') AS strUnit, S.c.value('(../Location)[1]', 'nvarchar(50)') AS strLocName,
 CASE WHEN S.c.value('count(ExpiryDate)', 'int') > 0 THEN 1 ELSE 0 END AS bitExpiryDate, S.c.value('(ExpiryDate)[1]', 'datetime') AS dteExpiryDate,
 CASE WHEN I.strInvSerialType = 'Lot' THEN 1 ELSE 0 END AS intSerialLotType, I.strInvSerialType,
 CASE WHEN S.c.value('count(Dimension)', 'int') > 0 THEN 1 ELSE 0 END AS bitDimensionExist, ISNULL(S.c.value('(Dimension)[1]', 'nvarchar(255)'), '') AS strDimension,
 S.c.value('(../LineNumber)[1]', 'int') AS RowId
FROM @MyXML.nodes('/ComponentResults/ComponentResult/SerialLot') AS S(c)
LEFT JOIN tblInv I ON I.strPartNumber = S.c.value('(../ItemCode)[1]', 'nvarchar(50)')
WHERE S.c.value('(../WONumber)[1]', 'nvarchar(50)') = @SQJBDocID
GO
CREATE PROCEDURE ReadOP_XML @MyXML xml, @SQJBDocID nvarchar(50) AS
SELECT L.c.value('(Code)[1]', 'nvarchar(50)') AS strCode, L.c.value('(Description)[1]', 'nvarchar(255)') AS strDesc,
 L.c.value('(Time)[1]', 'decimal(18,4)') AS decQty, L.c.value('(Rate)[1]', 'decimal(18,4)') AS decUnitCost
FROM @MyXML.nodes('/OperatingTimeResults/OperatingTimeResult/Labour') AS L(c)
WHERE L.c.value('(../WONumber)[1]', 'nvarchar(50)') = @SQJBDocID;
SELECT M.c.value('(Code)[1]', 'nvarchar(50)') AS strCode, M.c.value('(Description)[1]', 'nvarchar(255)') AS strDesc,
 M.c.value('(Time)[1]', 'decimal(18,4)') AS decQty, M.c.value('(Rate)[1]', 'decimal(18,4)') AS decUnitCost
FROM @MyXML.nodes('/OperatingTimeResults/OperatingTimeResult/Machine') AS M(c)
WHERE M.c.value('(../WONumber)[1]', 'nvarchar(50)') = @SQJBDocID
GO
CREATE PROCEDURE ReadEN_XML @MyXML xml, @SQJBDocID nvarchar(50) AS
SELECT P.c.value('(ItemCode)[1]', 'nvarchar(50)') AS strPartNumber, I.strDesc, P.c.value('(Location)[1]', 'nvarchar(50)') AS strLocName,
 P.c.value('(Quantity)[1]', 'decimal(18,4)') AS decQty, ISNULL(I.strUnitOfMeasure, '') AS strUnitOfMeasure, I.decLastPPUnit, I.decBuyToStock,
 ISNULL(E.decValue, 0) AS decValue, ISNULL(E.decOnHand, 0) AS decOnHand, ISNULL(I.decStandardCost, 0) AS decStandardCost,
 (SELECT ISNULL(SUM(decManQtyClosed), 0) FROM tblManJobClose WHERE strJBDocID = @SQJBDocID AND strPartNumber = P.c.value('(ItemCode)[1]', 'nvarchar(50)')) AS decQtyClosed,
 I.bitInvSerialType, CASE WHEN P.c.value('count(SerialLot/Dimension)', 'int') > 0 THEN 1 ELSE 0 END AS bitDimensionExist,
 CASE WHEN ISNULL(I.strInvSerialType, '') <> '' THEN 1 ELSE 0 END AS bitSerialRequired,
 P.c.value('(OrderQuantity)[1]', 'decimal(18,4)') AS decQtyToManufacture, ISNULL(P.c.value('(Rework)[1]', 'bit'), 0) AS bitRework,
 P.c.value('(MovementDate)[1]', 'nvarchar(8)') AS strMovementDate, ISNULL(P.c.value('(Bin)[1]', 'nvarchar(50)'), '') AS strBinCode
FROM @MyXML.nodes('/ProductionOrderResults/ProductionOrderResult') AS P(c)
LEFT JOIN tblInv I ON I.strPartNumber = P.c.value('(ItemCode)[1]', 'nvarchar(50)')
LEFT JOIN tblInvExt E ON E.strPartNumber = I.strPartNumber AND E.strLocName = P.c.value('(Location)[1]', 'nvarchar(50)')
WHERE P.c.value('(WONumber)[1]', 'nvarchar(50)') = @SQJBDocID
ORDER BY P.c.value('(LineNumber)[1]', 'int');
SELECT S.c.value('(../LineNumber)[1]', 'int') AS RowId, S.c.value('(../ItemCode)[1]', 'nvarchar(50)') AS ItemCode,
 S.c.value('(Number)[1]', 'nvarchar(50)') AS strSerialNumber, S.c.value('(Quantity)[1]', 'decimal(18,4)') AS decQty,
 ISNULL(I.strUnitOfMeasure, '') AS strUnit, S.c.value('(../Location)[1]', 'nvarchar(50)') AS strLocName,
 CASE WHEN S.c.value('count(ExpiryDate)', 'int') > 0 THEN 1 ELSE 0 END AS bitExpiryDate, S.c.value('(ExpiryDate)[1]', 'nvarchar(8)') AS strExpiryDate,
 CASE WHEN I.strInvSerialType = 'Lot' THEN 1 ELSE 0 END AS intSerialLotType,
 CASE WHEN S.c.value('count(Dimension)', 'int') > 0 THEN 1 ELSE 0 END AS bitDimensionExist, I.strInvSerialType,
 ISNULL(S.c.value('(Dimension)[1]', 'nvarchar(255)'), '') AS strDimension
FROM @MyXML.nodes('/ProductionOrderResults/ProductionOrderResult/SerialLot') AS S(c)
LEFT JOIN tblInv I ON I.strPartNumber = S.c.value('(../ItemCode)[1]', 'nvarchar(50)')
WHERE S.c.value('(../WONumber)[1]', 'nvarchar(50)') = @SQJBDocID
GO
