CREATE TABLE tblDepositSlipDenom (
 decDenomination decimal(18,2), strDesc nvarchar(50), bitCoin bit
)
GO
INSERT INTO tblDepositSlipDenom (decDenomination, strDesc, bitCoin) VALUES
 (200, N'R200 note', 0), (100, N'R100 note', 0), (50, N'R50 note', 0), (20, N'R20 note', 0), (10, N'R10 note', 0),
 (5, N'R5 coin', 1), (2, N'R2 coin', 1), (1, N'R1 coin', 1), (0.5, N'50c coin', 1), (0.2, N'20c coin', 1), (0.1, N'10c coin', 1)
GO
