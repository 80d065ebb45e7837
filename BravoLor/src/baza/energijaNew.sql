-- The program's database (SQLite dialect): schema and reference rows.
-- The build makes baza/energijaNew.mdb from this script with the sqlite3 CLI.
-- Column types as Jet gave them: INTEGER = Long, SMALLINT = Integer, TINYINT = Byte, DOUBLE,
-- BIT = Yes/No (0/1), DATETIME, GUID, text (always COLLATE NOCASE). The key is the first column
-- (imports skip column 0), and column names are spelled as the code reads them.
PRAGMA foreign_keys = OFF;
BEGIN;

------------------------------------------------------------------------ housekeeping
CREATE TABLE Verzija (DBVersion VARCHAR(30) COLLATE NOCASE, ImportVersion VARCHAR(30) COLLATE NOCASE);
INSERT INTO Verzija VALUES ('2.0.0.0', '2.0.0.0');
CREATE TABLE ZagonMetode (Naziv VARCHAR(255) COLLATE NOCASE PRIMARY KEY, Izvrseno BIT, ZapSt INTEGER);
CREATE TABLE Updates (idTip INTEGER PRIMARY KEY, LastUpdates DATETIME);

------------------------------------------------------------------------ project data
CREATE TABLE Projekt (
  idProjekt INTEGER PRIMARY KEY AUTOINCREMENT,
  Stavba VARCHAR(100) COLLATE NOCASE, Investitor VARCHAR(100) COLLATE NOCASE, Ulica VARCHAR(50) COLLATE NOCASE,
  Kraj VARCHAR(50) COLLATE NOCASE, Parcela VARCHAR(50) COLLATE NOCASE, Etaza VARCHAR(20) COLLATE NOCASE,
  StCon TINYINT, Datum DATETIME, idKatastrskaObcina INTEGER, idPodnebje DOUBLE, LokacijaX INTEGER, LokacijaY INTEGER,
  Pravilnik TINYINT,
  Vlaznost01 DOUBLE, Vlaznost02 DOUBLE, Vlaznost03 DOUBLE, Vlaznost04 DOUBLE, Vlaznost05 DOUBLE, Vlaznost06 DOUBLE,
  Vlaznost07 DOUBLE, Vlaznost08 DOUBLE, Vlaznost09 DOUBLE, Vlaznost10 DOUBLE, Vlaznost11 DOUBLE, Vlaznost12 DOUBLE,
  unid GUID, pravilnik2014 BIT,
  Projektant VARCHAR(255) COLLATE NOCASE, Podjetje VARCHAR(255) COLLATE NOCASE, StElaborata VARCHAR(255) COLLATE NOCASE,
  Izdelovalec VARCHAR(255) COLLATE NOCASE, Status VARCHAR(255) COLLATE NOCASE, IzdEI VARCHAR(255) COLLATE NOCASE,
  IzdOdgEI VARCHAR(255) COLLATE NOCASE, IzdOdgStEI VARCHAR(255) COLLATE NOCASE, IzdeEI VARCHAR(255) COLLATE NOCASE,
  IzdeStEI VARCHAR(255) COLLATE NOCASE);

CREATE TABLE Cona (
  idCona INTEGER PRIMARY KEY AUTOINCREMENT, idProjekt INTEGER, Naziv VARCHAR(100) COLLATE NOCASE,
  BrutoVolumen DOUBLE, NetoVolumen DOUBLE, NetoPovrsina DOUBLE, Visina DOUBLE, Sirina DOUBLE, Dolzina DOUBLE,
  RefPovrsina DOUBLE, PredOgrevanje BIT, Prekinitve BIT, NotranjaTemp DOUBLE, NotranjaTempP DOUBLE,
  NotranjiViri DOUBLE, NotranjiViriP DOUBLE, UrDanTemp TINYINT, UrDanTempP TINYINT, UrDanViri TINYINT,
  UrDanViriP TINYINT, DanViri DOUBLE, idNamembnost INTEGER, idNacinGradnje INTEGER, idPovezanaCona INTEGER,
  Vlaznost TINYINT, Tesnost DOUBLE, idFasada DOUBLE, idPrezracevanje INTEGER, StanjeKonstrukcij VARCHAR(10) COLLATE NOCASE DEFAULT '0000000000',
  UrDanPrezrac TINYINT, UrDanPrezracP TINYINT, IzmZraka DOUBLE, IzmZrakaP DOUBLE, KolZraka DOUBLE, KolZrakaP DOUBLE,
  IzmZraka50 DOUBLE, LegaStavbe VARCHAR(1) COLLATE NOCASE, Zavetrovanost VARCHAR(1) COLLATE NOCASE, IzkVracTop DOUBLE,
  Vc DOUBLE, VcP DOUBLE, MocRazsvetljava DOUBLE, MocNaprave DOUBLE, MocStLjudi INTEGER,
  DanKolZraka DOUBLE, DanKolZrakaP DOUBLE, DanTemp DOUBLE, DanTempP DOUBLE,
  POg01 DOUBLE, POg02 DOUBLE, POg03 DOUBLE, POg04 DOUBLE, POg05 DOUBLE, POg06 DOUBLE,
  POg07 DOUBLE, POg08 DOUBLE, POg09 DOUBLE, POg10 DOUBLE, POg11 DOUBLE, POg12 DOUBLE, POgProcent DOUBLE,
  PHl01 DOUBLE, PHl02 DOUBLE, PHl03 DOUBLE, PHl04 DOUBLE, PHl05 DOUBLE, PHl06 DOUBLE,
  PHl07 DOUBLE, PHl08 DOUBLE, PHl09 DOUBLE, PHl10 DOUBLE, PHl11 DOUBLE, PHl12 DOUBLE, PHlProcent DOUBLE,
  stStanovanj INTEGER, stEtaz INTEGER);

CREATE TABLE Konstrukcija (
  idKonstrukcija INTEGER PRIMARY KEY AUTOINCREMENT, idProjekt INTEGER, idCona INTEGER, idPovezanaCona INTEGER,
  Naziv VARCHAR(50) COLLATE NOCASE, Opis MEMO COLLATE NOCASE, Prezracevana TINYINT, Povrsina DOUBLE, Temp DOUBLE,
  Vlaznost DOUBLE, Smer VARCHAR(2) COLLATE NOCASE, idTipKonstrukcije INTEGER, Status TINYINT, Ucalc DOUBLE,
  AnalizaOK BIT, b DOUBLE, idNacinGradnje INTEGER, Difuzija VARCHAR(255) COLLATE NOCASE,
  Temp01 DOUBLE, Temp02 DOUBLE, Temp03 DOUBLE, Temp04 DOUBLE, Temp05 DOUBLE, Temp06 DOUBLE,
  Temp07 DOUBLE, Temp08 DOUBLE, Temp09 DOUBLE, Temp10 DOUBLE, Temp11 DOUBLE, Temp12 DOUBLE,
  Vlaznost01 DOUBLE, Vlaznost02 DOUBLE, Vlaznost03 DOUBLE, Vlaznost04 DOUBLE, Vlaznost05 DOUBLE, Vlaznost06 DOUBLE,
  Vlaznost07 DOUBLE, Vlaznost08 DOUBLE, Vlaznost09 DOUBLE, Vlaznost10 DOUBLE, Vlaznost11 DOUBLE, Vlaznost12 DOUBLE,
  idTP INTEGER);

CREATE TABLE KonstrukcijaTla (
  idKonstrukcijaTla INTEGER PRIMARY KEY AUTOINCREMENT, idProjekt INTEGER, idCona INTEGER,
  Naziv VARCHAR(50) COLLATE NOCASE, Opis MEMO COLLATE NOCASE, Povrsina DOUBLE, Status TINYINT, idTipKonstrukcije INTEGER,
  Obseg DOUBLE, DebelinaZidu DOUBLE, PrevodnostTal DOUBLE, GlobinaIzolacije DOUBLE, DebelinaIzolacije DOUBLE,
  PrevodnostIzolacije DOUBLE, GlobinaKleti DOUBLE, TempMedij DOUBLE, Ucalc DOUBLE, b DOUBLE,
  idLinkKonstrukcija INTEGER, AnalizaOK BIT);

-- Layers: idMode 0 belongs to Konstrukcija, idMode 1 to KonstrukcijaTla.
CREATE TABLE Sloj (
  idSloj INTEGER PRIMARY KEY AUTOINCREMENT, idKonstrukcija INTEGER, idMode INTEGER, idMaterial INTEGER,
  idSkupinaMat INTEGER, Debelina DOUBLE, Pozicija INTEGER, AnalT DOUBLE, AnalP DOUBLE, qb INTEGER);

CREATE TABLE Okno (
  idOkno INTEGER PRIMARY KEY AUTOINCREMENT, idProjekt INTEGER, idCona INTEGER, Naziv VARCHAR(100) COLLATE NOCASE,
  Povrsina DOUBLE, Smer VARCHAR(2) COLLATE NOCASE, Naklon TINYINT, Kot1 TINYINT, Kot2 TINYINT, Kot3 TINYINT,
  FaktorSencenja DOUBLE, idTipOkno INTEGER, idSencilaZunaj INTEGER, idSencilaZnotraj INTEGER, SencilaStalno TINYINT,
  "As" DOUBLE, FcOgrevanje DOUBLE, FcHlajenje DOUBLE, Zascita DOUBLE, Status TINYINT, DelezZasteklitve DOUBLE,
  TopPrehOkna DOUBLE, EnergPrehOkna DOUBLE, XML MEMO COLLATE NOCASE);

CREATE TABLE ToplotniMost (
  idToplotniMost INTEGER PRIMARY KEY AUTOINCREMENT, idProjekt INTEGER, idCona INTEGER, Metoda TINYINT,
  Naziv VARCHAR(100) COLLATE NOCASE, Prehodnost DOUBLE, Dolzina DOUBLE, idKatalogTM INTEGER, idTipTM INTEGER,
  Debelina VARCHAR(255) COLLATE NOCASE);

CREATE TABLE ZunanjiOvoj (
  idZunanjiOvoj INTEGER PRIMARY KEY AUTOINCREMENT, idProjekt INTEGER, idCona INTEGER, Povrsina DOUBLE, Ucalc DOUBLE);

-- Heating. idCona, idGT: comma lists of ids.
CREATE TABLE SistemOgrevanje (
  idSistem INTEGER PRIMARY KEY AUTOINCREMENT, idProjekt INTEGER, idCona VARCHAR(255) COLLATE NOCASE,
  Naziv VARCHAR(255) COLLATE NOCASE, StGen INTEGER, StHra INTEGER, Vezava TINYINT, idVrsta TINYINT,
  Prioriteta TINYINT, toplaVoda BIT, TipVnosa INTEGER, privzeteVrednosti BIT, TempTV DOUBLE, TempHV DOUBLE);
CREATE TABLE SistemCona (
  idProjekt INTEGER, idSistem INTEGER, idCona INTEGER, toplota DOUBLE, dni INTEGER, PRIMARY KEY (idSistem, idCona));

CREATE TABLE GeneratorToplote (
  idGT INTEGER PRIMARY KEY AUTOINCREMENT, idSistem INTEGER, idProjekt INTEGER, naziv VARCHAR(255) COLLATE NOCASE,
  idVirEnergije INTEGER, idVrstaGT INTEGER, idNamestitev INTEGER, toplaVoda BIT, idVrstaRK INTEGER,
  privzeteVrednosti BIT, mocGT DOUBLE, mocGT30 DOUBLE, izk30 DOUBLE, izk100 DOUBLE, topIzgube DOUBLE,
  mocPN100 DOUBLE, mocPN30 DOUBLE, mocPNObrat DOUBLE, Prioriteta VARCHAR(255) COLLATE NOCASE,
  povrsinaSSE DOUBLE, idVrstaSSE INTEGER, Smer VARCHAR(2) COLLATE NOCASE, Naklon TINYINT,
  idVrstaOgrevanjaSSE INTEGER, izgubeRSSSE DOUBLE, mocCrpalkeSSE DOUBLE, idVrstaTC INTEGER, idIzdelavaTC INTEGER,
  idDelovanjeTC INTEGER, mocTC DOUBLE, mocTCTV DOUBLE, bivalentnaTocka DOUBLE, SpodnjaTempTC DOUBLE,
  casMirovanja DOUBLE, mocPrimarni DOUBLE, mocSekundarni DOUBLE,
  COP7N DOUBLE, COP7 DOUBLE, COP2 DOUBLE, COP5N DOUBLE, COP0 DOUBLE, COP5 DOUBLE, COP10 DOUBLE, COP15 DOUBLE, COP20 DOUBLE,
  moc7N DOUBLE, moc7 DOUBLE, moc2 DOUBLE, moc5N DOUBLE, moc0 DOUBLE, moc5 DOUBLE, moc10 DOUBLE, moc15 DOUBLE, moc20 DOUBLE,
  COP7NTV DOUBLE, COP7TV DOUBLE, COP2TV DOUBLE, COP5NTV DOUBLE, COP0TV DOUBLE, COP5TV DOUBLE, COP10TV DOUBLE,
  COP15TV DOUBLE, COP20TV DOUBLE,
  moc7NTV DOUBLE, moc7TV DOUBLE, moc2TV DOUBLE, moc5NTV DOUBLE, moc0TV DOUBLE, moc5TV DOUBLE, moc10TV DOUBLE,
  moc15TV DOUBLE, moc20TV DOUBLE,
  tempIzstop DOUBLE, tempVir DOUBLE, idVrstaTP INTEGER, idRazredTP INTEGER, mocTP DOUBLE, idNacinOgrevanja INTEGER,
  idNacinDelovanja INTEGER, avtomaticnoDelovanje BIT,
  del01 DOUBLE, del02 DOUBLE, del03 DOUBLE, del04 DOUBLE, del05 DOUBLE, del06 DOUBLE,
  del07 DOUBLE, del08 DOUBLE, del09 DOUBLE, del10 DOUBLE, del11 DOUBLE, del12 DOUBLE, korekcijaTC BIT, delovanjeGT BIT);

CREATE TABLE HranilnikToplote (
  idHT INTEGER PRIMARY KEY AUTOINCREMENT, idSistem INTEGER, idProjekt INTEGER, naziv VARCHAR(255) COLLATE NOCASE,
  idNamestitev INTEGER, idGT VARCHAR(255) COLLATE NOCASE, privzeteVrednosti BIT, volAku DOUBLE, topIzgubeAku DOUBLE,
  idNacinDelovanja INTEGER);

CREATE TABLE RazvodniSistem (
  idRS INTEGER PRIMARY KEY AUTOINCREMENT, idSistem INTEGER, idProjekt INTEGER, idCona VARCHAR(255) COLLATE NOCASE,
  naziv VARCHAR(255) COLLATE NOCASE, pogoniVProstoru BIT, mocCrpalka DOUBLE, stCrpalka INTEGER, izgubeRS DOUBLE,
  delezVNP DOUBLE, idNacinDelovanja INTEGER, idVrstaRS INTEGER, cirkulacija BIT, izoliraniCevovodi BIT,
  idLegaRazvoda INTEGER, lv DOUBLE, ls DOUBLE, lsl DOUBLE, topPrehHor DOUBLE, topPrehDvig DOUBLE,
  topPrehPriklj DOUBLE, privzeteVrednosti BIT);

CREATE TABLE Ogrevalo (
  idO INTEGER PRIMARY KEY AUTOINCREMENT, idSistem INTEGER, idProjekt INTEGER, idCona VARCHAR(255) COLLATE NOCASE,
  naziv VARCHAR(255) COLLATE NOCASE, pogoniVProstoru BIT, idVrstaOgreval INTEGER, idVrstaRegulatorja INTEGER,
  idVrstaVentilatorja INTEGER, idRegulacijaTemp INTEGER, idNacinVgradnje INTEGER, pokritjeEnergije DOUBLE,
  mocCrpalka DOUBLE, mocVentilator DOUBLE, mocRegulator DOUBLE, stDodCrpalka INTEGER, stVentilator INTEGER,
  stRegulator INTEGER, idSistemTip INTEGER);

-- Hot water. SistemTVCona mirrors SistemCona for the zones of a hot-water system.
CREATE TABLE SistemTV (
  idSistem INTEGER PRIMARY KEY AUTOINCREMENT, idProjekt INTEGER, Naziv VARCHAR(255) COLLATE NOCASE,
  idCona VARCHAR(255) COLLATE NOCASE, StGen INTEGER, StHra INTEGER, TipVnosa INTEGER, privzeteVrednosti BIT,
  TempTV DOUBLE, TempHV DOUBLE, VolH1 DOUBLE, VolH2 DOUBLE);
CREATE TABLE SistemTVCona (
  idProjekt INTEGER, idSistem INTEGER, idCona INTEGER, toplota DOUBLE, dni INTEGER, PRIMARY KEY (idSistem, idCona));

CREATE TABLE GeneratorTV (
  idGTV INTEGER PRIMARY KEY AUTOINCREMENT, idSistem INTEGER, idProjekt INTEGER, naziv VARCHAR(255) COLLATE NOCASE,
  idVirEnergije INTEGER, idVrstaGTV INTEGER, prioriteta VARCHAR(255) COLLATE NOCASE, idNamestitev INTEGER,
  idVrstaRK INTEGER, idNacinOgrevanja INTEGER, privzeteVrednosti BIT, mocKotla DOUBLE, izk100 DOUBLE,
  mocPN100 DOUBLE, mocPNObrat DOUBLE, mocCrpalke DOUBLE, povrsinaSSE DOUBLE, idVrstaSSE INTEGER,
  Smer VARCHAR(2) COLLATE NOCASE, Naklon TINYINT, idVrstaOgrevanjaSSE INTEGER, izgubeRSSSE DOUBLE,
  mocCrpalkeSSE DOUBLE, idVrstaTC INTEGER, idIzdelavaTC INTEGER, idDelovanjeTC INTEGER, mocTC DOUBLE,
  bivalentnaTocka DOUBLE, SpodnjaTempTC DOUBLE, casMirovanja DOUBLE, mocPrimarni DOUBLE, mocSekundarni DOUBLE,
  COP7N DOUBLE, COP7 DOUBLE, COP2 DOUBLE, COP5N DOUBLE, COP0 DOUBLE, COP5 DOUBLE, COP10 DOUBLE, COP15 DOUBLE, COP20 DOUBLE,
  moc7N DOUBLE, moc7 DOUBLE, moc2 DOUBLE, moc5N DOUBLE, moc0 DOUBLE, moc5 DOUBLE, moc10 DOUBLE, moc15 DOUBLE, moc20 DOUBLE,
  tempIzstop DOUBLE, tempVir DOUBLE, idVrstaTP INTEGER, idRazredTP INTEGER, mocTP DOUBLE, avtomaticnoDelovanje BIT,
  del01 DOUBLE, del02 DOUBLE, del03 DOUBLE, del04 DOUBLE, del05 DOUBLE, del06 DOUBLE,
  del07 DOUBLE, del08 DOUBLE, del09 DOUBLE, del10 DOUBLE, del11 DOUBLE, del12 DOUBLE, korekcijaTC BIT);

CREATE TABLE HranilnikToploteTV (
  idHTV INTEGER PRIMARY KEY AUTOINCREMENT, idSistem INTEGER, idProjekt INTEGER, idHT INTEGER,
  naziv VARCHAR(255) COLLATE NOCASE, idNamestitev INTEGER, idGTV VARCHAR(255) COLLATE NOCASE, privzeteVrednosti BIT,
  volAku DOUBLE, topIzgubeAku DOUBLE);

CREATE TABLE RazvodniSistemTV (
  idRSTV INTEGER PRIMARY KEY AUTOINCREMENT, idSistem INTEGER, idProjekt INTEGER, idCona VARCHAR(255) COLLATE NOCASE,
  naziv VARCHAR(255) COLLATE NOCASE, pogoniVProstoru BIT, mocCrpalka DOUBLE, stCrpalka INTEGER, izgubeRS DOUBLE,
  delezVNP DOUBLE, cirkulacija BIT, izoliraniCevovodi BIT, idLegaRazvoda INTEGER, lv DOUBLE, ls DOUBLE, lsl DOUBLE,
  topPrehHor DOUBLE, topPrehDvig DOUBLE, topPrehPriklj DOUBLE, privzeteVrednosti BIT);

-- Ventilation and cooling: the last columns hold the rows of their input grids.
CREATE TABLE SistemPrezrac (
  idSistem INTEGER PRIMARY KEY AUTOINCREMENT, idProjekt INTEGER, Naziv VARCHAR(255) COLLATE NOCASE,
  idCona VARCHAR(255) COLLATE NOCASE, idTip INTEGER, EnakihNaprav INTEGER, CeloLeto BIT,
  Volumen DOUBLE, MocVentilator DOUBLE, MocVentilator2 DOUBLE, MocNaprava DOUBLE);
CREATE TABLE SistemHlajenja (
  idSistem INTEGER PRIMARY KEY AUTOINCREMENT, idProjekt INTEGER, Naziv VARCHAR(255) COLLATE NOCASE,
  idCona VARCHAR(255) COLLATE NOCASE, TipVnosa INTEGER, privzeteVrednosti BIT, idVirEnergije INTEGER,
  idHladilniSistem INTEGER, idVrstaNaprave INTEGER, idVrstaRegulacije INTEGER, idVrstaPrenosnika INTEGER,
  idVrstaKomp INTEGER, idHladivo INTEGER, idHlaKond INTEGER, idPretok INTEGER, idtpPrim INTEGER, idtpSek INTEGER,
  CasDelovanja DOUBLE, dodGlusnik BIT,
  HladilnaMoc DOUBLE, EER DOUBLE, Fcem DOUBLE, tpPrim DOUBLE, tpSek DOUBLE, mocPrim DOUBLE, mocSek DOUBLE);

CREATE TABLE SistemRazsvet (
  idSistem INTEGER PRIMARY KEY AUTOINCREMENT, idProjekt INTEGER, idCona INTEGER, idNamembnost INTEGER,
  pSvetilk DOUBLE, tDan DOUBLE, tNoc DOUBLE, Fd DOUBLE, Fo DOUBLE, Status DOUBLE, Energija DOUBLE);

CREATE TABLE SistemOVE (
  idSistem INTEGER PRIMARY KEY AUTOINCREMENT, idProjekt INTEGER, Naziv VARCHAR(255) COLLATE NOCASE,
  Povrsina DOUBLE, idTipCelic SMALLINT, idNacinVgradnje SMALLINT, Smer VARCHAR(2) COLLATE NOCASE, Naklon TINYINT,
  OddajaVOmrezje BIT);

CREATE TABLE SistemMoj (
  idSistem INTEGER PRIMARY KEY AUTOINCREMENT, idProjekt INTEGER, Naziv VARCHAR(255) COLLATE NOCASE,
  Opis MEMO COLLATE NOCASE, idVrsta SMALLINT, emisijeCO2 DOUBLE, faktorPretvorbe DOUBLE, delezOVE DOUBLE,
  energija01 DOUBLE, energija02 DOUBLE, energija03 DOUBLE, energija04 DOUBLE, energija05 DOUBLE, energija06 DOUBLE,
  energija07 DOUBLE, energija08 DOUBLE, energija09 DOUBLE, energija10 DOUBLE, energija11 DOUBLE, energija12 DOUBLE,
  toplota01 DOUBLE, toplota02 DOUBLE, toplota03 DOUBLE, toplota04 DOUBLE, toplota05 DOUBLE, toplota06 DOUBLE,
  toplota07 DOUBLE, toplota08 DOUBLE, toplota09 DOUBLE, toplota10 DOUBLE, toplota11 DOUBLE, toplota12 DOUBLE);

CREATE TABLE SolarniSistem (
  idSistem INTEGER PRIMARY KEY AUTOINCREMENT, idProjekt INTEGER, StStanovanj INTEGER, idSSE TINYINT,
  PovrsinaSSE DOUBLE, ToplotniDobitki DOUBLE);

-- Measured energy certificate
CREATE TABLE MEI (
  idMEI INTEGER PRIMARY KEY AUTOINCREMENT, Stavba VARCHAR(100) COLLATE NOCASE, Leto VARCHAR(100) COLLATE NOCASE,
  Ulica VARCHAR(50) COLLATE NOCASE, Kraj VARCHAR(50) COLLATE NOCASE, Parcela VARCHAR(50) COLLATE NOCASE,
  Datum DATETIME, idKatastrskaObcina INTEGER, idNamembnost INTEGER, LokacijaX INTEGER, LokacijaY INTEGER, unid GUID,
  StElaborata VARCHAR(255) COLLATE NOCASE, Izdelovalec VARCHAR(255) COLLATE NOCASE, IzdEI VARCHAR(255) COLLATE NOCASE,
  IzdOdgEI VARCHAR(255) COLLATE NOCASE, IzdOdgStEI VARCHAR(255) COLLATE NOCASE, IzdeEI VARCHAR(255) COLLATE NOCASE,
  IzdeStEI VARCHAR(255) COLLATE NOCASE, ZadnjeLetoVnos INTEGER, Povrsina DOUBLE,
  XML MEMO COLLATE NOCASE, XMLSO MEMO COLLATE NOCASE);

CREATE TABLE Projektant (
  idProjektant INTEGER PRIMARY KEY AUTOINCREMENT, Sifra VARCHAR(20) COLLATE NOCASE,
  ImePriimek VARCHAR(100) COLLATE NOCASE, Naslov VARCHAR(50) COLLATE NOCASE, Kraj VARCHAR(50) COLLATE NOCASE,
  Telefon VARCHAR(20) COLLATE NOCASE, GSM VARCHAR(20) COLLATE NOCASE, Fax VARCHAR(20) COLLATE NOCASE, unid GUID);

------------------------------------------------------------------------ materials
-- Kinds below 4 are listed; 3 = the user's own materials (and group 3 takes their rows).
CREATE TABLE VrstaMaterialov (idVrstaMat INTEGER PRIMARY KEY, Naziv VARCHAR(255) COLLATE NOCASE);
INSERT INTO VrstaMaterialov VALUES (1,'Gradbeni materiali'),(2,'Toplotne izolacije'),(3,'Moji materiali'),
 (4,'Sloji montažnih elementov');

-- Groups with SortOrder 0 are hidden in the pickers; 112 = closed air layer, 113 = screed;
-- 401-405 and 601-608 are the layers of the prefabricated panels (wizTPKonstrukcija).
CREATE TABLE SkupinaMaterialov (
  idSkupinaMat INTEGER PRIMARY KEY AUTOINCREMENT, Naziv VARCHAR(50) COLLATE NOCASE, idVrstaMat INTEGER,
  RGB INTEGER, SortOrder INTEGER DEFAULT 1);
INSERT INTO SkupinaMaterialov VALUES
 (1,'Beton in malte',1,12632256,1),(2,'Opečni zidaki',1,8421631,2),(3,'Moji materiali',3,16777088,1),
 (4,'Les in lesne plošče',1,4227327,3),(11,'Ekspandirani polistiren (EPS)',2,16777215,1),
 (12,'Mineralna volna',2,8454143,2),(112,'Zaprt zračni sloj',1,15132390,10),(113,'Estrihi',1,10526880,11),
 (401,'Notranja pločevina',4,12632256,0),(402,'Izolativno jedro',4,8454143,0),(404,'Zunanja pločevina',4,12632256,0),
 (405,'Zunanja pločevina, prezračevana',4,12632256,0),(601,'Notranja pločevina',4,12632256,0),
 (602,'Izolativno jedro',4,8454143,0),(604,'Zunanja pločevina',4,12632256,0),
 (605,'Zunanja pločevina, prezračevana',4,12632256,0),(606,'Notranja pločevina strehe',4,12632256,0),
 (607,'Izolativno jedro strehe',4,8454143,0),(608,'Zunanja pločevina strehe',4,12632256,0);

-- Catalogue ids stay below 10000; the program numbers the user's materials from 10000 up.
-- mvl/mmvl: moisture content (%), dr: equivalent air-layer thickness term, kontrolavl: wood,
-- dopkon: capillary-active.
CREATE TABLE Materiali (
  idMaterial INTEGER PRIMARY KEY, ime VARCHAR(50) COLLATE NOCASE, ime2 VARCHAR(255) COLLATE NOCASE,
  ro DOUBLE, cp DOUBLE, lamb DOUBLE, mi DOUBLE, mvl DOUBLE, mmvl DOUBLE, dr DOUBLE,
  kontrolavl BIT, dopkon BIT, unid GUID);
INSERT INTO Materiali (idMaterial,ime,ime2,ro,cp,lamb,mi,mvl,mmvl,dr,kontrolavl,dopkon) VALUES
 (1,'Armirani beton',NULL,2400,960,2.33,60,2.0,4.0,0,0,0),
 (2,'Apnenocementna malta',NULL,1800,1050,0.87,20,1.5,3.0,0,0,1),
 (3,'Podaljšana apnena malta',NULL,1600,1050,0.7,15,1.5,3.0,0,0,1),
 (4,'Opečni modularni blok',NULL,1200,920,0.45,7,1.5,3.0,0,0,1),
 (5,'Lesena iverna plošča',NULL,650,1670,0.13,50,12,18,0,1,0),
 (11,'EPS 15',NULL,15,1260,0.04,40,0,1,0,0,0),
 (12,'EPS 20',NULL,20,1260,0.038,60,0,1,0,0,0),
 (21,'Mineralna volna 30',NULL,30,840,0.035,1,0,1,0,0,0),
 (22,'Mineralna volna 150',NULL,150,840,0.04,1,0,1,0,0,0),
 (112,'Zrak',NULL,1.23,1008,0.125,1,0,0,0,0,0),
 (113,'Cementni estrih',NULL,2000,1050,1.4,30,2.0,4.0,0,0,0),
 (401,'Jeklena pločevina','Jeklena pločevina',7800,450,50,1000000,0,0,0,0,0),
 (402,'Poliizocianuratna pena','PIR jedro',35,1400,0.022,60,0,1,0,0,0),
 (602,'Kamena volna, lamele','Jedro iz kamene volne',120,840,0.041,1,0,1,0,0,0);

CREATE TABLE MaterialVSkupini (
  idSkupinaMat INTEGER, idMaterial INTEGER, Debelina DOUBLE, DebelinaLock BIT, PRIMARY KEY (idSkupinaMat, idMaterial));
INSERT INTO MaterialVSkupini VALUES
 (1,1,20,0),(1,2,2,0),(1,3,1.5,0),(2,4,29,0),(4,5,1.8,0),(11,11,10,0),(11,12,15,0),(12,21,15,0),(12,22,5,0),
 (112,112,4,0),(113,113,6,0),(401,401,0.05,1),(402,402,10,0),(404,401,0.06,1),(405,401,0.06,1),
 (601,401,0.05,1),(602,602,10,0),(604,401,0.06,1),(605,401,0.06,1),(606,401,0.05,1),(607,602,15,0),
 (608,401,0.06,1);

------------------------------------------------------------------------ building reference data
-- Sifra '000' = unheated zone; '111','112' residential; '126' education. PrikazVConi: 1 zones,
-- 2 lighting, 4 hot water, 3 all three (SpecificnaToplota in kWh/m2a for 3, Wh/m2d otherwise).
CREATE TABLE Namembnost (
  idNamembnost INTEGER PRIMARY KEY, Sifra VARCHAR(10) COLLATE NOCASE, Sifra2010 VARCHAR(10) COLLATE NOCASE,
  Naziv VARCHAR(255) COLLATE NOCASE, NazivCona VARCHAR(255) COLLATE NOCASE, SpecificnaToplota DOUBLE,
  RefNaziv VARCHAR(255) COLLATE NOCASE, PrikazVConi INTEGER, DovoljenoZaRazsvetljavo DOUBLE);
INSERT INTO Namembnost VALUES
 (1,'111','11100','Enostanovanjske stavbe','Stanovanjska cona',25,'Neto uporabna površina',3,8),
 (2,'112','11220','Večstanovanjske stavbe','Stanovanjska cona',25,'Neto uporabna površina',3,8),
 (3,'122','12203','Poslovne in upravne stavbe','Pisarniška cona',10,'Kondicionirana površina',3,15),
 (4,'126','12630','Stavbe za izobraževanje','Izobraževalna cona',8,'Kondicionirana površina',3,12),
 (5,'000','00000','Neogrevani prostori','Neogrevana cona',0,'Neto prostornina',1,0),
 (6,'123','12301','Trgovske stavbe','Prodajni prostori',0,'Kondicionirana površina',2,25),
 (7,'121','12112','Gostinske stavbe','Gostinski prostori',60,'Kondicionirana površina',4,0);

-- Zone kinds (VrstaCone).
CREATE TABLE Vrsta (idVrsta INTEGER PRIMARY KEY, Sifra VARCHAR(10) COLLATE NOCASE, Naziv VARCHAR(255) COLLATE NOCASE,
  NazivCona VARCHAR(255) COLLATE NOCASE);
INSERT INTO Vrsta VALUES (1,'1','Ogrevana cona','Ogrevana cona'),(2,'2','Neogrevana cona','Neogrevana cona');

-- Sifra 1-3 = light, medium, heavy construction.
CREATE TABLE NacinGradnje (idNacinGradnje INTEGER PRIMARY KEY, Sifra VARCHAR(10) COLLATE NOCASE,
  Naziv VARCHAR(255) COLLATE NOCASE);
INSERT INTO NacinGradnje VALUES (1,'1','Lahka gradnja'),(2,'2','Srednje težka gradnja'),(3,'3','Težka gradnja');

-- Id 0: no municipality chosen (MEI joins it).
CREATE TABLE KatastrskaObcina (idKatastrskaObcina INTEGER PRIMARY KEY, Ime VARCHAR(255) COLLATE NOCASE,
  Sifra VARCHAR(10) COLLATE NOCASE);
INSERT INTO KatastrskaObcina VALUES (0,'',''),(1,'Bežigrad','1736'),(2,'Center','1725'),(3,'Celje','1077'),
 (4,'Koper','2605'),(5,'Kranj','2100'),(6,'Maribor-Grad','657'),(7,'Novo mesto','1456');

-- idVrstaKonstrukcije: 1 external walls, 2 roofs, 3 ground, 6 internal, 7 partition walls,
-- 9 envelope of an unheated zone. Udov: U limit (W/m2K); Udov1 = 1 lists the type in the pickers.
-- Opcije flags: 1 indoor temperature and humidity, 2 ventilation, 4 orientation (Smer), 8 borders
-- a zone. Ground ids carry their formulas (8,9 / 10 / 17 / 18 / 19,23 / 20 / 21,22 floor heating);
-- 5 = between heated zones.
CREATE TABLE TipKonstrukcije (
  idTipKonstrukcije INTEGER PRIMARY KEY, idVrstaKonstrukcije INTEGER, Naziv VARCHAR(255) COLLATE NOCASE,
  Opcije TINYINT, Rai DOUBLE, Rae DOUBLE, Udov DOUBLE, Udov1 DOUBLE, PotSlika VARCHAR(255) COLLATE NOCASE);
INSERT INTO TipKonstrukcije VALUES
 (1,1,'Zunanja stena',7,0.13,0.04,0.28,1,'slike/konstrukcije/stena.png'),
 (2,1,'Stena proti neogrevanemu prostoru',9,0.13,0.13,0.35,1,'slike/konstrukcije/stena.png'),
 (3,2,'Ravna streha',3,0.1,0.04,0.2,1,'slike/konstrukcije/streha.png'),
 (4,2,'Poševna streha nad ogrevanim prostorom',7,0.1,0.04,0.2,1,'slike/konstrukcije/streha.png'),
 (6,2,'Strop proti neogrevanemu podstrešju',9,0.1,0.1,0.2,1,'slike/konstrukcije/streha.png'),
 (5,6,'Stena med ogrevanimi prostori različnih enot',9,0.13,0.13,0.9,1,'slike/konstrukcije/stena.png'),
 (7,6,'Strop med ogrevanimi prostori različnih enot',9,0.1,0.1,0.9,1,'slike/konstrukcije/streha.png'),
 (11,7,'Predelni zid proti neogrevani coni',9,0.13,0.13,0.7,1,'slike/konstrukcije/stena.png'),
 (12,9,'Zunanji ovoj neogrevane cone',1,0.13,0.04,1.5,1,'slike/konstrukcije/stena.png'),
 (8,3,'Stena ogrevane kleti proti terenu',1,0.13,0,0.35,1,'slike/konstrukcije/tla.png'),
 (9,3,'Stena proti terenu',1,0.13,0,0.35,1,'slike/konstrukcije/tla.png'),
 (10,3,'Tla na terenu z obodno izolacijo',1,0.17,0,0.35,1,'slike/konstrukcije/tla.png'),
 (17,3,'Tla na terenu',1,0.17,0,0.35,1,'slike/konstrukcije/tla.png'),
 (18,3,'Tla ogrevane kleti',1,0.17,0,0.35,1,'slike/konstrukcije/tla.png'),
 (19,3,'Tla nad neogrevano kletjo',1,0.17,0.17,0.35,1,'slike/konstrukcije/tla.png'),
 (20,3,'Tla nad prezračevanim prostorom',1,0.17,0.04,0.3,1,'slike/konstrukcije/tla.png'),
 (21,3,'Tla na terenu s talnim ogrevanjem',1,0.17,0,0.3,1,'slike/konstrukcije/tla.png'),
 (22,3,'Tla ogrevane kleti s talnim ogrevanjem',1,0.17,0,0.3,1,'slike/konstrukcije/tla.png'),
 (23,3,'Tla nad zunanjim zrakom',1,0.17,0.04,0.2,1,'slike/konstrukcije/tla.png');

-- Windows and doors. Prioriteta >= 1000 are the window elements of the panel wizard (wizTPOkna),
-- hidden from the normal list and found by the code glass/core/frame/transmittance. Types added in the
-- program (and imported ones) are not given one: they take 0 and are listed.
CREATE TABLE TipOkno (
  idTipOkno INTEGER PRIMARY KEY AUTOINCREMENT, Naziv VARCHAR(50) COLLATE NOCASE, TopPrehZasteklitve DOUBLE,
  TopPrehOkvirja DOUBLE, EnergPrehZasteklitve DOUBLE, DelezZasteklitve DOUBLE, FaktorS DOUBLE, TopPrehOkna DOUBLE,
  EnergPrehOkna DOUBLE, Preddefiniran BIT, JeOkno BIT, unid GUID, Prioriteta INTEGER DEFAULT 0, vrsta VARCHAR(255) COLLATE NOCASE);
INSERT INTO TipOkno (idTipOkno,Naziv,TopPrehZasteklitve,TopPrehOkvirja,EnergPrehZasteklitve,DelezZasteklitve,
 FaktorS,TopPrehOkna,EnergPrehOkna,Preddefiniran,JeOkno,Prioriteta,vrsta) VALUES
 (1,'Dvoslojna zasteklitev',1.1,1.3,0.6,0.7,0.9,1.16,0.42,1,1,1,'PVC okvir'),
 (2,'Troslojna zasteklitev',0.6,1.0,0.5,0.7,0.9,0.72,0.35,1,1,2,'lesen okvir'),
 (3,'Dvoslojna zasteklitev',1.1,1.8,0.6,0.75,0.9,1.28,0.45,1,1,3,'aluminijast okvir'),
 (4,'Vhodna vrata',0,0,0,0,1,1.6,0,1,0,10,NULL),
 (5,'Garažna vrata',0,0,0,0,1,2.0,0,1,0,11,NULL);
WITH ts(s) AS (VALUES (1),(2)), tj(j, uj) AS (VALUES (0,0.8),(1,0.62),(2,0.5)), tk(o) AS (VALUES (0),(1)),
 tp(p, g) AS (VALUES (0,0.25),(1,0.2),(2,0.15),(3,0.1))
INSERT INTO TipOkno (Naziv,TopPrehZasteklitve,TopPrehOkvirja,EnergPrehZasteklitve,DelezZasteklitve,FaktorS,
 TopPrehOkna,EnergPrehOkna,Preddefiniran,JeOkno,Prioriteta)
SELECT 'Prosojni element ' || (s*1000+j*100+o*10+p), uj, 1.0, g, 0.9, 0.9, round(0.9*uj+0.1,3), round(0.9*g,3), 1, 1,
 s*1000+j*100+o*10+p FROM ts, tj, tk, tp;

-- Id 1 = no shading device (Fc 1); new windows start with it on both sides.
CREATE TABLE Sencilo (idSencilo INTEGER PRIMARY KEY, Naziv VARCHAR(255) COLLATE NOCASE, FcZnotraj DOUBLE, FcZunaj DOUBLE);
INSERT INTO Sencilo VALUES (1,'Okno brez senčila',1,1),(2,'Žaluzije',0.75,0.25),(3,'Rolete',0.8,0.3),
 (4,'Svetle zavese',0.6,0.5);

------------------------------------------------------------------------ thermal bridges
-- Types 11 and 12 are bridges with a known psi/chi typed by hand; the others pick from KatalogTM.
CREATE TABLE TipTM (idTipTM INTEGER PRIMARY KEY, Naziv VARCHAR(255) COLLATE NOCASE);
INSERT INTO TipTM VALUES (1,'Stik zunanje stene in medetažne plošče'),(2,'Stik zunanje stene in strehe'),
 (3,'Okenska špaleta'),(4,'Balkonska plošča'),(11,'Linijski toplotni most z znano prehodnostjo'),
 (12,'Točkovni toplotni most z znano prehodnostjo');

-- A thickness-dependent row (JeDebelina) lists thicknesses (mm) and their psi in the same order.
CREATE TABLE KatalogTM (
  idKatalogTM INTEGER PRIMARY KEY, idTipTM INTEGER, Oznaka VARCHAR(255) COLLATE NOCASE, LinijskaPrehodnost DOUBLE,
  PotSlika VARCHAR(255) COLLATE NOCASE, JeDebelina BIT, Debeline VARCHAR(255) COLLATE NOCASE,
  Prehodnosti VARCHAR(255) COLLATE NOCASE, ToolTip MEMO COLLATE NOCASE);
INSERT INTO KatalogTM VALUES
 (1,1,'MP1',0.1,'slike/TM/1.png',0,'','','Medetažna plošča, izolacija stene neprekinjena'),
 -- Prehodnosti are shown to the user as they stand: written as the Slovenian locale reads numbers.
 (2,1,'MP2',0.1,'slike/TM/2.png',1,'80;100;120;150;200','0,12;0,1;0,08;0,07;0,05',
  'Medetažna plošča s toplotno izolacijo čela plošče; psi je odvisen od debeline izolacije'),
 (3,2,'ST1',0.08,'slike/TM/3.png',0,'','','Venec ravne strehe, izolacija stene sega do strešne izolacije'),
 (4,3,'OS1',0.05,'slike/TM/4.png',0,'','','Okno v ravnini izolacije, špaleta izolirana'),
 (5,3,'OS2',0.15,'slike/TM/5.png',1,'20;30;40','0,15;0,1;0,07',
  'Okno v ravnini zidu; psi je odvisen od debeline izolacije špalete'),
 (6,4,'BP1',0.45,'slike/TM/6.png',0,'','','Konzolna balkonska plošča brez toplotne prekinitve'),
 (7,4,'BP2',0.15,'slike/TM/7.png',0,'','','Balkonska plošča s toplotno prekinitvenim elementom');

------------------------------------------------------------------------ prefabricated panels
-- idTP ranges: 101-199, 201-299, 301-399 wall panels, 501-504 window elements, 601-699 roofs.
-- Nastavitve holds the element as XML (DorvinoPanel, or DorvinoOkno for 501-504).
CREATE TABLE DorvinoPaneli (
  idTP INTEGER PRIMARY KEY, Naziv VARCHAR(255) COLLATE NOCASE, Nastavitve MEMO COLLATE NOCASE,
  PotSlika VARCHAR(255) COLLATE NOCASE, SortOrder INTEGER);
INSERT INTO DorvinoPaneli VALUES
 (101,'Fasadni element, vodoravna montaža','<DorvinoPanel><sloji>'
  || '<DorvinoPanelSloj><idVrstaMat>4</idVrstaMat><idSkupinaMat>401</idSkupinaMat><idMaterial>401</idMaterial><debelina>0.05</debelina><tip>1</tip></DorvinoPanelSloj>'
  || '<DorvinoPanelSloj><idVrstaMat>4</idVrstaMat><idSkupinaMat>402</idSkupinaMat><idMaterial>402</idMaterial><debelina>10</debelina><tip>1</tip></DorvinoPanelSloj>'
  || '<DorvinoPanelSloj><idVrstaMat>4</idVrstaMat><idSkupinaMat>404</idSkupinaMat><idMaterial>401</idMaterial><debelina>0.06</debelina><tip>1</tip></DorvinoPanelSloj>'
  || '</sloji><tip>1</tip><prezracevana>false</prezracevana><debelina>10</debelina>'
  || '<debeline><string>80</string><string>100</string><string>120</string><string>150</string></debeline></DorvinoPanel>',
  '/slike/TP/101.png',1),
 (201,'Fasadni element s prezračevano oblogo','<DorvinoPanel><sloji>'
  || '<DorvinoPanelSloj><idVrstaMat>4</idVrstaMat><idSkupinaMat>401</idSkupinaMat><idMaterial>401</idMaterial><debelina>0.05</debelina><tip>1</tip></DorvinoPanelSloj>'
  || '<DorvinoPanelSloj><idVrstaMat>4</idVrstaMat><idSkupinaMat>402</idSkupinaMat><idMaterial>402</idMaterial><debelina>12</debelina><tip>1</tip></DorvinoPanelSloj>'
  || '<DorvinoPanelSloj><idVrstaMat>4</idVrstaMat><idSkupinaMat>405</idSkupinaMat><idMaterial>401</idMaterial><debelina>0.06</debelina><tip>1</tip></DorvinoPanelSloj>'
  || '</sloji><tip>2</tip><prezracevana>true</prezracevana><debelina>12</debelina>'
  || '<debeline><string>120</string></debeline></DorvinoPanel>','/slike/TP/201.png',1),
 (301,'Stenski panel s kameno volno','<DorvinoPanel><sloji>'
  || '<DorvinoPanelSloj><idVrstaMat>4</idVrstaMat><idSkupinaMat>601</idSkupinaMat><idMaterial>401</idMaterial><debelina>0.05</debelina><tip>1</tip></DorvinoPanelSloj>'
  || '<DorvinoPanelSloj><idVrstaMat>4</idVrstaMat><idSkupinaMat>602</idSkupinaMat><idMaterial>602</idMaterial><debelina>15</debelina><tip>1</tip></DorvinoPanelSloj>'
  || '<DorvinoPanelSloj><idVrstaMat>4</idVrstaMat><idSkupinaMat>604</idSkupinaMat><idMaterial>401</idMaterial><debelina>0.06</debelina><tip>1</tip></DorvinoPanelSloj>'
  || '</sloji><tip>3</tip><prezracevana>false</prezracevana><debelina>15</debelina>'
  || '<debeline><string>100</string><string>150</string><string>200</string></debeline></DorvinoPanel>',
  '/slike/TP/301.png',1),
 (501,'Prosojni element, dva kosa','<DorvinoOkno><idVrstePanela>0</idVrstePanela><idDimenzija>2</idDimenzija><visina>1.5</visina><sirina>1.5</sirina><idPropustnost>0</idPropustnost></DorvinoOkno>','/slike/TP/501.png',1),
 (502,'Prosojni element, dva kosa, odpiranje','<DorvinoOkno><idVrstePanela>0</idVrstePanela><idDimenzija>2</idDimenzija><visina>1.5</visina><sirina>1.5</sirina><idPropustnost>1</idPropustnost></DorvinoOkno>','/slike/TP/502.png',2),
 (503,'Prosojni element, en kos','<DorvinoOkno><idVrstePanela>1</idVrstePanela><idDimenzija>8</idDimenzija><visina>1.5</visina><sirina>1</sirina><idPropustnost>0</idPropustnost></DorvinoOkno>','/slike/TP/503.png',3),
 (504,'Prosojni element, en kos, odpiranje','<DorvinoOkno><idVrstePanela>1</idVrstePanela><idDimenzija>8</idDimenzija><visina>1.5</visina><sirina>1</sirina><idPropustnost>1</idPropustnost></DorvinoOkno>','/slike/TP/504.png',4),
 (601,'Strešni panel s kameno volno','<DorvinoPanel><sloji>'
  || '<DorvinoPanelSloj><idVrstaMat>4</idVrstaMat><idSkupinaMat>606</idSkupinaMat><idMaterial>401</idMaterial><debelina>0.05</debelina><tip>1</tip></DorvinoPanelSloj>'
  || '<DorvinoPanelSloj><idVrstaMat>4</idVrstaMat><idSkupinaMat>607</idSkupinaMat><idMaterial>602</idMaterial><debelina>20</debelina><tip>1</tip></DorvinoPanelSloj>'
  || '<DorvinoPanelSloj><idVrstaMat>4</idVrstaMat><idSkupinaMat>608</idSkupinaMat><idMaterial>401</idMaterial><debelina>0.06</debelina><tip>1</tip></DorvinoPanelSloj>'
  || '</sloji><tip>6</tip><prezracevana>false</prezracevana><debelina>20</debelina>'
  || '<debeline><string>150</string><string>200</string><string>250</string></debeline></DorvinoPanel>',
  '/slike/TP/601.png',1);

------------------------------------------------------------------------ climate
-- Koordinate and Vlaznost are looked up at the largest X <= x, then the largest Y <= y, of the
-- location rounded to the 500 m point (x/1000*1000+500). Towns of frmLokacijaInfo plus a
-- south-west corner row that catches every other point in the country.
-- ProjTemp: design temperature; TempPrimankljaj: degree days; Zacetek/Konec: heating season
-- (day of year); monthly means in degC; ConaSoncnoSevanje names the irradiation zone.
CREATE TABLE Koordinate (
  X INTEGER, Y INTEGER, ProjTemp DOUBLE, TempPrimankljaj DOUBLE, Zacetek SMALLINT, Konec SMALLINT,
  ConaSoncnoSevanje VARCHAR(10) COLLATE NOCASE, EnergijaSevanja DOUBLE, Povprecna DOUBLE,
  Jan DOUBLE, Feb DOUBLE, Mar DOUBLE, Apr DOUBLE, Maj DOUBLE, Jun DOUBLE,
  Jul DOUBLE, Avg DOUBLE, Sep DOUBLE, Okt DOUBLE, Nov DOUBLE, Dec DOUBLE, PRIMARY KEY (X, Y));
CREATE TABLE Vlaznost (
  X INTEGER, Y INTEGER, Jan DOUBLE, Feb DOUBLE, Mar DOUBLE, Apr DOUBLE, Maj DOUBLE, Jun DOUBLE,
  Jul DOUBLE, Avg DOUBLE, Sep DOUBLE, Okt DOUBLE, Nov DOUBLE, Dec DOUBLE, PRIMARY KEY (X, Y));
-- Town rows: the Ljubljana year shifted by d degrees; humidity shifted by v percent.
WITH t(X, Y, PT, DD, Z, K, C, E, d) AS (VALUES
 (462500,101500,-13,3300,274,130,'A',1200,0),   (550500,157500,-13,3300,273,130,'A',1230,0.2),
 (522500,121500,-13,3400,272,132,'A',1210,-0.3), (402500,46500,-5,2000,290,110,'B',1450,4.4),
 (450500,122500,-15,3600,270,135,'C',1180,-1.2), (513500,74500,-13,3300,274,130,'A',1220,0),
 (589500,169500,-14,3400,272,132,'A',1250,-0.2), (395500,91500,-7,2300,286,115,'B',1400,3.1),
 (428500,144500,-16,3900,265,140,'C',1150,-2.3), (489500,55500,-16,3900,265,140,'C',1170,-2.0),
 (539500,90500,-12,3200,276,128,'A',1240,0.5),  (439500,71500,-13,3600,270,135,'C',1200,-1.0),
 (509500,135500,-14,3500,271,133,'A',1190,-0.8), (370000,30000,-13,3300,274,130,'A',1200,0))
INSERT INTO Koordinate SELECT X, Y, PT, DD, Z, K, C, E, 10.3+d, -0.3+d, 1.6+d, 5.9+d, 10.3+d, 15.1+d, 18.6+d,
 20.7+d, 20.0+d, 15.4+d, 10.6+d, 4.9+d, 0.7+d FROM t;
WITH t(X, Y, v) AS (VALUES (462500,101500,0),(550500,157500,-2),(522500,121500,1),(402500,46500,-10),
 (450500,122500,1),(513500,74500,1),(589500,169500,0),(395500,91500,-8),(428500,144500,2),(489500,55500,3),
 (539500,90500,0),(439500,71500,2),(509500,135500,1),(370000,30000,0))
INSERT INTO Vlaznost SELECT X, Y, 84+v, 79+v, 73+v, 71+v, 72+v, 73+v, 72+v, 74+v, 79+v, 83+v, 85+v, 86+v FROM t;

-- Daily irradiation (Wh/m2 per day) by zone, tilt and direction; tilt 0 is stored under 'NI'.
CREATE TABLE SoncnoObsevanje (
  ConaSoncnoSevanje VARCHAR(10) COLLATE NOCASE, Naklon INTEGER, Smer VARCHAR(2) COLLATE NOCASE,
  Jan DOUBLE, Feb DOUBLE, Mar DOUBLE, Apr DOUBLE, Maj DOUBLE, Jun DOUBLE,
  Jul DOUBLE, Avg DOUBLE, Sep DOUBLE, Okt DOUBLE, Nov DOUBLE, Dec DOUBLE,
  PRIMARY KEY (ConaSoncnoSevanje, Naklon, Smer));
WITH z(c, m1, m2, m3, m4, m5, m6, m7, m8, m9, m10, m11, m12) AS (VALUES
 ('A',1100,1900,3000,4200,5300,5900,6100,5100,3700,2300,1200,900),
 ('B',1600,2500,3700,4800,6000,6700,6900,5900,4400,2900,1700,1300),
 ('C',1200,2000,3100,4100,5000,5500,5700,4800,3500,2300,1300,1000)),
 nn(n) AS (VALUES (15),(30),(45),(60),(75),(90)),
 ss(s, w) AS (VALUES ('J',1),('JV',0.7),('JZ',0.7),('V',0.1),('Z',0.1),('SV',-0.5),('SZ',-0.5),('S',-0.7)),
 f(c, n, s, t, w) AS (SELECT c, n, s, n/90.0, w FROM z, nn, ss)
INSERT INTO SoncnoObsevanje
SELECT z.c, f.n, f.s, round(m1*max(0.3,1+w*1.3*t-0.35*t*t)), round(m2*max(0.3,1+w*1.0*t-0.35*t*t)),
 round(m3*max(0.3,1+w*0.7*t-0.35*t*t)), round(m4*max(0.3,1+w*0.4*t-0.35*t*t)), round(m5*max(0.3,1+w*0.2*t-0.35*t*t)),
 round(m6*max(0.3,1+w*0.1*t-0.35*t*t)), round(m7*max(0.3,1+w*0.15*t-0.35*t*t)), round(m8*max(0.3,1+w*0.3*t-0.35*t*t)),
 round(m9*max(0.3,1+w*0.6*t-0.35*t*t)), round(m10*max(0.3,1+w*0.9*t-0.35*t*t)), round(m11*max(0.3,1+w*1.2*t-0.35*t*t)),
 round(m12*max(0.3,1+w*1.4*t-0.35*t*t))
FROM z JOIN f ON z.c = f.c
UNION ALL SELECT c, 0, 'NI', m1, m2, m3, m4, m5, m6, m7, m8, m9, m10, m11, m12 FROM z;

-- Hourly values for the summer load (hours 1-24). UrSmerParameter is also read at Ura = idPodnebje
-- for Lmax, so hours 1 and 2 cover the climate ids.
CREATE TABLE UrParameter (
  Ura INTEGER PRIMARY KEY, Tap DOUBLE, Tcp DOUBLE, Tjp DOUBLE, SiLg DOUBLE, SiSg DOUBLE, SiTg DOUBLE,
  DtStrehaLn DOUBLE, DtStrehaLp DOUBLE, DtStrehaSn DOUBLE, DtStrehaSp DOUBLE, DtStrehaTn DOUBLE, DtStrehaTp DOUBLE);
CREATE TABLE UrSmerParameter (
  Ura INTEGER, Smer VARCHAR(2) COLLATE NOCASE, SaLz DOUBLE, SaLn DOUBLE, SaSz DOUBLE, SaSn DOUBLE, SaTz DOUBLE,
  SaTn DOUBLE, DtStenaLn DOUBLE, DtStenaLp DOUBLE, DtStenaSn DOUBLE, DtStenaSp DOUBLE, DtStenaTn DOUBLE,
  DtStenaTp DOUBLE, Lmax DOUBLE, Iok0 DOUBLE, Iok45 DOUBLE, Iok90 DOUBLE, PRIMARY KEY (Ura, Smer));
WITH RECURSIVE h(u) AS (SELECT 1 UNION ALL SELECT u+1 FROM h WHERE u < 24),
 d(u, a, b) AS (SELECT u, max(0, 1-abs(u-15)/9.0), max(0, 1-abs(u-13)/7.0) FROM h)
INSERT INTO UrParameter SELECT u, round(26+7*a,1), round(25+8*a,1), round(22+7*a,1), round(0.2+0.6*b,2),
 round(0.25+0.45*b,2), round(0.3+0.35*b,2), round(2+20*b,1), round(1+16*b,1), round(4+14*a,1), round(3+11*a,1),
 round(8+8*a,1), round(6+6*a,1) FROM d;
WITH RECURSIVE h(u) AS (SELECT 1 UNION ALL SELECT u+1 FROM h WHERE u < 24),
 ss(sm, pk, lm) AS (VALUES ('S',13,120),('SV',8,300),('V',9,500),('JV',10,450),('J',12,400),('JZ',15,450),
  ('Z',17,500),('SZ',18,300),('NI',13,800)),
 d(u, sm, lm, a, b) AS (SELECT u, sm, lm, max(0, 1-abs(u-pk)/6.0), max(0, 1-abs(u-pk-3)/8.0) FROM h, ss)
INSERT INTO UrSmerParameter SELECT u, sm, round(0.1+0.5*a,2), round(0.15+0.7*a,2), round(0.12+0.4*a,2),
 round(0.18+0.55*a,2), round(0.15+0.3*a,2), round(0.2+0.45*a,2), round(1+12*b,1), round(1+9*b,1), round(2+8*b,1),
 round(2+6*b,1), round(3+5*b,1), round(3+4*b,1), lm, round(800*max(0, 1-abs(u-13)/7.0)), round(lm*0.9*a),
 round(lm*a) FROM d;

------------------------------------------------------------------------ system catalogues
-- Listed by Sifrant ("SELECT Id, Naziv ... where Id > 0"). New components start with every id at 0
-- and their loads INNER JOIN these tables, so each keeps an Id 0 row.
-- Energy sources as the generators' formulas and pretvorbe (virEnergije) number them: 1 gas, 2 oil,
-- 3 wood biomass, 4 electricity (heat pumps, electric heaters), 5 district heating, 6 solar;
-- idTabela23 picks the ratio of upper to lower heating value (1 1.06, 2 1.11, 3 1.09, 4 1.08).
CREATE TABLE VirEnergije (Id INTEGER PRIMARY KEY, Naziv VARCHAR(255) COLLATE NOCASE, idTabela23 INTEGER);
INSERT INTO VirEnergije VALUES (0,'',0),(1,'Zemeljski plin',2),(2,'Ekstra lahko kurilno olje',1),(3,'Lesna biomasa',4),
 (4,'Električna energija',1),(5,'Daljinsko ogrevanje',0),(6,'Sončna energija',0);

-- Heating generators: 13 heat pump, 14/20/21 district-heating substation, 15 solar collectors,
-- 18 electric heater, the rest boilers (idTabela13 1 standard, 2 low-temperature, 3 condensing).
CREATE TABLE VrstaGT (Id INTEGER PRIMARY KEY, Naziv VARCHAR(255) COLLATE NOCASE, idVirEnergije INTEGER,
  idTabela13 INTEGER, idTabela14 INTEGER, idTabela15 INTEGER, idTabela16 INTEGER, idTabela17 INTEGER,
  idTabela18 INTEGER);
INSERT INTO VrstaGT VALUES (0,'',0,0,0,0,0,0,0),
 (1,'Standardni kotel',2,1,1,1,1,2,1),(2,'Nizkotemperaturni kotel',2,2,2,2,2,2,2),
 (3,'Kondenzacijski kotel',2,3,3,3,3,3,2),(4,'Standardni plinski kotel',1,1,1,1,1,1,1),
 (5,'Nizkotemperaturni plinski kotel',1,2,2,2,2,1,2),(6,'Kondenzacijski plinski kotel',1,3,3,3,3,6,3),
 (7,'Kotel na lesno biomaso',3,1,1,1,1,2,1),
 (13,'Toplotna črpalka',4,0,0,0,0,0,0),(14,'Toplotna postaja',5,0,0,0,0,0,0),
 (15,'Sprejemniki sončne energije',6,0,0,0,0,0,0),(18,'Električni grelnik',4,0,0,0,0,0,0),
 (20,'Toplotna postaja, toplota iz obnovljivih virov',5,0,0,0,0,0,0),
 (21,'Toplotna postaja, toplota iz soproizvodnje',5,0,0,0,0,0,0);

-- Hot-water generators: 15 heat pump, 16/20/21 substations, 17 solar, 6/18 heaters, the rest boilers.
CREATE TABLE VrstaGTV (Id INTEGER PRIMARY KEY, Naziv VARCHAR(255) COLLATE NOCASE, idVirEnergije INTEGER,
  idTabela13 INTEGER, idTabela16 INTEGER, idTabela17 INTEGER, idTabela24 INTEGER);
INSERT INTO VrstaGTV VALUES (0,'',0,0,0,0,0),(1,'Kotel na kurilno olje',2,1,1,2,1),(2,'Plinski kotel',1,3,3,6,2),
 (3,'Plinski pretočni grelnik',1,2,2,1,3),(4,'Kotel na lesno biomaso',3,1,1,2,1),(6,'Električni pretočni grelnik',4,0,0,0,5),
 (18,'Električni grelnik v hranilniku',4,0,0,0,7),(15,'Toplotna črpalka',4,0,0,0,0),
 (16,'Toplotna postaja',5,0,0,0,0),(17,'Sprejemniki sončne energije',6,0,0,0,0),
 (20,'Toplotna postaja, toplota iz obnovljivih virov',5,0,0,0,0),
 (21,'Toplotna postaja, toplota iz soproizvodnje',5,0,0,0,0);

-- Installation room; Temp = its temperature. Id 2 = inside the heated envelope (its losses are
-- recoverable for heating), 1 = an unheated room.
CREATE TABLE NamestitevGT (Id INTEGER PRIMARY KEY, Naziv VARCHAR(255) COLLATE NOCASE, Temp DOUBLE);
INSERT INTO NamestitevGT VALUES (0,'',20),(1,'V neogrevanem prostoru',13),(2,'V ogrevanem prostoru',20);

-- Boiler control (Tabela12.TempFc: 1 constant temperature, 2 weather-compensated).
CREATE TABLE Tabela12 (Id INTEGER PRIMARY KEY, Naziv VARCHAR(255) COLLATE NOCASE);
INSERT INTO Tabela12 VALUES (0,''),(1,'Konstantna temperatura kotla'),(2,'Drsna temperatura kotla');
CREATE TABLE Tabela13 (Id INTEGER PRIMARY KEY, Temp DOUBLE);
INSERT INTO Tabela13 VALUES (1,50),(2,35),(3,20);
CREATE TABLE Tabela14 (Id INTEGER PRIMARY KEY, Temp DOUBLE, Fcor DOUBLE);
INSERT INTO Tabela14 VALUES (1,70,0.0004),(2,70,0.0004),(3,70,0.002);
CREATE TABLE Tabela15 (Id INTEGER PRIMARY KEY, Temp DOUBLE, Fcor DOUBLE);
INSERT INTO Tabela15 VALUES (1,50,0.0005),(2,40,0.0005),(3,30,0.002);
CREATE TABLE Tabela17 (Id INTEGER PRIMARY KEY, MocP0 DOUBLE);
INSERT INTO Tabela17 VALUES (1,0.015),(2,0.015),(3,0.02),(4,0.015),(5,0.015),(6,0.01),(7,0.01),(8,0.01),
 (9,0.015),(10,0.015),(11,0.015);
CREATE TABLE Tabela18 (Id INTEGER PRIMARY KEY, Pgn DOUBLE);
INSERT INTO Tabela18 VALUES (1,0.75),(2,0.5),(3,0.5);

-- Hot-water heating modes, listed per energy source; 0, 2 (central) and 6 (local) have own formulas.
CREATE TABLE NacinOgrevanjaTV (Id INTEGER PRIMARY KEY, Naziv VARCHAR(255) COLLATE NOCASE, idVirEnergije INTEGER);
INSERT INTO NacinOgrevanjaTV VALUES (0,'',0),(1,'Posredno, prek hranilnika',2),(2,'Centralna priprava',1),
 (3,'Posredno, prek hranilnika',1),(4,'Električni grelnik v hranilniku',4),(5,'Prek toplotne postaje',5),
 (6,'Lokalni grelnik',4),(7,'Prek hranilnika toplotne črpalke',4),
 (8,'Posredno, prek hranilnika',3);

-- 1 heating, 2 hot water, 3 both.
CREATE TABLE NacinDelovanja (Id INTEGER PRIMARY KEY, Naziv VARCHAR(255) COLLATE NOCASE);
INSERT INTO NacinDelovanja VALUES (0,''),(1,'Ogrevanje'),(2,'Priprava tople vode'),(3,'Ogrevanje in priprava tople vode');

CREATE TABLE VrstaSSE (Id INTEGER PRIMARY KEY, Naziv VARCHAR(255) COLLATE NOCASE, a1 DOUBLE, a2 DOUBLE, IAM DOUBLE);
INSERT INTO VrstaSSE VALUES (0,'',0,0,0),(1,'Ploščati sprejemnik',3.5,0.015,0.94),
 (2,'Vakuumski cevni sprejemnik',1.8,0.008,0.97),(3,'Nezastekljen sprejemnik',15,0,1);
CREATE TABLE VrstaOgrevanjaSSE (Id INTEGER PRIMARY KEY, Naziv VARCHAR(255) COLLATE NOCASE);
INSERT INTO VrstaOgrevanjaSSE VALUES (0,''),(1,'Priprava tople vode'),(2,'Ogrevanje in priprava tople vode'),
 (3,'Ogrevanje');

-- Heat pumps: kind (1 air/water, 2 brine/water, 3 gas, 4 absorption), build, operating mode.
CREATE TABLE VrstaTC (Id INTEGER PRIMARY KEY, Naziv VARCHAR(255) COLLATE NOCASE);
INSERT INTO VrstaTC VALUES (0,''),(1,'Zrak/voda'),(2,'Zemlja (slanica)/voda'),(3,'Plinska toplotna črpalka'),
 (4,'Absorpcijska toplotna črpalka');
CREATE TABLE IzdelavaTC (Id INTEGER PRIMARY KEY, Naziv VARCHAR(255) COLLATE NOCASE);
INSERT INTO IzdelavaTC VALUES (0,''),(1,'Kompaktna izvedba'),(2,'Deljena izvedba');
CREATE TABLE DelovanjeTC (Id INTEGER PRIMARY KEY, Naziv VARCHAR(255) COLLATE NOCASE);
INSERT INTO DelovanjeTC VALUES (0,''),(1,'Izklop v celoti'),(2,'Električni grelnik aktiven'),
 (3,'Toplotna črpalka z nižjo temperaturo'),(4,'Samostojno delovanje');
-- COP and heating power (kW) at source temperatures -7, 2, 7, -5, 0, 5, 10, 15, 20 degC.
CREATE TABLE TabelaTC (idVrstaTC INTEGER, tempIzstop DOUBLE, idIzdelavaTC INTEGER,
  COP7N DOUBLE, COP2 DOUBLE, COP7 DOUBLE, COP5N DOUBLE, COP0 DOUBLE, COP5 DOUBLE, COP10 DOUBLE, COP15 DOUBLE, COP20 DOUBLE,
  moc7N DOUBLE, moc2 DOUBLE, moc7 DOUBLE, moc5N DOUBLE, moc0 DOUBLE, moc5 DOUBLE, moc10 DOUBLE, moc15 DOUBLE, moc20 DOUBLE,
  PRIMARY KEY (idVrstaTC, tempIzstop, idIzdelavaTC));
WITH k(v, c, m) AS (VALUES (1,2.6,7.5),(2,4.2,10.5),(3,1.4,10),(4,1.3,10)), t(t, f) AS (VALUES (35,1.0),(50,0.75)),
 i(i, g) AS (VALUES (1,1.0),(2,0.96))
INSERT INTO TabelaTC SELECT v, t, i, round(c*f*g,2), round(c*1.3*f*g,2), round(c*1.55*f*g,2), round(c*1.05*f*g,2),
 round(c*1.2*f*g,2), round(c*1.45*f*g,2), round(c*1.7*f*g,2), round(c*1.9*f*g,2), round(c*2.1*f*g,2),
 round(m*f,1), round(m*1.2*f,1), round(m*1.33*f,1), round(m*1.05*f,1), round(m*1.15*f,1), round(m*1.28*f,1),
 round(m*1.4*f,1), round(m*1.5*f,1), round(m*1.6*f,1) FROM k, t, i;

-- District-heating substations: kind (primary temperature, DS) and insulation class (BDS1-4 by kind).
CREATE TABLE VrstaTP (Id INTEGER PRIMARY KEY, Naziv VARCHAR(255) COLLATE NOCASE, TempPrim DOUBLE, DS DOUBLE);
INSERT INTO VrstaTP VALUES (0,'',0,0),(1,'Vročevod 130/70',100,0.5),(2,'Vročevod 110/60',85,0.5),
 (3,'Toplovod 90/70',80,0.4),(4,'Nizkotemperaturni toplovod 70/40',55,0.3);
CREATE TABLE RazredTP (Id INTEGER PRIMARY KEY, Naziv VARCHAR(255) COLLATE NOCASE, BDS1 DOUBLE, BDS2 DOUBLE,
  BDS3 DOUBLE, BDS4 DOUBLE);
INSERT INTO RazredTP VALUES (0,'',0,0,0,0),(1,'Dobro izolirana postaja',1.2,1.1,1.0,0.9),
 (2,'Srednje izolirana postaja',2.4,2.2,2.0,1.8),(3,'Slabo izolirana postaja',4.0,3.6,3.2,2.8);

-- Distribution: kind (1 branch line) and where the pipes mainly run.
CREATE TABLE VrstaRS (Id INTEGER PRIMARY KEY, Naziv VARCHAR(255) COLLATE NOCASE);
INSERT INTO VrstaRS VALUES (0,''),(1,'Dvocevni sistem s slepo vejo'),(2,'Dvocevni sistem z dvižnimi vodi');
CREATE TABLE LegaRazvoda (Id INTEGER PRIMARY KEY, Naziv VARCHAR(255) COLLATE NOCASE);
INSERT INTO LegaRazvoda VALUES (0,''),(1,'V ogrevanem prostoru'),(2,'V neogrevanem prostoru');

-- Emitters. TipOgrevala 2 free surfaces (radiators), 3 panel heating, 4 rooms above 4 m;
-- idSistemVrsta = the heating system kind (VrstaOgrevalnegaSistema) they belong to, 99 high rooms.
CREATE TABLE VrstaOgrevalnegaSistema (Id INTEGER PRIMARY KEY, Naziv VARCHAR(255) COLLATE NOCASE);
INSERT INTO VrstaOgrevalnegaSistema VALUES (1,'Radiatorsko ogrevanje'),(2,'Ploskovno ogrevanje');
CREATE TABLE VrstaOgreval (Id INTEGER PRIMARY KEY, Naziv VARCHAR(255) COLLATE NOCASE, FaktorZ DOUBLE,
  TempVa DOUBLE, TempRa DOUBLE, TipOgrevala INTEGER, idSistemVrsta INTEGER);
INSERT INTO VrstaOgreval VALUES (0,'',1,0,0,0,0),
 (2,'Radiatorji 90/70',0.88,90,70,2,1),(4,'Radiatorji 70/55',0.93,70,55,2,1),(5,'Radiatorji 55/45',0.95,55,45,2,1),
 (6,'Konvektorji 55/45',0.93,55,45,2,1),(1,'Talno ogrevanje',1,35,28,3,2),(3,'Stensko ogrevanje',1,35,28,3,2),
 (16,'Stropno ogrevanje',1,35,28,3,2),(7,'Toplozračno ogrevanje',1,55,45,4,99),(11,'Sevalni paneli',1,70,55,4,99),
 (14,'Talno ogrevanje visokih prostorov',1,35,28,4,99);
CREATE TABLE VrstaRegulatorja (Id INTEGER PRIMARY KEY, Naziv VARCHAR(255) COLLATE NOCASE, Moc DOUBLE);
INSERT INTO VrstaRegulatorja VALUES (0,'',0),(1,'Elektronski regulator',1),(2,'Regulator s pogonom ventila',2.5);
CREATE TABLE VrstaVentilatorja (Id INTEGER PRIMARY KEY, Naziv VARCHAR(255) COLLATE NOCASE, Moc DOUBLE);
INSERT INTO VrstaVentilatorja VALUES (0,'',0),(1,'Brez ventilatorja',0),(2,'Ventilatorski konvektor',15);
CREATE TABLE RegulacijaTemperature (Id INTEGER PRIMARY KEY, Naziv VARCHAR(255) COLLATE NOCASE, Faktor DOUBLE,
  TipOgrevala INTEGER);
INSERT INTO RegulacijaTemperature VALUES (0,'',0,0),(1,'Centralna regulacija',0.88,2),
 (2,'Termostatski ventili, P-regulator 2 K',0.93,2),(3,'PI-regulator',0.97,2),(4,'Centralna regulacija',0.88,3),
 (5,'Regulacija po prostorih',0.95,3),(6,'Centralna regulacija',0.88,4),(7,'Regulacija po prostorih',0.95,4);
CREATE TABLE NacinVgradnje (Id INTEGER PRIMARY KEY, Naziv VARCHAR(255) COLLATE NOCASE, FaktorZ DOUBLE,
  FaktorN DOUBLE, TipOgrevala INTEGER);
INSERT INTO NacinVgradnje VALUES (0,'',0,0,0),(1,'Na notranji steni',0.87,0.95,2),(2,'Na zunanji steni',0.95,0.95,2),
 (3,'Mokri sistem',1,0.93,3),(4,'Suhi sistem',1,0.96,3);
CREATE TABLE SistemTip (Id INTEGER PRIMARY KEY, Naziv VARCHAR(255) COLLATE NOCASE, FaktorZ DOUBLE, FaktorN DOUBLE);
INSERT INTO SistemTip VALUES (0,'',0,0),(1,'Hidravlično uravnotežen sistem',0.97,0.95),
 (2,'Hidravlično neuravnotežen sistem',0.93,0.9);

-- Own systems and photovoltaics.
CREATE TABLE VrstaSistema (Id INTEGER PRIMARY KEY, Naziv VARCHAR(255) COLLATE NOCASE);
INSERT INTO VrstaSistema VALUES (0,''),(1,'Ogrevanje'),(2,'Priprava tople vode'),(3,'Drugo');
CREATE TABLE OveTipCelic (Id INTEGER PRIMARY KEY, Naziv VARCHAR(255) COLLATE NOCASE, Rs DOUBLE);
INSERT INTO OveTipCelic VALUES (0,'',0),(1,'Monokristalne celice',0.15),(2,'Polikristalne celice',0.13),
 (3,'Tankoslojne celice',0.06);
CREATE TABLE OveNacinVgradnje (Id INTEGER PRIMARY KEY, Naziv VARCHAR(255) COLLATE NOCASE, Rp DOUBLE);
INSERT INTO OveNacinVgradnje VALUES (0,'',0),(1,'Dobro prezračevani moduli',0.8),(2,'Zmerno prezračevani moduli',0.75),
 (3,'Neprezračevani moduli',0.7);

-- Cooling. Systems 1 direct, 2-3 air, 4-6 water; devices 1-2 belong to system 1, 3-4 to the
-- others; control types by device. EER, fEER, Fcemaux, fAux, tpPrim/tpSek (kPa): reference values.
CREATE TABLE HlaVirEnergije (Id INTEGER PRIMARY KEY, Naziv VARCHAR(255) COLLATE NOCASE);
INSERT INTO HlaVirEnergije VALUES (1,'Električna energija'),(2,'Zemeljski plin'),(3,'Daljinska toplota');
CREATE TABLE HlaHladilniSistem (Id INTEGER PRIMARY KEY, Naziv VARCHAR(255) COLLATE NOCASE);
INSERT INTO HlaHladilniSistem VALUES (1,'Neposredni sistem (split, multi-split, VRF)'),
 (2,'Zračni sistem s konstantnim pretokom zraka'),(3,'Zračni sistem s spremenljivim pretokom zraka'),
 (4,'Vodni sistem z ventilatorskimi konvektorji'),(5,'Vodni sistem s hladilnimi stropi'),(6,'Kombinirani sistem zrak-voda');
CREATE TABLE HlaVrstaNaprave (Id INTEGER PRIMARY KEY, Naziv VARCHAR(255) COLLATE NOCASE, EER DOUBLE);
INSERT INTO HlaVrstaNaprave VALUES (1,'Split ali multi-split naprava',3.0),(2,'Naprava VRF',3.4),
 (3,'Hladilni agregat za hladilno vodo',3.0),(4,'Kompaktna hladilna naprava',2.7);
CREATE TABLE HlaVrstaRegulacije (Id INTEGER PRIMARY KEY, Naziv VARCHAR(255) COLLATE NOCASE, idHlaVrstaNaprave INTEGER,
  fEER DOUBLE);
INSERT INTO HlaVrstaRegulacije VALUES (1,'Vklop/izklop',1,0.9),(2,'Inverterska regulacija',1,1.15),
 (3,'Vklop/izklop',2,0.9),(4,'Inverterska regulacija',2,1.15),(5,'Vklop/izklop',3,0.9),
 (6,'Stopenjska regulacija',3,1.0),(7,'Obvod vročih plinov',3,0.8),(8,'Frekvenčna regulacija',3,1.15),
 (9,'Regulacija z drsnikom',3,1.0),(10,'Regulacija z vodilnimi lopaticami',3,1.05),
 (11,'Vklop/izklop',4,0.9),(12,'Stopenjska regulacija',4,1.0),(13,'Regulacija z drsnikom',4,1.0);
CREATE TABLE HlaVrstaPrenosnika (Id INTEGER PRIMARY KEY, Naziv VARCHAR(255) COLLATE NOCASE, Fcemaux DOUBLE);
INSERT INTO HlaVrstaPrenosnika VALUES (1,'Stenska notranja enota',0.03),(2,'Stropna kasetna enota',0.035),
 (3,'Kanalska notranja enota',0.05),(4,'Vpihovalni elementi zračnega sistema',0),
 (5,'Ventilatorski konvektorji',0.04),(6,'Hladilni stropi',0);
CREATE TABLE HlaVrstaKompresorja (Id INTEGER PRIMARY KEY, Naziv VARCHAR(255) COLLATE NOCASE, fEER DOUBLE);
INSERT INTO HlaVrstaKompresorja VALUES (1,'Batni kompresor',0.9),(2,'Spiralni kompresor',1.0),
 (3,'Vijačni kompresor',1.05),(4,'Turbokompresor',1.15);
CREATE TABLE HlaHladivo (Id INTEGER PRIMARY KEY, Naziv VARCHAR(255) COLLATE NOCASE, fEER DOUBLE);
INSERT INTO HlaHladivo VALUES (1,'R134a',1.0),(2,'R407C',0.95),(3,'R410A',1.0),(4,'R717 (amonijak)',1.1);
CREATE TABLE HlaKond (Id INTEGER PRIMARY KEY, Naziv VARCHAR(255) COLLATE NOCASE, fEER DOUBLE, fAux DOUBLE);
INSERT INTO HlaKond VALUES (1,'Zračno hlajen kondenzator',1.0,0),
 (2,'Vodno hlajen kondenzator s hladilnim stolpom',1.3,0.02),(3,'Vodno hlajen kondenzator s podtalnico',1.45,0.01);
CREATE TABLE HlaPretok (Id INTEGER PRIMARY KEY, Naziv VARCHAR(255) COLLATE NOCASE);
INSERT INTO HlaPretok VALUES (1,'Konstanten pretok'),(2,'Spremenljiv pretok');
CREATE TABLE HlaTlacniPadec (Id INTEGER PRIMARY KEY, Naziv VARCHAR(255) COLLATE NOCASE, tpPrim DOUBLE, tpSek DOUBLE);
INSERT INTO HlaTlacniPadec VALUES (1,'veliki',50,80),(2,'zmerni',35,50),(3,'majhni',20,30);

-- Wizard types. Bands: 1-99 hot water, 101-199 heating, 201-299 heating and hot water,
-- 301-399 cooling. GenCodes: ';'-separated entries "code,column=value,..." (0 system, 1 generator,
-- 9 solar generator, 2 distribution, 3 storage, 4 emitters). FilterV1/V2 list the energy sources,
-- FilterG1/G2 the generator kinds of the first and second generator (for cooling FilterV1 lists
-- the cooling systems). Pictures: "." + PotSlika, and <name>_oznake for the analysis.
CREATE TABLE TipTV (
  idTipTV INTEGER PRIMARY KEY, Naziv VARCHAR(255) COLLATE NOCASE, GenCodes MEMO COLLATE NOCASE,
  PotSlika VARCHAR(255) COLLATE NOCASE, ZapSt INTEGER, FilterV1 VARCHAR(255) COLLATE NOCASE,
  FilterV2 VARCHAR(255) COLLATE NOCASE, FilterG1 VARCHAR(255) COLLATE NOCASE, FilterG2 VARCHAR(255) COLLATE NOCASE);
INSERT INTO TipTV VALUES
 (1,'Kotel s hranilnikom tople vode',
  '0,StGen=1,StHra=1,TempTV=55,TempHV=10;1,idVirEnergije=1,idVrstaGTV=2,idNacinOgrevanja=3,prioriteta="1";2;3',
  '/slike/TV/1.png',1,'1,2,4','1,2,4','1,2,3,6,18','1,2,3,6,18'),
 (2,'Toplotna črpalka s hranilnikom tople vode',
  '0,StGen=1,StHra=1,TempTV=55,TempHV=10;1,idVirEnergije=4,idVrstaGTV=15,prioriteta="1";2;3',
  '/slike/TV/2.png',2,'4','4','15','18'),
 (101,'Kotel na kurilno olje',
  '0,StGen=1,StHra=0,idVrsta=1,Vezava=1;1,idVirEnergije=2,idVrstaGT=2,idNamestitev=1,idVrstaRK=2,idNacinDelovanja=1,Prioriteta="1";2,idNacinDelovanja=1,idVrstaRS=2,idLegaRazvoda=1;4',
  '/slike/TV/101.png',1,'1,2','1,2','1,2,3,4,5,6','1,2,3,4,5,6'),
 (102,'Plinski kondenzacijski kotel s talnim ogrevanjem',
  '0,StGen=1,StHra=0,idVrsta=2,Vezava=1;1,idVirEnergije=1,idVrstaGT=6,idNamestitev=1,idVrstaRK=2,idNacinDelovanja=1,Prioriteta="1";2,idNacinDelovanja=1,idVrstaRS=2,idLegaRazvoda=1;4',
  '/slike/TV/102.png',2,'1','1','4,5,6','4,5,6'),
 (201,'Plinski kondenzacijski kotel za ogrevanje in toplo vodo',
  '0,StGen=1,StHra=1,idVrsta=1,Vezava=1,TempTV=55,TempHV=10;1,idVirEnergije=1,idVrstaGT=6,idNamestitev=1,idVrstaRK=2,idNacinDelovanja=3,idNacinOgrevanja=3,Prioriteta="1";2,idNacinDelovanja=1,idVrstaRS=2,idLegaRazvoda=1;2,idNacinDelovanja=2,idVrstaRS=1,idLegaRazvoda=1;3,idNamestitev=1,idNacinDelovanja=2;4',
  '/slike/TV/201.png',1,'1','1,4','6','13,18'),
 (301,'Split sistem',
  '0,idHladilniSistem=1,idVirEnergije=1,idVrstaNaprave=1,idVrstaRegulacije=2,idVrstaPrenosnika=1,CasDelovanja=10',
  '/slike/TV/301.png',1,'1','','',''),
 (302,'Hladilni agregat z ventilatorskimi konvektorji',
  '0,idHladilniSistem=4,idVirEnergije=1,idVrstaNaprave=3,idVrstaKomp=2,idHladivo=3,idHlaKond=1,idVrstaRegulacije=8,idPretok=1,idVrstaPrenosnika=5,CasDelovanja=10',
  '/slike/TV/302.png',2,'4,5,6','','','');
-- The wizards look up the name of each id they set in the table named after it (idNamestitev in
-- Namestitev; for cooling "Hla" and the rest, idHlaKond in HlaHlaKond).
CREATE VIEW Namestitev AS SELECT Id, Naziv FROM NamestitevGT;
CREATE VIEW VrstaRK AS SELECT Id, Naziv FROM Tabela12;
CREATE VIEW NacinOgrevanja AS SELECT Id, Naziv FROM NacinOgrevanjaTV;
CREATE VIEW HlaVrstaKomp AS SELECT Id, Naziv FROM HlaVrstaKompresorja;
CREATE VIEW HlaHlaKond AS SELECT Id, Naziv FROM HlaKond;
CREATE TABLE SistemSlike (Kljuc VARCHAR(255) COLLATE NOCASE PRIMARY KEY, PotSlika VARCHAR(255) COLLATE NOCASE);

-- Energy carriers, numbered as MEI.eEnergenti (the statement takes its factors from here too):
-- filter 1 carriers, 2 cogeneration, 3 both.
CREATE TABLE Energenti (
  Id INTEGER PRIMARY KEY, Energent VARCHAR(255) COLLATE NOCASE, Enota VARCHAR(50) COLLATE NOCASE, Kurilnost DOUBLE,
  KurilnostEnota VARCHAR(50) COLLATE NOCASE, FaktorPrimarna DOUBLE, FaktorCO2 DOUBLE, OVE DOUBLE,
  KurilnostInput BIT, OVEInput BIT, NazivInput BIT, filter INTEGER);
INSERT INTO Energenti VALUES (1,'Zemeljski plin','Sm³',9.5,'kWh/Sm³',1.1,0.2,0,0,0,0,3),
 (2,'Utekočinjeni naftni plin','m³',25.9,'kWh/m³',1.1,0.23,0,0,0,0,1),(3,'Utekočinjeni naftni plin','kg',12.8,'kWh/kg',1.1,0.23,0,0,0,0,1),
 (4,'Kurilno olje','l',10,'kWh/l',1.1,0.265,0,0,0,0,1),(5,'Premog','kg',7,'kWh/kg',1.1,0.34,0,0,0,0,1),
 (6,'Daljinska toplota','kWh',1,'kWh/kWh',1.2,0.33,0,0,1,0,1),(7,'Daljinska toplota iz soproizvodnje','kWh',1,'kWh/kWh',1,0.33,0,0,1,0,1),
 (8,'Daljinska toplota iz obnovljivih virov','kWh',1,'kWh/kWh',0.1,0,100,0,0,0,1),(9,'Lesna biomasa','kg',4.9,'kWh/kg',0.1,0,100,0,0,0,1),
 (10,'Električna energija','kWh',1,'kWh/kWh',2.5,0.53,0,0,0,0,3),(11,'Sončna energija (SSE)','kWh',1,'kWh/kWh',0,0,100,0,0,0,1),
 (12,'Fotovoltaika','kWh',1,'kWh/kWh',0,0,100,0,0,0,1),(13,'Drug energent','',0,'',1,0,0,1,1,1,3);

-- Lighting value pickers (Tip: pSvetilk W/m2, tDan/tNoc h/a, Fd, Fo).
CREATE TABLE VrednostiSistemov (
  idVrednost INTEGER PRIMARY KEY AUTOINCREMENT, Tip VARCHAR(255) COLLATE NOCASE, Oznaka VARCHAR(255) COLLATE NOCASE,
  Vrednost DOUBLE);
INSERT INTO VrednostiSistemov (Tip, Oznaka, Vrednost) VALUES ('pSvetilk','Varčne sijalke',8),
 ('pSvetilk','Fluorescenčne sijalke',12),('pSvetilk','Žarnice',20),('tDan','Stanovanjske stavbe',1820),
 ('tDan','Pisarne',2250),('tNoc','Stanovanjske stavbe',1680),('tNoc','Pisarne',250),('Fd','Brez regulacije',1),
 ('Fd','Ročna regulacija',0.9),('Fd','Samodejna regulacija glede na dnevno svetlobo',0.8),
 ('Fo','Ročno vklapljanje',1),('Fo','Senzor prisotnosti',0.9);

------------------------------------------------------------------------ template project
-- Project 1 (the sDorvino setting): its constructions are the templates offered when a stored
-- construction is reused.
-- Its text columns hold '' as the program's own saves leave them (cProjekt reads them as strings).
INSERT INTO Projekt (idProjekt, Stavba, Investitor, Ulica, Kraj, Parcela, Etaza, StCon, Datum, idKatastrskaObcina,
 idPodnebje, LokacijaX, LokacijaY, Pravilnik, unid, pravilnik2014, Projektant, Podjetje, StElaborata, Izdelovalec,
 Status, IzdEI, IzdOdgEI, IzdOdgStEI, IzdeEI, IzdeStEI) VALUES
 (1,'Predloge konstrukcij','','','Ljubljana','','',100,'2014-01-01 00:00:00',0,2,462000,101000,1,
  '5b0e6f64-2c1a-4b8e-9d3f-7a1c0e2b4d61',0,'','','','','za PGD','','','','','');
INSERT INTO Konstrukcija (idKonstrukcija, idProjekt, idCona, idPovezanaCona, Naziv, Opis, Prezracevana, Povrsina,
 Temp, Vlaznost, Smer, idTipKonstrukcije, Status, Ucalc, AnalizaOK, b, idNacinGradnje, Difuzija, idTP) VALUES
 (1,1,0,-1,'Opečna stena z EPS 15 cm','Malta 1,5 cm, opečni blok 29 cm, EPS 15 cm, zaključni sloj 0,5 cm',0,1,20,65,
  'J',1,1,0.209,1,1,2,'',0),
 (2,1,0,-1,'Ravna streha z mineralno volno 25 cm','AB plošča 20 cm, mineralna volna 2 x 12,5 cm',0,1,20,65,'',3,1,
  0.136,1,1,3,'',0);
UPDATE Konstrukcija SET Temp01=20, Temp02=20, Temp03=20, Temp04=20, Temp05=20, Temp06=20, Temp07=20, Temp08=20,
 Temp09=20, Temp10=20, Temp11=20, Temp12=20, Vlaznost01=65, Vlaznost02=65, Vlaznost03=65, Vlaznost04=65, Vlaznost05=65,
 Vlaznost06=65, Vlaznost07=65, Vlaznost08=65, Vlaznost09=65, Vlaznost10=65, Vlaznost11=65, Vlaznost12=65;
INSERT INTO KonstrukcijaTla (idKonstrukcijaTla, idProjekt, idCona, Naziv, Opis, Povrsina, Status, idTipKonstrukcije,
 Obseg, DebelinaZidu, PrevodnostTal, GlobinaIzolacije, DebelinaIzolacije, PrevodnostIzolacije, GlobinaKleti, TempMedij,
 Ucalc, b, idLinkKonstrukcija, AnalizaOK) VALUES
 (1,1,0,'Tla na terenu z EPS 12 cm','AB plošča 15 cm, EPS 12 cm, estrih 6 cm',100,1,17,40,30,2,0,0,0.04,0,0,0.25,1,0,1);
INSERT INTO Sloj (idKonstrukcija, idMode, idMaterial, idSkupinaMat, Debelina, Pozicija, AnalT, AnalP, qb) VALUES
 (1,0,2,1,1.5,1,0,0,0),(1,0,4,2,29,2,0,0,0),(1,0,12,11,15,3,0,0,0),(1,0,3,1,0.5,4,0,0,0),
 (2,0,1,1,20,1,0,0,0),(2,0,21,12,25,2,0,0,0),
 (1,1,113,113,6,1,0,0,0),(1,1,12,11,12,2,0,0,0),(1,1,1,1,15,3,0,0,0);

COMMIT;
