-- Tables and demo rows of the small outside systems' stand-ins (stubs/Small, stubs/GBasic): access
-- control (370), ski domains and pools, OCC keys, chip types, device manufacturers, card systems and
-- the seasons. These systems lie outside the back office, so their tables ship with their stand-ins.

-- Access-control set-up: region, type (0 none, 1 = 370, 2 = HS2) and the features it supports.
CREATE TABLE ACConfig (
    RegionId INTEGER NOT NULL,
    ACType INTEGER NOT NULL,
    AllowDepot INTEGER NOT NULL DEFAULT 0,
    EnableIndividualPublication INTEGER NOT NULL DEFAULT 0
);

-- Each back-office company known to the access control: its DTA contractor id (an SDCompanyId) and
-- whether the system answers for it.
CREATE TABLE ACContractor (
    CompanyCode TEXT NOT NULL PRIMARY KEY,
    ContractorId TEXT NOT NULL,
    Online INTEGER NOT NULL DEFAULT 1
);

CREATE TABLE ACSkiDomain (
    SDCompanyId INTEGER NOT NULL PRIMARY KEY,
    SDDomainCode INTEGER NOT NULL,
    SDLabel TEXT NOT NULL
);

-- The domains a company emits tickets for.
CREATE TABLE ACSkiPool (
    CompanyCode TEXT NOT NULL,
    SDDomainCode INTEGER NOT NULL
);

-- Web cash desks (devices) the access control knows, by contractor, client id and ticket seller.
CREATE TABLE ACWebCashDesk (
    ContractorId TEXT NOT NULL,
    ClientID TEXT NOT NULL,
    TicketSellerId TEXT NOT NULL,
    PointOfSaleName TEXT NOT NULL
);

-- Configuration check answer per product: "0" right, "3".."7" the fault found.
CREATE TABLE ACProduct (
    CompanyCode TEXT NOT NULL,
    TicketCode TEXT NOT NULL,
    PriceGroupCode TEXT NOT NULL,
    TicketUsage TEXT NOT NULL,
    ErrorCode TEXT NOT NULL
);

-- Which emitting company (SDCompanyId) controls a ticket (code followed by its usage) per price group.
CREATE TABLE ACControlData (
    CompanyCode TEXT NOT NULL,
    TicketCode TEXT NOT NULL,
    PriceGroupCode TEXT NOT NULL,
    EmitCompanyId INTEGER NOT NULL
);

-- HS2 systems by host and port: their issuer, receiver and day change (HH:MM).
CREATE TABLE ACHS2 (
    HostName TEXT NOT NULL,
    PortNumber INTEGER NOT NULL,
    IssuerId INTEGER NOT NULL,
    ReceiverId INTEGER NOT NULL,
    DayChange TEXT NOT NULL
);

CREATE TABLE SupportedChipType (
    CompanyCode TEXT NOT NULL,
    ChipType INTEGER NOT NULL
);

-- OCC keys per workstation: KeyType 1 = cash-desk public key, 2 = cash-desk private key.
CREATE TABLE OccKey (
    RegionId INTEGER NOT NULL,
    WorkstationId INTEGER NOT NULL,
    KeyType INTEGER NOT NULL,
    PKey TEXT NOT NULL
);

-- The OCC workstation of each back-office cash desk.
CREATE TABLE OccCashDesk (
    CompanyCode TEXT NOT NULL,
    CashDeskCode TEXT NOT NULL,
    WorkstationId INTEGER NOT NULL
);

CREATE TABLE Manufacturer (
    Code INTEGER NOT NULL PRIMARY KEY,
    Label TEXT NOT NULL
);

CREATE TABLE CardSystem (
    CompanyCode TEXT NOT NULL,
    Code TEXT NOT NULL,
    Label TEXT NOT NULL
);

-- Seasons; the one with Active = 1 is the active season, current when today lies in its dates.
CREATE TABLE Season (
    Code TEXT NOT NULL PRIMARY KEY,
    Label TEXT NOT NULL,
    StartDate TEXT NOT NULL,
    EndDate TEXT NOT NULL,
    Active INTEGER NOT NULL DEFAULT 0
);

INSERT INTO ACConfig (RegionId, ACType, AllowDepot, EnableIndividualPublication) VALUES (12, 1, 1, 1);

INSERT INTO ACContractor (CompanyCode, ContractorId, Online) VALUES ('01', '101', 1);
INSERT INTO ACContractor (CompanyCode, ContractorId, Online) VALUES ('02', '102', 0);

INSERT INTO ACSkiDomain (SDCompanyId, SDDomainCode, SDLabel) VALUES (101, 1, 'North Valley');
INSERT INTO ACSkiDomain (SDCompanyId, SDDomainCode, SDLabel) VALUES (102, 2, 'South Valley');
INSERT INTO ACSkiDomain (SDCompanyId, SDDomainCode, SDLabel) VALUES (103, 3, 'Glacier');

INSERT INTO ACSkiPool (CompanyCode, SDDomainCode) VALUES ('01', 1);
INSERT INTO ACSkiPool (CompanyCode, SDDomainCode) VALUES ('02', 2);
INSERT INTO ACSkiPool (CompanyCode, SDDomainCode) VALUES ('02', 3);

INSERT INTO ACWebCashDesk (ContractorId, ClientID, TicketSellerId, PointOfSaleName) VALUES ('101', '5001', 'TS1', 'WEBPOS1');
INSERT INTO ACWebCashDesk (ContractorId, ClientID, TicketSellerId, PointOfSaleName) VALUES ('101', '5002', 'TS2', 'WEBPOS2');

INSERT INTO ACProduct (CompanyCode, TicketCode, PriceGroupCode, TicketUsage, ErrorCode) VALUES ('01', 'D1A', 'HS', '1', '0');
INSERT INTO ACProduct (CompanyCode, TicketCode, PriceGroupCode, TicketUsage, ErrorCode) VALUES ('01', 'D1A', 'LS', '1', '0');
INSERT INTO ACProduct (CompanyCode, TicketCode, PriceGroupCode, TicketUsage, ErrorCode) VALUES ('01', 'D1C', 'HS', '1', '5');
INSERT INTO ACProduct (CompanyCode, TicketCode, PriceGroupCode, TicketUsage, ErrorCode) VALUES ('01', 'W6A', 'HS', '6', '3');

INSERT INTO ACControlData (CompanyCode, TicketCode, PriceGroupCode, EmitCompanyId) VALUES ('01', 'D1A1', 'HS', 101);
INSERT INTO ACControlData (CompanyCode, TicketCode, PriceGroupCode, EmitCompanyId) VALUES ('01', 'D1A1', 'LS', 101);
INSERT INTO ACControlData (CompanyCode, TicketCode, PriceGroupCode, EmitCompanyId) VALUES ('01', 'D1C1', 'HS', 101);
INSERT INTO ACControlData (CompanyCode, TicketCode, PriceGroupCode, EmitCompanyId) VALUES ('01', 'W6A6', 'HS', 101);

INSERT INTO ACHS2 (HostName, PortNumber, IssuerId, ReceiverId, DayChange) VALUES ('127.0.0.1', 7000, 11, 22, '04:00');

INSERT INTO SupportedChipType (CompanyCode, ChipType) VALUES ('01', 2);
INSERT INTO SupportedChipType (CompanyCode, ChipType) VALUES ('01', 4);
INSERT INTO SupportedChipType (CompanyCode, ChipType) VALUES ('02', 3);

INSERT INTO OccKey (RegionId, WorkstationId, KeyType, PKey) VALUES (12, 5, 1, 'PUB-12-5-3a9f0c');
INSERT INTO OccKey (RegionId, WorkstationId, KeyType, PKey) VALUES (12, 5, 2, 'PRIV-12-5-77d1e2');
INSERT INTO OccKey (RegionId, WorkstationId, KeyType, PKey) VALUES (12, 6, 1, 'PUB-12-6-b40e19');
INSERT INTO OccKey (RegionId, WorkstationId, KeyType, PKey) VALUES (12, 6, 2, 'PRIV-12-6-c2a580');

INSERT INTO OccCashDesk (CompanyCode, CashDeskCode, WorkstationId) VALUES ('01', 'WEB', 5);
INSERT INTO OccCashDesk (CompanyCode, CashDeskCode, WorkstationId) VALUES ('01', 'C01', 6);

INSERT INTO Manufacturer (Code, Label) VALUES (1, 'Alpine Gates');
INSERT INTO Manufacturer (Code, Label) VALUES (2, 'Card Printers Ltd');
INSERT INTO Manufacturer (Code, Label) VALUES (3, 'Flexspace Devices');

INSERT INTO CardSystem (CompanyCode, Code, Label) VALUES ('01', 'KT', 'Key card');
INSERT INTO CardSystem (CompanyCode, Code, Label) VALUES ('01', 'RF', 'RFID card');
INSERT INTO CardSystem (CompanyCode, Code, Label) VALUES ('02', 'RF', 'RFID card');

INSERT INTO Season (Code, Label, StartDate, EndDate, Active) VALUES ('S1999', 'Season 1999/2000', '1999-06-01', '2000-05-31', 0);
INSERT INTO Season (Code, Label, StartDate, EndDate, Active) VALUES ('DEMO', 'Demo season', '2000-06-01', '2099-05-31', 1);
