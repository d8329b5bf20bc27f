-- A small LAGAS sample market for trying the program and for the tests: six outlets of three
-- brands a few blocks apart, their competitive pairs, demand points around them, their base-case
-- VVSR rows (copied to VVSR_TAC as tactic 0) and brand shares, one area polygon, one tactic with
-- an altered and a new-build outlet, and the lookups these use. Loaded after
-- 001_TorriVo/db/torrivo.sql (scripts/test.sh does).
SET sql_mode='';
UPDATE SETTINGS SET Market_Name='Small Market', MIN_LAT=4.63, MAX_LAT=4.67, MIN_LON=-74.08, MAX_LON=-74.04;
UPDATE MKT SET SRVY_DATE='2024-03-01';
-- The market's self-service prices (the outlets' averages, in whole pesos as the record forms
-- show and save them) and their bands, which the price scores of LatinAmerica read; all the fuel
-- is sold at self-service grade 1.
UPDATE MKT SET GAS_PRICE_SELF_GRD1_AVG=9150, GAS_SELF_GRD1_HI_PCT=1.1, GAS_SELF_GRD1_LO_PCT=0.9, PRODUCT_RATIO_GAS_GRD1=100, SERVICE_RATIO_SELF_GAS=100,
  DSL_PRICE_SELF_GRD1_AVG=8630, DSL_SELF_GRD1_HI_PCT=1.1, DSL_SELF_GRD1_LO_PCT=0.9, PRODUCT_RATIO_DSL_GRD1=100, SERVICE_RATIO_SELF_DSL=100;
UPDATE PRODS SET CLIENT_NAME='ALFA' WHERE Ref_Prod<4;

INSERT INTO OUTL (OUTL_ID,OUTL_NAME,P1_BR_NAME,P2_BR_NAME,P3_BR_NAME,LATY_NUM,LONX_NUM,TYPE_OF_OPERATION,P1_OFFR_ANS,P2_OFFR_ANS,P3_OFFR_ANS,P1_VOL,P2_VOL,P3_VOL,ADDRESS_PRIMARY,ADDRESS_SECONDARY,ADDRESS1_TRAFFIC,ADDRESS2_TRAFFIC,GAS_SELF_PUMPS,GAS_SELF_NOZZLES,GAS_SELF_GRD1_PRICE,DSL_SELF_PUMPS,DSL_SELF_GRD1_PRICE,CST_SELLING_AREA,APPEARANCE_RATING,VISIBILITY_RATING,ACCESSIBILITY_RATING,CLIENT_ID,JEFE_ZONA_ID,CITY,SRVY_DATE,P1_CI_CURVE,P2_CI_CURVE,P3_CI_CURVE) VALUES
(101,'ALFA Centro','ALFA','ALFA','ALFA',4.6512,-74.0583,1,1,1,1,42000,15000,30000,'Calle 72','Carrera 11',38000,12000,4,8,9100,2,8600,2,3,4,4,'C101',1,'Bogota','2024-03-01',1,1,1),
(102,'ALFA Norte','ALFA','ALFA','',4.6580,-74.0561,2,1,1,0,30000,9000,0,'Calle 80','Carrera 9',30000,8000,4,8,9150,2,8650,0,4,3,5,'C102',1,'Bogota','2024-03-01',1,1,1),
(103,'ALFA Parque','ALFA','ALFA','ALFA',4.6455,-74.0622,3,1,1,1,25000,8000,18000,'Calle 63','Carrera 14',22000,6000,3,6,9200,2,8600,2,5,4,3,'C103',1,'Bogota','2024-03-01',1,1,1),
(104,'BRAVO Avenida','BRAVO','BRAVO','BRAVO',4.6530,-74.0640,3,1,1,1,38000,12000,25000,'Avenida 68','Calle 75',41000,9000,4,8,9100,2,8650,2,3,3,4,'',1,'Bogota','2024-03-01',1,1,1),
(105,'BRAVO Sur','BRAVO','BRAVO','',4.6420,-74.0570,3,1,0,0,18000,0,0,'Calle 57','Carrera 7',15000,4000,3,6,9150,0,0,0,4,4,5,'',1,'Bogota','2024-03-01',1,1,1),
(106,'CIMA Esquina','CIMA','CIMA','',4.6560,-74.0660,3,1,1,0,22000,6000,0,'Carrera 30','Calle 77',26000,7000,3,6,9200,2,8650,0,5,3,3,'',1,'Bogota','2024-03-01',1,1,1);
-- The record forms show and save these as they are: prices in whole pesos, the selling area as
-- its class (2: 41-80 m2), P2's brand as the gasoline brand (RO Edit saves it so) and an empty
-- text box as '' rather than NULL; so a record saved unchanged stays as it was.
UPDATE OUTL SET P4_BR_NAME='', QSR_CHAIN1='', QSR_CHAIN2='', SUBURB='', COMMENTS='', REGION='', ADDRESS='';

-- The base case's competitive pairs: every outlet against every other at its straight-line
-- distance in miles, along which the tactic run moves a changed or closed outlet's volume.
INSERT INTO CR (TACTIC_ID, FR_OUTL_ID, TO_OUTL_ID, CONV_RATE, ORIG_CR, ATCF)
SELECT 0, a.OUTL_ID, b.OUTL_ID, GetDistance(a.LATY_NUM, a.LONX_NUM, b.LATY_NUM, b.LONX_NUM), GetDistance(a.LATY_NUM, a.LONX_NUM, b.LATY_NUM, b.LONX_NUM),
  GetDistance(a.LATY_NUM, a.LONX_NUM, b.LATY_NUM, b.LONX_NUM) FROM OUTL a INNER JOIN OUTL b ON a.OUTL_ID<>b.OUTL_ID;

-- Demand points (census blocks) around the outlets: the tactic run's demand step computes each
-- product's demand from their cars, incomes and households (LA_DEMAND) and scores the outlets
-- by it.
INSERT INTO D (DMD_ID, LATY_NUM, LONX_NUM, AREA, POPULATION_CNT, EMP_CNT, HSEHLD_CNT, AUTO_CNT, GNV_CNT, MED_HH_INC_AMT) VALUES
(1, 4.6430, -74.0600, 1, 7200, 2100, 2300, 900, 20, 6),
(2, 4.6470, -74.0560, 1, 8100, 3400, 2600, 1100, 25, 8),
(3, 4.6500, -74.0620, 1, 6500, 2800, 2000, 1000, 15, 9),
(4, 4.6520, -74.0550, 1, 9000, 4100, 3000, 1400, 30, 10),
(5, 4.6550, -74.0600, 1, 7600, 3000, 2400, 1200, 25, 8),
(6, 4.6570, -74.0650, 1, 5800, 1900, 1800, 800, 10, 7),
(7, 4.6600, -74.0580, 1, 6900, 2500, 2200, 1000, 20, 9),
(8, 4.6440, -74.0650, 1, 6200, 1500, 2100, 700, 15, 5);

-- Base case per outlet and product: the sample's volume steps LOC -> FL -> BRD -> PRICE -> OPER
-- (= CALC), the volume after the closed system (CALC_AFT_CIERRE: the surveyed volume, as the
-- tactic run leaves an unchanged market) and the scores the tactic run gives the outlets as they
-- stand: demand from D, traffic, facility, price and merchandising (LatinAmerica.Calc_LA_Scores),
-- area (Entorno), brand attraction 100 and a brand contribution that brings the brand's scored
-- volume to its surveyed volume.
INSERT INTO VVSR (OUTL_ID,Ref_Prod,OUTL_NAME,BR_NAME,TYPE_OF_OPERATION,CLIENT_ID,LATY_NUM,LONX_NUM,Survey_Vol,CALC_VOL,LOC_VOL,FL_VOL,BRD_VOL,PRICE_VOL,OPER_VOL,DMD_SCR,Traffic_SCR,Fac_SCR,BA_SCR,BC_SCR,Price_SCR,Merch_SCR,Area_SCR,Oper_SCR,CALC_AFT_CIERRE) VALUES
(101,1,'ALFA Centro','ALFA',1,'C101',4.6512,-74.0583,42000,43700,48100,45900,44600,43300,43700,116655.80,199,53,100,3.165,106,10,98.89028,6,42000),
(101,2,'ALFA Centro','ALFA',1,'C101',4.6512,-74.0583,15000,15600,17200,16400,15900,15400,15600,32780.29,10,26,100,122.732,104,10,99.37704,7,15000),
(101,3,'ALFA Centro','ALFA',1,'C101',4.6512,-74.0583,30000,31200,34300,32800,31800,30900,31200,88172.90,199,28,100,56.678,10,10,98.37649,5,30000),
(102,1,'ALFA Norte','ALFA',2,'C102',4.6580,-74.0561,30000,29100,32000,30600,29700,28800,29100,98916.32,166,62,100,3.165,100,10,101.28773,5,30000),
(102,2,'ALFA Norte','ALFA',2,'C102',4.6580,-74.0561,9000,8700,9600,9100,8900,8600,8700,27933.86,10,26,100,122.732,96,10,101.59548,6,9000),
(103,1,'ALFA Parque','ALFA',3,'C103',4.6455,-74.0622,25000,27000,29700,28400,27500,26700,27000,102647.95,134,62,100,3.165,90,10,96.96503,7,25000),
(103,2,'ALFA Parque','ALFA',3,'C103',4.6455,-74.0622,8000,8600,9500,9000,8800,8500,8600,29444.15,10,34,100,122.732,104,10,97.7869,5,8000),
(103,3,'ALFA Parque','ALFA',3,'C103',4.6455,-74.0622,18000,19400,21300,20400,19800,19200,19400,77628.89,134,36,100,56.678,10,10,97.08387,6,18000),
(104,1,'BRAVO Avenida','BRAVO',3,'',4.6530,-74.0640,38000,36100,39700,37900,36800,35700,36100,105747.21,203,49,100,3.272,106,10,102.10745,6,38000),
(104,2,'BRAVO Avenida','BRAVO',3,'',4.6530,-74.0640,12000,11400,12500,12000,11600,11300,11400,30390.43,10,21,100,191.227,96,10,102.42469,7,12000),
(104,3,'BRAVO Avenida','BRAVO',3,'',4.6530,-74.0640,25000,23800,26200,25000,24300,23600,23800,79636.25,203,25,100,61.251,10,10,100.99046,5,25000),
(105,1,'BRAVO Sur','BRAVO',3,'',4.6420,-74.0570,18000,19800,21800,20800,20200,19600,19800,88951.78,102,66,100,3.272,100,10,95.71798,5,18000),
(106,1,'CIMA Esquina','CIMA',3,'',4.6560,-74.0660,22000,20200,22200,21200,20600,20000,20200,94188.30,150,55,100,3.038,90,10,103.53134,7,22000),
(106,2,'CIMA Esquina','CIMA',3,'',4.6560,-74.0660,6000,5500,6100,5800,5600,5400,5500,27338.48,10,28,100,78.684,96,10,103.76787,5,6000);
INSERT INTO VVSR_TAC SELECT * FROM VVSR;
-- Brand shares of the base case as the tactic forms compute them (MS and OS in percent), and the
-- brand scores that the tactic run gives the brand's altered and new outlets.
INSERT INTO Brand (BR_NAME, Ref_Prod, Avg_Vol, Total_Vol, N_Sites, Mkt_Tot_Vol, Mkt_N_Sites, MS, OS, Mkt_Efft, BA_SCR, BC_SCR)
SELECT v.BR_NAME, v.Ref_Prod, AVG(v.CALC_VOL), SUM(v.CALC_VOL), COUNT(*), m.t, m.n, 100*SUM(v.CALC_VOL)/m.t,
  100*COUNT(*)/m.n, (SUM(v.CALC_VOL)/m.t)/(COUNT(*)/m.n), AVG(v.BA_SCR), AVG(v.BC_SCR)
FROM VVSR v INNER JOIN (SELECT Ref_Prod, SUM(CALC_VOL) t, COUNT(*) n FROM VVSR GROUP BY Ref_Prod) m ON m.Ref_Prod=v.Ref_Prod
GROUP BY v.BR_NAME, v.Ref_Prod;

-- One area around outlets 101, 103 and 104.
INSERT INTO AREAS (ID, AREA_ID, OUTL_ID, Deletable, Color, Area_Name) VALUES (1, 1, 0, 1, '#7FA8FF', 'Centro');
INSERT INTO AREAS_COORDINATES (Area_ID, SeqNum, Lat, Lon) VALUES
(1, 1, 4.6440, -74.0650), (1, 2, 4.6550, -74.0650), (1, 3, 4.6550, -74.0570), (1, 4, 4.6440, -74.0570);
INSERT INTO AREAS_OUTL (AREA_ID, OUTL_ID) VALUES (1, 101), (1, 103), (1, 104);

-- Tactic 1, not run yet: outlet 103 altered (Tac_Type 1: two more gasoline pumps) and a new
-- build 10001 (Tac_Type 2: a copy of 101 two blocks north-east). OUTL_TAC holds OUTL's columns
-- in OUTL's order with TACTIC_ID after ID.
INSERT INTO TACTIC (TACTIC_ID, TACTIC_DESC, TACTIC_DATE, UserID, LEVEL1, LEVEL2, RAN)
VALUES (1, 'Sample tactic', '2024-03-15 10:00:00', 0, 'Sample', 'Network', 0);
CREATE TEMPORARY TABLE t_tac SELECT * FROM OUTL WHERE OUTL_ID IN (101, 103);
UPDATE t_tac SET TAC_TYPE=1, GAS_SELF_PUMPS=GAS_SELF_PUMPS+2, GAS_SELF_NOZZLES=GAS_SELF_NOZZLES+4 WHERE OUTL_ID=103;
UPDATE t_tac SET TAC_TYPE=2, OUTL_ID=10001, OUTL_NAME='ALFA Nueva', LATY_NUM=4.6590, LONX_NUM=-74.0500,
  P1_VOL=0, P2_VOL=0, P3_VOL=0, CLIENT_ID='C10001', ADDRESS_PRIMARY='Calle 85', ADDRESS_SECONDARY='Carrera 5' WHERE OUTL_ID=101;
UPDATE t_tac SET ID=0;
ALTER TABLE t_tac ADD COLUMN TACTIC_ID INT NOT NULL DEFAULT 1 AFTER ID;
INSERT INTO OUTL_TAC SELECT * FROM t_tac;
DROP TEMPORARY TABLE t_tac;

-- Lookups: the change types of the record forms, the tactic views' type decode, the types of
-- operation (1 COCO .. 4 other; 5 and above are out of the market), yes/no and the zone manager.
INSERT INTO TAC_DESCRIPTION (Code, Abbrev) VALUES (0, 'B'), (1, 'A'), (2, 'N'), (3, 'C');
INSERT INTO LK (LK_GRP_NAME, BASE_CODE, CODE_NAME, English) VALUES
('TACTIC_TYPE', 0, 'Browse', 'Browse'), ('TACTIC_TYPE', 1, 'Alter', 'Alter'),
('TACTIC_TYPE', 2, 'New Build', 'New Build'), ('TACTIC_TYPE', 3, 'Close', 'Close'),
('TYPE_OF_OPERATION1', 1, 'COCO', 'COCO'), ('TYPE_OF_OPERATION1', 2, 'CODO', 'CODO'),
('TYPE_OF_OPERATION1', 3, 'DODO', 'DODO'), ('TYPE_OF_OPERATION1', 4, 'OTHER', 'Other'),
('Yes_NO', 0, 'No', 'No'), ('Yes_NO', 1, 'Yes', 'Yes'),
('JEFE_ZONA', 1, 'Zona Centro', 'Zona Centro');
-- The coded fields of the gas record forms by their names: the ratings (Evaluacion, 0-5 as the
-- forms' rating lists), the selling area classes and the capture curve; in Spanish too, as RO Edit
-- switches the language.
INSERT INTO LK (LK_GRP_NAME, BASE_CODE, CODE_NAME, English, Spanish) VALUES
('Evaluacion', 0, '<N/A>', 'None', 'N/A'), ('Evaluacion', 1, 'Inferior', 'Inferior', 'Inferior'),
('Evaluacion', 2, '< Avg', '< Avg', 'Debajo Prom'), ('Evaluacion', 3, 'Avg', 'Avg', 'Promedio'),
('Evaluacion', 4, '> Avg', '> Avg', 'Mejor Prom'), ('Evaluacion', 5, 'Superior', 'Superior', 'Superior'),
('SELLING_AREA', 0, '<N/A>', 'None', 'N/A'), ('SELLING_AREA', 1, '< 40', 'Less than 40', '< 40'),
('SELLING_AREA', 2, '41-80', '40-80', '41-80'), ('SELLING_AREA', 3, '81-120', '81-120', '81-120'),
('SELLING_AREA', 4, '121-160', '121-160', '121-160'), ('SELLING_AREA', 5, '> 160', 'More than 160', '> 160'),
('CI_CURVE', 1, 'Curve 1', 'Curve 1', 'Curva 1');
UPDATE LK SET Spanish=English WHERE LK_GRP_NAME IN ('TYPE_OF_OPERATION1', 'JEFE_ZONA');
