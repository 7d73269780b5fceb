-- Stand-in for the host program's main database: its mailboxes, their holders, its contacts and
-- the store's setup, as the DbCode stand-in reads them, with small sample data. Dates count from
-- the day the database is made: box 101 is rented, 102 has expired, 103 is not rented.
CREATE TABLE Mailbox (MboxNo INTEGER PRIMARY KEY, MboxName TEXT, Rented BOOLEAN, ExpirationDate DATETIME);
CREATE TABLE MailboxNames (ID INTEGER PRIMARY KEY, MboxNo INTEGER, MboxName TEXT, MboxEmail TEXT, CellPhone TEXT, CellDomain TEXT);
CREATE TABLE Contacts (ContactID INTEGER PRIMARY KEY, CompanyName TEXT, Email TEXT, CellPhone TEXT, CellDomain TEXT, Country TEXT);
CREATE TABLE Setup (CompanyName TEXT, FName TEXT, LName TEXT, Addr1 TEXT, City TEXT, State TEXT, Zip TEXT, Country TEXT,
                    Tel TEXT, Email TEXT, FedExWebEnabled BOOLEAN, FedExHALEnabled BOOLEAN);
INSERT INTO Mailbox VALUES (101, 'Maria Rossi', 1, date('now', '+6 months')), (102, 'Tom Zhang', 1, date('now', '-10 days')), (103, NULL, 0, NULL);
INSERT INTO MailboxNames (MboxNo, MboxName, MboxEmail, CellPhone, CellDomain) VALUES
    (101, 'Maria Rossi', 'maria@example.com', '555-201-3344', '@vtext.com'),
    (101, 'Luca Rossi', 'luca@example.com', '', ''),
    (102, 'Tom Zhang', 'tom@example.com', '555-301-7788', '@txt.att.net');
INSERT INTO Contacts (CompanyName, Email, CellPhone, CellDomain, Country) VALUES
    ('Walk In Smith', 'smith@example.com', '555-401-1122', '@tmomail.net', 'US');
INSERT INTO Setup VALUES ('Corner Mail Center', 'Pat', 'Owner', '12 Main Street', 'Springfield', 'IL', '62701', 'US',
                          '217-555-0100', 'store@example.com', 0, 0);
