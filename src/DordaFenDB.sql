CREATE TABLE DataEntryUpd (
    UpdID INTEGER NOT NULL PRIMARY KEY,
    UpdName NVARCHAR(100),
    Status NVARCHAR(50)
);

CREATE TABLE LedgerHeadTbl (
    LedID INTEGER NOT NULL PRIMARY KEY,
    LedName NVARCHAR(200),
    LedLedgerType NVARCHAR(100),
    LedAccountSpecific NVARCHAR(100)
);

INSERT INTO DataEntryUpd (UpdID, UpdName, Status) VALUES (1, 'Update AccountSpecification', 'No');
