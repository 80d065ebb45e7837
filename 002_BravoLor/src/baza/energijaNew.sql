-- The program's database (SQLite dialect): schema and reference rows.
CREATE TABLE Verzija(DBversion TEXT, ImportVersion TEXT);
INSERT INTO Verzija VALUES('2.0.0.0','2.0.0.0');
