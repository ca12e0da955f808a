-- The tables of zakah.mdb, as frmConfig's "Create All Data Tables" creates them, with the trans
-- column that a saved transaction writes and the ZakahPayments table that Pay Zakah writes.
CREATE TABLE ZakahCustInfo (AccNumber varchar(40), custname varchar(50), joindate varchar(20), jointime varchar(20), programtype varchar(10), reportingmethod varchar(20));
CREATE TABLE ZakahCashFlow1 (SN INTEGER PRIMARY KEY AUTOINCREMENT, AccNumber varchar(40), trdate varchar(20), trtime varchar(20), amount number(20,2), balance number(20,2), withdate varchar(20), actdate varchar(20), propname varchar(50), trans varchar(50));
CREATE TABLE ZakahAmount (AccNumber varchar(40), m1 number(20,2), m2 number(20,2), m3 number(20,2), m4 number(20,2), m5 number(20,2), m6 number(20,2), m7 number(20,2), m8 number(20,2), m9 number(20,2), m10 number(20,2), m11 number(20,2), m12 number(20,2), lastupdate varchar(20));
CREATE TABLE ZakahConfig (CashFlowMaxRowSize number(20), CashFlowTableIndx number(20), StartYear number(4));
INSERT INTO ZakahConfig VALUES (10000000, 1, 2000);
CREATE TABLE ZakahPayments (SN INTEGER PRIMARY KEY AUTOINCREMENT, AccNumber varchar(40), trdate varchar(20), trtime varchar(20), amount number(20,2));
