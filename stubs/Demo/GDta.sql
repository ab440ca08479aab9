-- Demo rows of the web-sales (DTA) tables for company '01'.

INSERT INTO DTAConfig (CompanyCode, ACType, B2CPaymentTypeCode, B2CPaymentTypeCompanyCode, OrderPaymentTypeCode, OrderPaymentTypeCompanyCode, PublishWarning)
VALUES ('01', 0, NULL, NULL, NULL, NULL, 0);
INSERT INTO DTASupportedLanguage (CompanyCode, LanguageCode) VALUES ('01', 4);
INSERT INTO DTASupportedLanguage (CompanyCode, LanguageCode) VALUES ('01', 2);

INSERT INTO Contract (CompanyCode, Code, Label, CashDeskModelCode, CashDeskModelCompanyCode) VALUES ('01', 'WINTR', 'Winter day passes', 'WEBM', '01');
INSERT INTO Contract (CompanyCode, Code, Label, CashDeskModelCode, CashDeskModelCompanyCode) VALUES ('01', 'SEASN', 'Season passes', 'WEBM', '01');
INSERT INTO Contract (CompanyCode, Code, Label, CashDeskModelCode, CashDeskModelCompanyCode) VALUES ('01', 'GROUP', 'Group offers', 'STD', '01');

INSERT INTO Partner (CompanyCode, Code, Label, Type, CashDeskCode, CashDeskCompanyCode, UserCode, UserCompanyCode, Anonymous_ContactID)
VALUES ('01', 'WEBSH', 'Resort web shop', 0, 'WEB', '01', 'USER1', '01', 'ANON');

INSERT INTO PartnerContract (Partner_CompanyCode, Partner_Code, Contract_CompanyCode, Contract_Code, ClientID, Login, Password, LastPublishDate, LastPublishState, PublishType, DepotAllowed, FavouriteDomain)
VALUES ('01', 'WEBSH', '01', 'WINTR', 'CLIENT01', 'webshop', 'secret01', NULL, 1, 0, 0, 0);

INSERT INTO PartnerB2B (Partner_CompanyCode, Partner_Code, ContracCustomer_CompanyCode, ContractCustomer_Code, TicketSellerID)
VALUES ('01', 'WEBSH', '01', 'CC001', 'SELLER-ALPINE');

INSERT INTO PublishedTicket (InternalRef, CompanyCode, Partner_CompanyCode, Partner_Code, Contract_CompanyCode, Contract_Code, ProductID, ConsumerCategoryID, PriceCategoryID, TicketCompanyCode, TicketCode, TicketMinUnit, TicketUsage, PriceGroupCompanyCode, PriceGroupCode, IsControlled)
VALUES ('PT-0001', '01', '01', 'WEBSH', '01', 'WINTR', '101', '1', '1', '01', 'D1A', 1, 1, '01', 'HS', 1);
INSERT INTO PublishedTicket (InternalRef, CompanyCode, Partner_CompanyCode, Partner_Code, Contract_CompanyCode, Contract_Code, ProductID, ConsumerCategoryID, PriceCategoryID, TicketCompanyCode, TicketCode, TicketMinUnit, TicketUsage, PriceGroupCompanyCode, PriceGroupCode, IsControlled)
VALUES ('PT-0002', '01', '01', 'WEBSH', '01', 'WINTR', '102', '2', '1', '01', 'D1C', 1, 1, '01', 'HS', 1);
INSERT INTO PublishedProperty (InternalRef, Partner_CompanyCode, Partner_Code, Contract_CompanyCode, Contract_Code, PKey, PValue) VALUES ('PT-0001', '01', 'WEBSH', '01', 'WINTR', '370-Domain', '1');
INSERT INTO PublishedProperty (InternalRef, Partner_CompanyCode, Partner_Code, Contract_CompanyCode, Contract_Code, PKey, PValue) VALUES ('PT-0001', '01', 'WEBSH', '01', 'WINTR', '370-Consumer', 'AD');
INSERT INTO PublishedProperty (InternalRef, Partner_CompanyCode, Partner_Code, Contract_CompanyCode, Contract_Code, PKey, PValue) VALUES ('PT-0001', '01', 'WEBSH', '01', 'WINTR', '370-Validity', '1D');
INSERT INTO PublishedProperty (InternalRef, Partner_CompanyCode, Partner_Code, Contract_CompanyCode, Contract_Code, PKey, PValue) VALUES ('PT-0002', '01', 'WEBSH', '01', 'WINTR', '370-Domain', '1');

-- Three web orders waiting for the sale generation (IntegrationDate NULL).
INSERT INTO WebOrder (InternalRef, CompanyCode, Partner_CompanyCode, Partner_Code, Contract_CompanyCode, Contract_Code, Id, ConfirmationNumber, PaymentTransactionCode, VoucherNumber, DeliveryMode, TicketSellerId, TicketSellerName, ClientName, ContactId, OrderDate, InsertDate, AccountingDate, IntegrationDate, CanceledId, OperationType, OrderAmount)
VALUES ('IR-0001', '01', '01', 'WEBSH', '01', 'WINTR', 'ORD-1001', 'CNF-1001', 'PAY-1001', 'V1001', 1, 'WEBSHOP', 'Web shop', 'Martin Keller', 'B2C-0001', '2026-01-10 09:15:00', '2026-01-10 09:16:02', NULL, NULL, '', 0, 96.0);
INSERT INTO WebOrder (InternalRef, CompanyCode, Partner_CompanyCode, Partner_Code, Contract_CompanyCode, Contract_Code, Id, ConfirmationNumber, PaymentTransactionCode, VoucherNumber, DeliveryMode, TicketSellerId, TicketSellerName, ClientName, ContactId, OrderDate, InsertDate, AccountingDate, IntegrationDate, CanceledId, OperationType, OrderAmount)
VALUES ('IR-0002', '01', '01', 'WEBSH', '01', 'WINTR', 'ORD-1002', 'CNF-1002', 'PAY-1002', 'V1002', 1, 'SELLER-ALPINE', 'Alpine Travel Agency', 'Alpine Travel Agency', 'B2B-0001', '2026-01-11 14:02:00', '2026-01-11 14:02:41', NULL, NULL, '', 0, 180.0);
INSERT INTO WebOrder (InternalRef, CompanyCode, Partner_CompanyCode, Partner_Code, Contract_CompanyCode, Contract_Code, Id, ConfirmationNumber, PaymentTransactionCode, VoucherNumber, DeliveryMode, TicketSellerId, TicketSellerName, ClientName, ContactId, OrderDate, InsertDate, AccountingDate, IntegrationDate, CanceledId, OperationType, OrderAmount)
VALUES ('IR-0003', '01', '01', 'WEBSH', '01', 'WINTR', 'ORD-1003', 'CNF-1003', 'PAY-1003', 'V1003', 0, 'WEBSHOP', 'Web shop', 'Martin Keller', 'B2C-0001', '2026-01-12 08:40:00', '2026-01-12 08:40:19', NULL, NULL, 'ORD-1001', 1, -60.0);

INSERT INTO WebOrderItem (InternalRef, Id, ParentId, ItemType, ProductId, PriceCategoryId, ConsumerCategoryId, Quantity, TicketPrice, CurrencyCode, OrderType, OperationType, ContactId, SuccessfulFlag, ErrorCode, ErrorMessage, IsDepotTicket, ValidFrom)
VALUES ('IR-0001', 'OI-1', NULL, 'T', 101, 1, 1, 1, 60.0, 'EUR', 2, 0, '', 1, 0, '', 0, '2026-01-15 00:00:00');
INSERT INTO WebOrderItem (InternalRef, Id, ParentId, ItemType, ProductId, PriceCategoryId, ConsumerCategoryId, Quantity, TicketPrice, CurrencyCode, OrderType, OperationType, ContactId, SuccessfulFlag, ErrorCode, ErrorMessage, IsDepotTicket, ValidFrom)
VALUES ('IR-0001', 'OI-2', NULL, 'T', 102, 1, 2, 1, 36.0, 'EUR', 2, 0, '', 1, 0, '', 0, '2026-01-15 00:00:00');
INSERT INTO WebOrderItem (InternalRef, Id, ParentId, ItemType, ProductId, PriceCategoryId, ConsumerCategoryId, Quantity, TicketPrice, CurrencyCode, OrderType, OperationType, ContactId, SuccessfulFlag, ErrorCode, ErrorMessage, IsDepotTicket, ValidFrom)
VALUES ('IR-0002', 'OI-1', NULL, 'T', 101, 1, 1, 3, 60.0, 'EUR', 1, 0, '', 0, 12, 'Permission refused by access control', 1, '2026-01-20 00:00:00');
INSERT INTO WebOrderItem (InternalRef, Id, ParentId, ItemType, ProductId, PriceCategoryId, ConsumerCategoryId, Quantity, TicketPrice, CurrencyCode, OrderType, OperationType, ContactId, SuccessfulFlag, ErrorCode, ErrorMessage, IsDepotTicket, ValidFrom)
VALUES ('IR-0003', 'OI-1', NULL, 'O', 101, 1, 1, -1, 60.0, 'EUR', 0, 1, '', 1, 0, '', 0, NULL);

INSERT INTO WebTicketItem (InternalRef, OrderItemId, Id, IdentificationCode, Symbology, PermissionSerialNumber, ReservationNumber, ACReservationNumber, TicketNumber, ErrorCode, ErrorMessage, SuccessfulFlag, ContactId)
VALUES ('IR-0001', 'OI-1', 'TI-1', '4012345678901', 'EAN13', 'PSN-0001', 'R-0001', 'AC-0001', 5001, 0, '', 1, 'B2C-0001');
INSERT INTO WebTicketItem (InternalRef, OrderItemId, Id, IdentificationCode, Symbology, PermissionSerialNumber, ReservationNumber, ACReservationNumber, TicketNumber, ErrorCode, ErrorMessage, SuccessfulFlag, ContactId)
VALUES ('IR-0001', 'OI-2', 'TI-2', '4012345678918', 'EAN13', 'PSN-0002', 'R-0002', 'AC-0002', 5002, 0, '', 1, '');
INSERT INTO WebTicketItem (InternalRef, OrderItemId, Id, IdentificationCode, Symbology, PermissionSerialNumber, ReservationNumber, ACReservationNumber, TicketNumber, ErrorCode, ErrorMessage, SuccessfulFlag, ContactId)
VALUES ('IR-0002', 'OI-1', 'TI-1', NULL, NULL, 'PSN-0003', 'R-0003', '', 0, 12, 'Permission refused by access control', 0, '');

INSERT INTO WebAttribute (InternalRef, OwnerType, OwnerId, AKey, AValue) VALUES ('IR-0001', 'O', '', 'Channel', 'Mobile app');
INSERT INTO WebAttribute (InternalRef, OwnerType, OwnerId, AKey, AValue) VALUES ('IR-0001', 'I', 'OI-1', 'Insurance', 'No');
INSERT INTO WebAttribute (InternalRef, OwnerType, OwnerId, AKey, AValue) VALUES ('IR-0002', 'O', '', 'Channel', 'B2B portal');

INSERT INTO Contact (CompanyCode, ContactID, ContactType, Phone, EMail, Title, FirstName, LastName, Gender, BirthDate, Nationality, AcceptsMailing, ClientCode, DTAContactID)
VALUES ('01', 'B2C-0001', 'B2C', '+41 27 000 00 01', 'martin.keller@mail.test', 'Mr', 'Martin', 'Keller', 'Male', '1985-03-02 00:00:00', 'CH', 1, 'CL-001', 'DTA-501');
INSERT INTO Contact (CompanyCode, ContactID, ContactType, Phone, EMail, Name, Description, Iban, Unique_Id, ContractCustomer_CompanyCode, ContractCustomer_Code, DTAContactID)
VALUES ('01', 'B2B-0001', 'B2B', '+41 27 000 00 02', 'booking@alpine.test', 'Alpine Travel Agency', 'Travel agency', 'CH9300762011623852957', 'CHE-123.456.789', '01', 'CC001', 'DTA-502');
INSERT INTO ContactAddress (CompanyCode, ContactID, Position, FirstAddress, PostalCode, City, Country) VALUES ('01', 'B2C-0001', 1, 'Rue du Lac 4', '1950', 'Sion', 'CH');
INSERT INTO ContactAttribute (CompanyCode, ContactID, AKey, StringValue) VALUES ('01', 'B2C-0001', 'Newsletter', 'Weekly');

INSERT INTO AuditLog (InsertDate, LogType, Service, Partner_CompanyCode, Partner_Code, Contract_Code, State) VALUES ('2026-01-10 09:16:02', 1, 3, '01', 'WEBSH', 'WINTR', 'Order ORD-1001 received');
INSERT INTO AuditLog (InsertDate, LogType, Service, Partner_CompanyCode, Partner_Code, Contract_Code, State) VALUES ('2026-01-11 14:02:41', 2, 3, '01', 'WEBSH', 'WINTR', 'Order ORD-1002: permission refused');
INSERT INTO AuditLog (InsertDate, LogType, Service, Partner_CompanyCode, Partner_Code, Contract_Code, State) VALUES ('2026-01-12 08:40:19', 1, 3, '01', 'WEBSH', 'WINTR', 'Cancellation ORD-1003 received');
INSERT INTO AuditLog (InsertDate, LogType, Service, Partner_CompanyCode, Partner_Code, Contract_Code, State) VALUES ('2026-01-12 02:00:00', 1, -1, '?', '?', '?', 'Platform link started');

-- Order ORD-1001's second ticket is a booking without identification (the order is a CRM order);
-- its buyer has a photo (a small PNG picture).
UPDATE WebTicketItem SET IdentificationCode=NULL, Symbology=NULL, IsBookingWithoutIdentification=1 WHERE InternalRef='IR-0001' AND Id='TI-2';
UPDATE Contact SET Photo=X'89504E470D0A1A0A0000000D4948445200000018000000200802000000873C2F6F0000005E4944415478DA6370CBDB4215C430740C7AB66F012E448241784CC1651603A946E0328E360691640A9A590C9498826C164E83E4C08018417A194435AF8D1A44D8A0691A1AB8100183A896B20765A6A5667944E5127278D722A3068D048300286622CAB6F7F5CD0000000049454E44AE426082' WHERE CompanyCode='01' AND ContactID='B2C-0001';
