-- Demo rows standing in for the back office's own data (GData tables).
-- Users: company 01: ADMIN / admin01 (administrator), USER1 / user01 (SIEI rights), USER2 / user02 (no right)
--        company 02: ADMIN / admin02 (administrator), USER1 / user02b (SIEI rights)
-- Mail server: a local SMTP sink on 127.0.0.1 port 2525.

INSERT INTO Company (Code, Name, ConfigCode, WithDongle, Mail, MailServerName, MailServerPort, MailServerLogin, MailServerPwd, MailSSL, Logo)
VALUES ('01', 'Demo Mountain Lifts', NULL, 0, 'dta@company01.test', '127.0.0.1', 2525, '', '', 0, NULL);
INSERT INTO Company (Code, Name, ConfigCode, WithDongle, Mail, MailServerName, MailServerPort, MailServerLogin, MailServerPwd, MailSSL, Logo)
VALUES ('02', 'Demo Valley Lifts', '01', 1, 'dta@company02.test', '127.0.0.1', 2525, 'mailuser', 'mailpwd', 0, NULL);

INSERT INTO CompanyRight (CompanyCode, RightCode) VALUES ('01', 'SCDOcc');

INSERT INTO CashDesk (CompanyCode, Code, Label) VALUES ('01', 'WEB', 'Web shop');
INSERT INTO CashDesk (CompanyCode, Code, Label) VALUES ('01', 'C01', 'Main cash desk');
INSERT INTO CashDesk (CompanyCode, Code, Label) VALUES ('02', 'WEB2', 'Valley web shop');

INSERT INTO CashDeskModel (CompanyCode, Code, Label) VALUES ('01', 'STD', 'Standard model');
INSERT INTO CashDeskModel (CompanyCode, Code, Label) VALUES ('01', 'WEBM', 'Web sales model');
INSERT INTO CashDeskModel (CompanyCode, Code, Label) VALUES ('02', 'VAL', 'Valley model');

INSERT INTO Cashier (CompanyCode, Code, Name, Surname, Password, IsAdmin, Mail, CashDeskCode, DTAMailAlertOK, DTAMailAlertKO)
VALUES ('01', 'ADMIN', 'Anna', 'Admin', 'admin01', 1, 'admin@company01.test', 'C01', 1, 1);
INSERT INTO Cashier (CompanyCode, Code, Name, Surname, Password, IsAdmin, Mail, CashDeskCode, DTAMailAlertOK, DTAMailAlertKO)
VALUES ('01', 'USER1', 'Ugo', 'User', 'user01', 0, 'user1@company01.test', 'WEB', 0, 1);
INSERT INTO Cashier (CompanyCode, Code, Name, Surname, Password, IsAdmin, Mail, CashDeskCode, DTAMailAlertOK, DTAMailAlertKO)
VALUES ('01', 'USER2', 'Paola', 'Plain', 'user02', 0, 'user2@company01.test', NULL, 0, 0);
INSERT INTO Cashier (CompanyCode, Code, Name, Surname, Password, IsAdmin, Mail, CashDeskCode, DTAMailAlertOK, DTAMailAlertKO)
VALUES ('02', 'ADMIN', 'Bruno', 'Boss', 'admin02', 1, 'admin@company02.test', 'WEB2', 1, 1);
INSERT INTO Cashier (CompanyCode, Code, Name, Surname, Password, IsAdmin, Mail, CashDeskCode, DTAMailAlertOK, DTAMailAlertKO)
VALUES ('02', 'USER1', 'Vera', 'Valley', 'user02b', 0, 'user1@company02.test', 'WEB2', 0, 1);

INSERT INTO CashierRight (CompanyCode, CashierCode, RightCode) VALUES ('01', 'ADMIN', 'SIEI');
INSERT INTO CashierRight (CompanyCode, CashierCode, RightCode) VALUES ('01', 'ADMIN', 'SIEIUpdate');
INSERT INTO CashierRight (CompanyCode, CashierCode, RightCode) VALUES ('01', 'ADMIN', 'SIEIPublishing');
INSERT INTO CashierRight (CompanyCode, CashierCode, RightCode) VALUES ('01', 'USER1', 'SIEI');
INSERT INTO CashierRight (CompanyCode, CashierCode, RightCode) VALUES ('01', 'USER1', 'SIEIUpdate');
INSERT INTO CashierRight (CompanyCode, CashierCode, RightCode) VALUES ('01', 'USER1', 'SIEIPublishing');
INSERT INTO CashierRight (CompanyCode, CashierCode, RightCode) VALUES ('02', 'ADMIN', 'SIEI');
INSERT INTO CashierRight (CompanyCode, CashierCode, RightCode) VALUES ('02', 'ADMIN', 'SIEIUpdate');
INSERT INTO CashierRight (CompanyCode, CashierCode, RightCode) VALUES ('02', 'ADMIN', 'SIEIPublishing');
INSERT INTO CashierRight (CompanyCode, CashierCode, RightCode) VALUES ('02', 'USER1', 'SIEI');
INSERT INTO CashierRight (CompanyCode, CashierCode, RightCode) VALUES ('02', 'USER1', 'SIEIUpdate');
INSERT INTO CashierRight (CompanyCode, CashierCode, RightCode) VALUES ('02', 'USER1', 'SIEIPublishing');

INSERT INTO PaymentType (CompanyCode, Code, Label) VALUES ('01', 'CASH', 'Cash');
INSERT INTO PaymentType (CompanyCode, Code, Label) VALUES ('01', 'CC', 'Credit card');
INSERT INTO PaymentType (CompanyCode, Code, Label) VALUES ('01', 'WEB', 'Web payment');
INSERT INTO PaymentType (CompanyCode, Code, Label) VALUES ('01', 'VOU', 'Voucher');
INSERT INTO PaymentType (CompanyCode, Code, Label) VALUES ('02', 'CASH', 'Cash (valley)');
INSERT INTO PaymentType (CompanyCode, Code, Label) VALUES ('02', 'WEB', 'Web payment (valley)');

INSERT INTO MoreInfo (CompanyCode, Code, Label) VALUES ('01', 'ORD', 'Order number');
INSERT INTO MoreInfo (CompanyCode, Code, Label) VALUES ('01', 'TRX', 'Transaction code');
INSERT INTO MoreInfo (CompanyCode, Code, Label) VALUES ('02', 'REF', 'Reference');

INSERT INTO ContractCustomer (CompanyCode, Code, Name, TermPaymentForInternet) VALUES ('01', 'CC001', 'Alpine Travel Agency', 1);
INSERT INTO ContractCustomer (CompanyCode, Code, Name, TermPaymentForInternet) VALUES ('01', 'CC002', 'Snow Hotel Group', 0);
INSERT INTO ContractCustomer (CompanyCode, Code, Name, TermPaymentForInternet) VALUES ('02', 'CC101', 'Valley Tours', 1);

INSERT INTO LanguageInUse (LanguageCode) VALUES (1);
INSERT INTO LanguageInUse (LanguageCode) VALUES (2);
INSERT INTO LanguageInUse (LanguageCode) VALUES (3);
INSERT INTO LanguageInUse (LanguageCode) VALUES (4);

INSERT INTO Currency (Code, Label, Symbol, Decimals, IsMain) VALUES ('EUR', 'Euro', 'EUR', 2, 1);
INSERT INTO Currency (Code, Label, Symbol, Decimals, IsMain) VALUES ('CHF', 'Swiss franc', 'CHF', 2, 0);

INSERT INTO CustomerType (CompanyCode, Code, Label) VALUES ('01', 'AD', 'Adult');
INSERT INTO CustomerType (CompanyCode, Code, Label) VALUES ('01', 'CH', 'Child');
INSERT INTO CustomerType (CompanyCode, Code, Label) VALUES ('02', 'AD', 'Adult');

INSERT INTO PriceGroup (CompanyCode, Code, Label) VALUES ('01', 'HS', 'High season');
INSERT INTO PriceGroup (CompanyCode, Code, Label) VALUES ('01', 'LS', 'Low season');
INSERT INTO PriceGroup (CompanyCode, Code, Label) VALUES ('02', 'STD', 'Standard');

INSERT INTO Ticket (CompanyCode, Code, MinUnit, Label, CustomerType_CompanyCode, CustomerType_Code) VALUES ('01', 'D1A', 1, 'Day pass adult', '01', 'AD');
INSERT INTO Ticket (CompanyCode, Code, MinUnit, Label, CustomerType_CompanyCode, CustomerType_Code) VALUES ('01', 'D1C', 1, 'Day pass child', '01', 'CH');
INSERT INTO Ticket (CompanyCode, Code, MinUnit, Label, CustomerType_CompanyCode, CustomerType_Code) VALUES ('01', 'W6A', 6, 'Six-day pass adult', '01', 'AD');
INSERT INTO Ticket (CompanyCode, Code, MinUnit, Label, CustomerType_CompanyCode, CustomerType_Code) VALUES ('02', 'D1A', 1, 'Valley day pass adult', '02', 'AD');
