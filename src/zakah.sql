-- The tables of zakah.mdb, as frmConfig's "Create All Data Tables" creates them through
-- stubs/OleDb.vb (Jet's number is double), with the trans column that a saved transaction writes
-- and the ZakahPayments table that Pay Zakah writes.
CREATE TABLE ZakahCustInfo (AccNumber varchar(40), custname varchar(50), joindate varchar(20), jointime varchar(20), programtype varchar(10), reportingmethod varchar(20));
CREATE TABLE ZakahCashFlow1 (SN INTEGER PRIMARY KEY AUTOINCREMENT, AccNumber varchar(40), trdate varchar(20), trtime varchar(20), amount double(20,2), balance double(20,2), withdate varchar(20), actdate varchar(20), propname varchar(50), trans varchar(50));
CREATE TABLE ZakahAmount (AccNumber varchar(40), m1 double(20,2), m2 double(20,2), m3 double(20,2), m4 double(20,2), m5 double(20,2), m6 double(20,2), m7 double(20,2), m8 double(20,2), m9 double(20,2), m10 double(20,2), m11 double(20,2), m12 double(20,2), lastupdate varchar(20));
CREATE TABLE ZakahConfig (CashFlowMaxRowSize double(20), CashFlowTableIndx double(20), StartYear double(4));
INSERT INTO ZakahConfig VALUES (10000000, 1, 2000);
CREATE TABLE ZakahPayments (SN INTEGER PRIMARY KEY AUTOINCREMENT, AccNumber varchar(40), trdate varchar(20), trtime varchar(20), amount double(20,2));
