-- A handful of sample rows; loading this file again puts them back as they were.
DELETE FROM adbranches; DELETE FROM adsetup; DELETE FROM icitembrands; DELETE FROM icstocktypes;
DELETE FROM icitems2026; DELETE FROM icloca2026; DELETE FROM wmstran2026;
INSERT INTO adbranches VALUES (1,'Main Store'),(2,'North Branch');
INSERT INTO adsetup VALUES (1,2),(2,1);
INSERT INTO icitembrands VALUES (1,'Acme'),(2,'Zenith');
INSERT INTO icstocktypes VALUES (1,'Good'),(2,'Damaged');
INSERT INTO icitems2026 VALUES ('A100','Steel Bolt',1,'BOX'),('A200','Copper Wire',2,'ROLL'),('B300','Rubber Seal',1,'PCS');
INSERT INTO icloca2026 VALUES (1,1,'Main Shelf'),(1,2,'Back Room'),(2,1,'North Yard');
INSERT INTO wmstran2026 (brancode,vochtype,vochno,vochdate,TranNo,LocaCode,ItemCode,Qty,StockTypeCode,drcrtype,drcrsign,drqty,crqty,iscancel) VALUES
 (1,'WMSOP','OPENING','2026-01-01',1,1,'A100',10,1,'D',1,10,0,0),
 (1,'WMSOP','OPENING','2026-01-01',2,2,'A200',5,2,'D',1,5,0,NULL),
 (1,'WMSOP','OPENING','2026-01-01',3,1,'B300',7,1,'D',1,7,0,1),
 (2,'WMSOP','OPENING','2026-01-01',4,1,'A100',20,1,'D',1,20,0,0);
