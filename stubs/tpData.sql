-- Stand-in for the tables of tpData.mdb, with the columns the program reads: one schema for the main
-- database of the data folder (tblCompany) and for a pay period's database (tblSystem, tblProfile,
-- tblTransactions). Dates are written as 'yyyy-MM-dd'; the times in tblTransactions are minutes.
CREATE TABLE tblCompany (idxCompany INTEGER PRIMARY KEY, NameCompany TEXT);
CREATE TABLE tblSystem (StartDatePeriod DATETIME, EndDatePeriod DATETIME);
CREATE TABLE tblProfile (idxProfile INTEGER PRIMARY KEY, NameDisplay TEXT, AltID TEXT);
CREATE TABLE tblTransactions (idxTransaction INTEGER PRIMARY KEY, idxProfile INTEGER, CalcAsTransDate DATETIME,
    TransType INTEGER, TimeAmount INTEGER, RegularTime INTEGER, OT1 INTEGER, OT2 INTEGER, OT3 INTEGER);
