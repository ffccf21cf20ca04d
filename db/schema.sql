-- The tables and columns that the forms name; the year tag (setting sYearTag) is 2026.
-- Numeric codes are DOUBLE so the Val() values that the forms compare match them.
CREATE TABLE adbranches (brancode DOUBLE, brandesc VARCHAR(100));
CREATE TABLE adsetup (brancode DOUBLE, defaloca DOUBLE);
CREATE TABLE icitembrands (brandcode DOUBLE, BrandDesc VARCHAR(100));
CREATE TABLE icstocktypes (stocktypecode DOUBLE, StockTypeDesc VARCHAR(100));
CREATE TABLE icitems2026 (ItemCode VARCHAR(15), ItemDesc VARCHAR(200), brandcode DOUBLE, PkngUnit VARCHAR(20));
CREATE TABLE icloca2026 (brancode DOUBLE, locacode DOUBLE, locadesc VARCHAR(100));
CREATE TABLE wmstran2026 (
  brancode DOUBLE, vochtype VARCHAR(10), vochno VARCHAR(20), vochdate DATE, TranNo DOUBLE,
  LocaCode DOUBLE, ItemCode VARCHAR(15), Qty DOUBLE, StockTypeCode DOUBLE,
  calccost DOUBLE, costqty DOUBLE, drcrtype CHAR(1), drcrsign DOUBLE, drqty DOUBLE, crqty DOUBLE,
  stcktran DOUBLE, consqty DOUBLE, balqty DOUBLE, iscancel DOUBLE
);
