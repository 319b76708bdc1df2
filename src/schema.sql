-- Base tables of a new database. The start (splashScreen.Passe_Datenbank_an) adds the later
-- columns and tables. Booleans are stored as the text 'True' / 'False'.
CREATE TABLE `Container` (
	`ID`	INTEGER PRIMARY KEY AUTOINCREMENT,
	`FremdID`	INTEGER ( 11 ),
	`Referenz`	VARCHAR ( 50 ),
	`Reeder`	VARCHAR ( 10 ),
	`ContainerID`	VARCHAR ( 11 ),
	`ContainerTyp`	VARCHAR ( 10 ),
	`PlatzVon`	VARCHAR ( 50 ),
	`PlatzNach`	VARCHAR ( 50 ),
	`Wiegen`	BOOLEAN,
	`GewichtSoll`	DOUBLE ( 10 , 1 ),
	`GewichtIst`	DOUBLE ( 10 , 1 ),
	`Erledigt`	BOOLEAN DEFAULT 'False',
	`DatumErledigt`	DATETIME
);
CREATE TABLE `Bestand` (
	`Reeder`	VARCHAR ( 10 ),
	`ContainerID`	VARCHAR ( 11 ),
	`Gefahrgut`	BOOLEAN
);
CREATE TABLE `Uebertragungen` (
	`ID`	INTEGER PRIMARY KEY AUTOINCREMENT,
	`ParentID`	INTEGER,
	`Dateiname`	TEXT,
	`Dateiinhalt`	TEXT,
	`Uebertragen`	BOOLEAN DEFAULT 'False',
	`Uebertragen_Am`	DATETIME
);
CREATE TABLE `Userliste` (
	`ID`	INTEGER PRIMARY KEY AUTOINCREMENT,
	`Code`	VARCHAR ( 50 ),
	`Name`	VARCHAR ( 100 ),
	`Admin`	BOOLEAN DEFAULT 'False'
);
INSERT INTO `Userliste` (`Code`, `Name`, `Admin`) VALUES ('1000', 'Administrator', 'True');
