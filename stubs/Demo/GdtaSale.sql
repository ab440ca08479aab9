-- Tables of the sale generator stand-in (stubs/GdtaSale): the back office's cash states and the
-- transactions of the sales it makes from web orders (the sales are rows of Sale).

-- A cash desk's session for one accounting date. CashierCode: the partner's user.
CREATE TABLE CashState (
    CashStateId INTEGER PRIMARY KEY AUTOINCREMENT,
    CompanyCode TEXT COLLATE NOCASE NOT NULL,
    CashDeskCode TEXT COLLATE NOCASE NOT NULL,
    CashierCode TEXT COLLATE NOCASE,
    AccountingDate DATETIME NOT NULL,
    OpenDate DATETIME
);

-- The transaction that records a sale in a cash state.
CREATE TABLE SaleTransaction (
    TransactionId INTEGER PRIMARY KEY AUTOINCREMENT,
    CashStateId INTEGER NOT NULL,
    SaleId INTEGER NOT NULL,
    TransactionDate DATETIME,
    Amount REAL NOT NULL DEFAULT 0
);
