-- A small database for OracleData (schema fdr): users, provinces and states, and regions.
CREATE TABLE TDGUser (UserID TEXT, UserPassword TEXT);
INSERT INTO TDGUser VALUES ('inspector', 'tdg2004');
CREATE TABLE ProvinceState (Code TEXT, Name TEXT);
INSERT INTO ProvinceState VALUES ('ON', 'Ontario');
INSERT INTO ProvinceState VALUES ('QC', 'Quebec');
INSERT INTO ProvinceState VALUES ('NY', 'New York');
CREATE TABLE TCRegion (Code TEXT, Name TEXT);
INSERT INTO TCRegion VALUES ('ATL', 'Atlantic');
INSERT INTO TCRegion VALUES ('PNR', 'Prairie and Northern');
