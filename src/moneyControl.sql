-- moneyControl.sdf: the six tables of moneyControlDataSet, the eight account groups and the one
-- Setting row. The build makes the database beside moneyControl.exe from this file when none is there.
CREATE TABLE Account (
    Account_ID int NOT NULL PRIMARY KEY,
    Account_Parent_ID int NOT NULL,
    Account_Name nvarchar(50) NOT NULL
);
CREATE TABLE Budget (
    Budget_ID int NOT NULL PRIMARY KEY,
    Budget_Account_ID int NOT NULL,
    Budget_MnthYr nvarchar(25),
    Budget_Amount money
);
CREATE TABLE Ledger (
    Ledger_ID int NOT NULL PRIMARY KEY,
    Ledger_Account_ID int NOT NULL,
    Ledger_Date datetime NOT NULL,
    Ledger_Debit money,
    Ledger_Credit money,
    Ledger_Memo nvarchar(150)
);
CREATE TABLE Login (
    Login_ID int NOT NULL PRIMARY KEY,
    Login_Enable nvarchar(1) NOT NULL,
    Login_Password nvarchar(20),
    Login_Question nvarchar(200),
    Login_Answer nvarchar(100)
);
CREATE TABLE Setting (
    Currency nvarchar(5),
    LicenceKey nvarchar(500)
);
CREATE TABLE Transactions (
    Trans_ID int,
    Trans_Ledger_ID int,
    Trans_Type int
);
INSERT INTO Account (Account_ID, Account_Parent_ID, Account_Name) VALUES (1, 0, 'Cash');
INSERT INTO Account (Account_ID, Account_Parent_ID, Account_Name) VALUES (2, 0, 'Bank');
INSERT INTO Account (Account_ID, Account_Parent_ID, Account_Name) VALUES (3, 0, 'Expenses');
INSERT INTO Account (Account_ID, Account_Parent_ID, Account_Name) VALUES (4, 0, 'Income');
INSERT INTO Account (Account_ID, Account_Parent_ID, Account_Name) VALUES (5, 0, 'Loans');
INSERT INTO Account (Account_ID, Account_Parent_ID, Account_Name) VALUES (6, 0, 'Assets');
INSERT INTO Account (Account_ID, Account_Parent_ID, Account_Name) VALUES (7, 0, 'Liabilities');
INSERT INTO Account (Account_ID, Account_Parent_ID, Account_Name) VALUES (8, 0, 'Capital');
INSERT INTO Setting (Currency, LicenceKey) VALUES (NULL, NULL);
