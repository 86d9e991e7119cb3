CREATE TYPE typDocuments AS TABLE (
 lngDocumentID bigint, strDocumentNumber nvarchar(50), strFileName nvarchar(255), strDescription nvarchar(255),
 strExtension nvarchar(50), varFile varbinary(max), dteModified datetime, strType nvarchar(50), intSize bigint,
 strUserName nvarchar(50), bitEnc bit, intAttachOn int
)
GO
CREATE PROCEDURE prImportPODViaService @tblDocuments typDocuments READONLY AS
INSERT INTO tblDocuments (strDocumentNumber, strFileName, strDescription, strExtension, varFile, dteModified, strType, intSize, strUserName, bitEnc, intAttachOn)
SELECT strDocumentNumber, strFileName, strDescription, strExtension, varFile, dteModified, strType, intSize, strUserName, bitEnc, intAttachOn FROM @tblDocuments
GO
