-- Web-sales (DTA) tables read and written through the GDta library (SQLite form).
-- Codes compare without regard to case, as on the back office's server. Dates are ISO text
-- (yyyy-MM-dd HH:mm:ss); NULL is the null date. Booleans are 0/1.

-- Contracts (catalogues) of a company.
CREATE TABLE Contract (
    CompanyCode TEXT COLLATE NOCASE NOT NULL,
    Code TEXT COLLATE NOCASE NOT NULL,
    Label TEXT,
    CashDeskModelCode TEXT COLLATE NOCASE,
    CashDeskModelCompanyCode TEXT COLLATE NOCASE,
    PRIMARY KEY (CompanyCode, Code)
);

-- Web partners. Type: 0 GSM, 1 partner. Anonymous_ContactID: the contact of anonymous buyers.
CREATE TABLE Partner (
    CompanyCode TEXT COLLATE NOCASE NOT NULL,
    Code TEXT COLLATE NOCASE NOT NULL,
    Label TEXT,
    Type INTEGER NOT NULL DEFAULT 0,
    CashDeskCode TEXT COLLATE NOCASE,
    CashDeskCompanyCode TEXT COLLATE NOCASE,
    UserCode TEXT COLLATE NOCASE,
    UserCompanyCode TEXT COLLATE NOCASE,
    Anonymous_ContactID TEXT,
    PRIMARY KEY (CompanyCode, Code)
);

-- A partner's contracts with the platform credentials. LastPublishState: 0 not published,
-- 1 publish requested, 2 published, 3 error. FavouriteDomain: SDCompanyId, 0 none.
CREATE TABLE PartnerContract (
    Partner_CompanyCode TEXT COLLATE NOCASE NOT NULL,
    Partner_Code TEXT COLLATE NOCASE NOT NULL,
    Contract_CompanyCode TEXT COLLATE NOCASE NOT NULL,
    Contract_Code TEXT COLLATE NOCASE NOT NULL,
    ClientID TEXT,
    Login TEXT,
    Password TEXT,
    LastPublishDate DATETIME,
    LastPublishState INTEGER NOT NULL DEFAULT 0,
    PublishType INTEGER NOT NULL DEFAULT 0,
    DepotAllowed INTEGER NOT NULL DEFAULT 0,
    FavouriteDomain INTEGER NOT NULL DEFAULT 0,
    PRIMARY KEY (Partner_CompanyCode, Partner_Code, Contract_CompanyCode, Contract_Code)
);

-- A partner's B2B buyers (contract customers) and their ticket seller ids.
CREATE TABLE PartnerB2B (
    Partner_CompanyCode TEXT COLLATE NOCASE NOT NULL,
    Partner_Code TEXT COLLATE NOCASE NOT NULL,
    ContracCustomer_CompanyCode TEXT COLLATE NOCASE NOT NULL,
    ContractCustomer_Code TEXT COLLATE NOCASE NOT NULL,
    TicketSellerID TEXT,
    PRIMARY KEY (Partner_CompanyCode, Partner_Code, ContracCustomer_CompanyCode, ContractCustomer_Code)
);

-- A partner's credentials on the platform's configuration web service (OCC).
CREATE TABLE ConfigOCC (
    Partner_CompanyCode TEXT COLLATE NOCASE NOT NULL,
    Partner_Code TEXT COLLATE NOCASE NOT NULL,
    URL TEXT,
    ClientName TEXT,
    UserName TEXT,
    Password TEXT,
    PRIMARY KEY (Partner_CompanyCode, Partner_Code)
);

-- DTA configuration of a company. ACType: 0 none, 1 370 system (Url, web cash desks),
-- 2 HS2 system (HostName ... DayChange). PublishWarning: bit set of GMGDTA group 2.
CREATE TABLE DTAConfig (
    CompanyCode TEXT COLLATE NOCASE NOT NULL PRIMARY KEY,
    ACType INTEGER NOT NULL DEFAULT 0,
    B2CPaymentTypeCode TEXT COLLATE NOCASE,
    B2CPaymentTypeCompanyCode TEXT COLLATE NOCASE,
    B2CPaymentMoreInfoCode TEXT COLLATE NOCASE,
    B2CPaymentMoreInfoCompanyCode TEXT COLLATE NOCASE,
    OrderPaymentTypeCode TEXT COLLATE NOCASE,
    OrderPaymentTypeCompanyCode TEXT COLLATE NOCASE,
    PITCash TEXT,
    PITCreditCard TEXT,
    AddPayment1 TEXT,
    AddPayment2 TEXT,
    AddPay1Attribute TEXT,
    AddPay2Attribute TEXT,
    PublishWarning INTEGER NOT NULL DEFAULT 0,
    SaleTimeLimit DATETIME,
    Url TEXT,
    HostName TEXT,
    PortNumber INTEGER NOT NULL DEFAULT 0,
    IssuerId INTEGER NOT NULL DEFAULT 0,
    ReceiverId INTEGER NOT NULL DEFAULT 0,
    DayChange DATETIME
);

-- Languages (GData EListLanguage numbers) a company publishes its catalogues in.
CREATE TABLE DTASupportedLanguage (
    CompanyCode TEXT COLLATE NOCASE NOT NULL,
    LanguageCode INTEGER NOT NULL,
    PRIMARY KEY (CompanyCode, LanguageCode)
);

-- Card manufacturers a company accepts (Flexspace chips).
CREATE TABLE DTASupportedManufacturer (
    CompanyCode TEXT COLLATE NOCASE NOT NULL,
    ManufacturerCode TEXT NOT NULL,
    ManufacturerLabel TEXT,
    PRIMARY KEY (CompanyCode, ManufacturerCode)
);

-- Web cash desks of the 370 system. CashDeskId: the back-office cash desk, -1 the web shop.
CREATE TABLE G370WebCashDesk (
    CompanyCode TEXT COLLATE NOCASE NOT NULL,
    ContractorId INTEGER NOT NULL,
    ClientID TEXT,
    UserName TEXT,
    Password TEXT,
    TicketSellerId TEXT,
    TicketSellerName TEXT,
    PointOfSaleName TEXT,
    CashDeskId INTEGER NOT NULL DEFAULT -1,
    PRIMARY KEY (CompanyCode, ContractorId, CashDeskId)
);

-- Tickets a partner contract published, and the key/value properties published with them.
CREATE TABLE PublishedTicket (
    InternalRef TEXT NOT NULL PRIMARY KEY,
    CompanyCode TEXT COLLATE NOCASE,
    Partner_CompanyCode TEXT COLLATE NOCASE NOT NULL,
    Partner_Code TEXT COLLATE NOCASE NOT NULL,
    Contract_CompanyCode TEXT COLLATE NOCASE NOT NULL,
    Contract_Code TEXT COLLATE NOCASE NOT NULL,
    ProductID TEXT,
    ConsumerCategoryID TEXT,
    PriceCategoryID TEXT,
    TicketCompanyCode TEXT COLLATE NOCASE,
    TicketCode TEXT COLLATE NOCASE,
    TicketMinUnit INTEGER NOT NULL DEFAULT 1,
    TicketUsage INTEGER NOT NULL DEFAULT 0,
    PriceGroupCompanyCode TEXT COLLATE NOCASE,
    PriceGroupCode TEXT COLLATE NOCASE,
    IsControlled INTEGER NOT NULL DEFAULT 0
);

CREATE TABLE PublishedProperty (
    InternalRef TEXT NOT NULL,
    Partner_CompanyCode TEXT COLLATE NOCASE NOT NULL,
    Partner_Code TEXT COLLATE NOCASE NOT NULL,
    Contract_CompanyCode TEXT COLLATE NOCASE NOT NULL,
    Contract_Code TEXT COLLATE NOCASE NOT NULL,
    PKey TEXT NOT NULL,
    PValue TEXT,
    PRIMARY KEY (InternalRef, PKey)
);

-- Web orders. IntegrationDate: when the sale generation turned it into sales (NULL: waiting).
-- OperationType: 0 sale, 1 cancellation.
CREATE TABLE WebOrder (
    InternalRef TEXT NOT NULL PRIMARY KEY,
    CompanyCode TEXT COLLATE NOCASE NOT NULL,
    Partner_CompanyCode TEXT COLLATE NOCASE NOT NULL,
    Partner_Code TEXT COLLATE NOCASE NOT NULL,
    Contract_CompanyCode TEXT COLLATE NOCASE NOT NULL,
    Contract_Code TEXT COLLATE NOCASE NOT NULL,
    Id TEXT NOT NULL,
    ConfirmationNumber TEXT,
    PaymentTransactionCode TEXT,
    VoucherNumber TEXT,
    DeliveryMode INTEGER NOT NULL DEFAULT 0,
    TicketSellerId TEXT,
    TicketSellerName TEXT,
    ClientName TEXT,
    ContactId TEXT,
    OrderDate DATETIME,
    InsertDate DATETIME,
    AccountingDate DATETIME,
    IntegrationDate DATETIME,
    CanceledId TEXT,
    OperationType INTEGER NOT NULL DEFAULT 0,
    OrderAmount REAL NOT NULL DEFAULT 0
);

-- Order items. ItemType: T makes tickets (WebTicketItem rows), O other. ParentId: the pack item.
-- OrderType: 0 product order, 1 ticket reservation, 2 ticket production.
CREATE TABLE WebOrderItem (
    InternalRef TEXT NOT NULL,
    Id TEXT NOT NULL,
    ParentId TEXT,
    ItemType TEXT NOT NULL DEFAULT 'O',
    ProductId INTEGER NOT NULL DEFAULT 0,
    PriceCategoryId INTEGER NOT NULL DEFAULT 0,
    ConsumerCategoryId INTEGER NOT NULL DEFAULT 0,
    Quantity INTEGER NOT NULL DEFAULT 1,
    TicketPrice REAL NOT NULL DEFAULT 0,
    CurrencyCode TEXT,
    OrderType INTEGER NOT NULL DEFAULT 0,
    OperationType INTEGER NOT NULL DEFAULT 0,
    ContactId TEXT,
    SuccessfulFlag INTEGER NOT NULL DEFAULT 1,
    CanceledQuantity INTEGER NOT NULL DEFAULT 0,
    IsCanceled INTEGER NOT NULL DEFAULT 0,
    ReservationNumber TEXT,
    ErrorCode INTEGER NOT NULL DEFAULT 0,
    ErrorMessage TEXT,
    IsDepotTicket INTEGER NOT NULL DEFAULT 0,
    ValidFrom DATETIME,
    PRIMARY KEY (InternalRef, Id)
);

-- Tickets of a ticket item. IdentificationCode/Symbology: the barcode, empty without one.
CREATE TABLE WebTicketItem (
    InternalRef TEXT NOT NULL,
    OrderItemId TEXT NOT NULL,
    Id TEXT NOT NULL,
    IdentificationCode TEXT,
    Symbology TEXT,
    PermissionSerialNumber TEXT,
    ReservationNumber TEXT,
    ACReservationNumber TEXT,
    TicketNumber INTEGER NOT NULL DEFAULT 0,
    IsCanceled INTEGER NOT NULL DEFAULT 0,
    ErrorCode INTEGER NOT NULL DEFAULT 0,
    ErrorMessage TEXT,
    SuccessfulFlag INTEGER NOT NULL DEFAULT 1,
    ContactId TEXT,
    IsBookingWithoutIdentification INTEGER NOT NULL DEFAULT 0,
    PRIMARY KEY (InternalRef, Id)
);

-- Attributes of an order (OwnerType O), an item (I) or a ticket item (T); Image set for pictures.
CREATE TABLE WebAttribute (
    InternalRef TEXT NOT NULL,
    OwnerType TEXT NOT NULL,
    OwnerId TEXT NOT NULL DEFAULT '',
    AKey TEXT NOT NULL,
    AValue TEXT,
    Image BLOB
);

-- Buyers of web orders. ContactType: B2B, GROUP or B2C.
CREATE TABLE Contact (
    CompanyCode TEXT COLLATE NOCASE NOT NULL,
    ContactID TEXT NOT NULL,
    ContactType TEXT NOT NULL DEFAULT 'B2C',
    Phone TEXT, MobilePhone TEXT, Fax TEXT, EMail TEXT, Website TEXT,
    Salutation TEXT, Abbreviation TEXT, DTAContactID TEXT,
    Name TEXT, AdditionalName TEXT, Description TEXT, Iban TEXT, Unique_Id TEXT,
    ContractCustomer_CompanyCode TEXT COLLATE NOCASE, ContractCustomer_Code TEXT COLLATE NOCASE,
    Title TEXT, FirstName TEXT, MiddleName TEXT, LastName TEXT,
    AdditionalFirstName TEXT, AdditionalLastName TEXT,
    Gender TEXT, BirthDate DATETIME, Nationality TEXT, AcceptsMailing INTEGER NOT NULL DEFAULT 0,
    Photo BLOB, ClientCode TEXT,
    PRIMARY KEY (CompanyCode, ContactID)
);

CREATE TABLE ContactAddress (
    CompanyCode TEXT COLLATE NOCASE NOT NULL,
    ContactID TEXT NOT NULL,
    Position INTEGER NOT NULL DEFAULT 1,
    FirstAddress TEXT, SecondAddress TEXT, ThirdAddress TEXT, FourthAddress TEXT,
    Region TEXT, PostalCode TEXT, City TEXT, Country TEXT,
    PRIMARY KEY (CompanyCode, ContactID, Position)
);

CREATE TABLE ContactAttribute (
    CompanyCode TEXT COLLATE NOCASE NOT NULL,
    ContactID TEXT NOT NULL,
    AKey TEXT NOT NULL,
    StringValue TEXT,
    PRIMARY KEY (CompanyCode, ContactID, AKey)
);

-- Back-office sales made from web orders. Reference: the order's confirmation number.
CREATE TABLE Sale (
    CompanyCode TEXT COLLATE NOCASE NOT NULL,
    SaleId INTEGER PRIMARY KEY AUTOINCREMENT,
    InternalRef TEXT,
    Reference TEXT,
    Partner_CompanyCode TEXT COLLATE NOCASE,
    Partner_Code TEXT COLLATE NOCASE,
    Contract_CompanyCode TEXT COLLATE NOCASE,
    Contract_Code TEXT COLLATE NOCASE,
    AccountingDate DATETIME,
    Amount REAL NOT NULL DEFAULT 0
);

-- What the platform link did. LogType: 1 audit, 2 error. Service: EContractorService (-1 system).
-- Partner_Code/Contract_Code/Partner_CompanyCode '?' when none.
CREATE TABLE AuditLog (
    InsertDate DATETIME NOT NULL,
    LogType INTEGER NOT NULL,
    Service INTEGER NOT NULL,
    Partner_CompanyCode TEXT COLLATE NOCASE NOT NULL DEFAULT '?',
    Partner_Code TEXT COLLATE NOCASE NOT NULL DEFAULT '?',
    Contract_Code TEXT COLLATE NOCASE NOT NULL DEFAULT '?',
    State TEXT
);
