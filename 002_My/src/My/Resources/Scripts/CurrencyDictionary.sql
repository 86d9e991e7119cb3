INSERT INTO tblCurrency (strCurrency, strCurrName, strCurrSymbol, bitHome) VALUES
 (N'ZAR', N'South African Rand', N'R', 0),
 (N'USD', N'US Dollar', N'$', 0),
 (N'EUR', N'Euro', N'€', 0),
 (N'GBP', N'British Pound', N'£', 0),
 (N'AUD', N'Australian Dollar', N'A$', 0),
 (N'BWP', N'Botswana Pula', N'P', 0)
