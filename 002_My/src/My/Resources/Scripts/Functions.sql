CREATE FUNCTION fnTblInvForLocJoin () RETURNS TABLE AS RETURN (
SELECT tblInv.strPartNumber, tblInvExt.strLocName, tblInvExt.strAcctSet, tblInv.intType, tblInv.bitAutoBuild,
 tblInv.bitAutoBuildSameLoc, tblInv.decLastPPUnit, tblInv.decBuyToStock
FROM tblInv LEFT JOIN tblInvExt ON tblInvExt.strPartNumber = tblInv.strPartNumber)
GO
CREATE FUNCTION fnAcctSetLocation (@strPartNumber nvarchar(50), @strLocName nvarchar(50)) RETURNS nvarchar(50) AS
BEGIN RETURN (SELECT strAcctSet FROM tblInvExt WHERE strPartNumber = @strPartNumber AND strLocName = @strLocName) END
GO
