-- Back-office tables read through the GData library (SQLite form).
-- Codes compare without regard to case, as on the back office's server.

-- ConfigCode: the company whose configuration lists (cash desks, payment types, ...) it also uses.
CREATE TABLE Company (
    Code TEXT COLLATE NOCASE NOT NULL PRIMARY KEY,
    Name TEXT NOT NULL,
    ConfigCode TEXT COLLATE NOCASE,
    WithDongle INTEGER NOT NULL DEFAULT 0,
    Mail TEXT,
    MailServerName TEXT,
    MailServerPort INTEGER NOT NULL DEFAULT 25,
    MailServerLogin TEXT,
    MailServerPwd TEXT,
    MailSSL INTEGER NOT NULL DEFAULT 0,
    Logo BLOB
);

-- Licensed features of a company (e.g. SCDOcc).
CREATE TABLE CompanyRight (
    CompanyCode TEXT COLLATE NOCASE NOT NULL,
    RightCode TEXT COLLATE NOCASE NOT NULL,
    PRIMARY KEY (CompanyCode, RightCode)
);

CREATE TABLE CashDesk (
    CompanyCode TEXT COLLATE NOCASE NOT NULL,
    Code TEXT COLLATE NOCASE NOT NULL,
    Label TEXT,
    PRIMARY KEY (CompanyCode, Code)
);

CREATE TABLE CashDeskModel (
    CompanyCode TEXT COLLATE NOCASE NOT NULL,
    Code TEXT COLLATE NOCASE NOT NULL,
    Label TEXT,
    PRIMARY KEY (CompanyCode, Code)
);

-- DTAMailAlertOK / DTAMailAlertKO: the cashier gets the report mail of automatic runs that went
-- well / that failed.
CREATE TABLE Cashier (
    CompanyCode TEXT COLLATE NOCASE NOT NULL,
    Code TEXT COLLATE NOCASE NOT NULL,
    Name TEXT,
    Surname TEXT,
    Password TEXT,
    IsAdmin INTEGER NOT NULL DEFAULT 0,
    Mail TEXT,
    CashDeskCode TEXT COLLATE NOCASE,
    DTAMailAlertOK INTEGER NOT NULL DEFAULT 0,
    DTAMailAlertKO INTEGER NOT NULL DEFAULT 0,
    PRIMARY KEY (CompanyCode, Code)
);

-- Rights of a cashier (e.g. SIEI, SIEIUpdate, SIEIPublishing).
CREATE TABLE CashierRight (
    CompanyCode TEXT COLLATE NOCASE NOT NULL,
    CashierCode TEXT COLLATE NOCASE NOT NULL,
    RightCode TEXT COLLATE NOCASE NOT NULL,
    PRIMARY KEY (CompanyCode, CashierCode, RightCode)
);

CREATE TABLE PaymentType (
    CompanyCode TEXT COLLATE NOCASE NOT NULL,
    Code TEXT COLLATE NOCASE NOT NULL,
    Label TEXT,
    PRIMARY KEY (CompanyCode, Code)
);

CREATE TABLE MoreInfo (
    CompanyCode TEXT COLLATE NOCASE NOT NULL,
    Code TEXT COLLATE NOCASE NOT NULL,
    Label TEXT,
    PRIMARY KEY (CompanyCode, Code)
);

CREATE TABLE ContractCustomer (
    CompanyCode TEXT COLLATE NOCASE NOT NULL,
    Code TEXT COLLATE NOCASE NOT NULL,
    Name TEXT,
    TermPaymentForInternet INTEGER NOT NULL DEFAULT 0,
    PRIMARY KEY (CompanyCode, Code)
);

-- Languages in use in the back office (EListLanguage numbers).
CREATE TABLE LanguageInUse (
    LanguageCode INTEGER NOT NULL PRIMARY KEY
);

CREATE TABLE Currency (
    Code TEXT COLLATE NOCASE NOT NULL PRIMARY KEY,
    Label TEXT,
    Symbol TEXT,
    Decimals INTEGER NOT NULL DEFAULT 2,
    IsMain INTEGER NOT NULL DEFAULT 0
);

CREATE TABLE CustomerType (
    CompanyCode TEXT COLLATE NOCASE NOT NULL,
    Code TEXT COLLATE NOCASE NOT NULL,
    Label TEXT,
    PRIMARY KEY (CompanyCode, Code)
);

CREATE TABLE PriceGroup (
    CompanyCode TEXT COLLATE NOCASE NOT NULL,
    Code TEXT COLLATE NOCASE NOT NULL,
    Label TEXT,
    PRIMARY KEY (CompanyCode, Code)
);

CREATE TABLE Ticket (
    CompanyCode TEXT COLLATE NOCASE NOT NULL,
    Code TEXT COLLATE NOCASE NOT NULL,
    MinUnit INTEGER NOT NULL DEFAULT 0,
    Label TEXT,
    CustomerType_CompanyCode TEXT COLLATE NOCASE,
    CustomerType_Code TEXT COLLATE NOCASE,
    PRIMARY KEY (CompanyCode, Code, MinUnit)
);
