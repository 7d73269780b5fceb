-- The packages database: the module's own table, one row for each package checked in. A package
-- is on hand until PickedupDate is set; CustomerPickup writes that date as text.
CREATE TABLE Mailbox_Packages (
    PackageID INTEGER PRIMARY KEY AUTOINCREMENT,
    MailboxNo INTEGER,
    MailboxName TEXT,
    CarrierName TEXT,
    TrackingNo TEXT,
    PackageClass TEXT,
    BarCodeScan TEXT,
    CustomerID INTEGER,
    IsGround BOOLEAN,
    ReceivedDate DATETIME,
    CheckInNotes TEXT,
    Location TEXT,
    Clerk TEXT,
    PickedupBy TEXT,
    PickedupDate TEXT,
    Signature TEXT,
    CheckOutNotes TEXT);
CREATE INDEX Mailbox_Packages_TrackingNo ON Mailbox_Packages (TrackingNo);
