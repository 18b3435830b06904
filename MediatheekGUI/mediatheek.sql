-- Mediatheek database: the schema that the SQL in MediatheekDataAcces reads and writes, with
-- starting rows only for what no screen can add. Made with: sqlite3 mediatheek.db < mediatheek.sql
CREATE TABLE tblUser (UserID INTEGER PRIMARY KEY, UserName TEXT, UserPassword TEXT);
CREATE TABLE tblGenre (GenreID INTEGER PRIMARY KEY, GenreNaam TEXT);
CREATE TABLE tblGemeente (Gemeente TEXT, Postcode TEXT);
CREATE TABLE tblGroep (GroepID INTEGER PRIMARY KEY, GroepNaam TEXT, AantalLeden INTEGER);
CREATE TABLE tblLied (LiedID INTEGER PRIMARY KEY, LiedNaam TEXT, LiedDuur TEXT);
CREATE TABLE tblLocatie (LocatieID INTEGER PRIMARY KEY, LocRek INTEGER, LocVak INTEGER, LocSchap INTEGER,
    LocSoort TEXT, MaxAantal INTEGER);
CREATE TABLE tblAlbum (AlbumID INTEGER PRIMARY KEY, AlbumNaam TEXT, ProductieJaar INTEGER, ProductieHuis TEXT,
    AantalLiedjes INTEGER, GenreID INTEGER, LocatieID INTEGER, Foto TEXT);
CREATE TABLE tblUitvoering (UitvoeringID INTEGER PRIMARY KEY, GroepID INTEGER, LiedID INTEGER, GenreID INTEGER,
    AlbumID INTEGER);
CREATE TABLE tblOntlener (OntlenerID INTEGER PRIMARY KEY, Voornaam TEXT, Achternaam TEXT, StraatEnNr TEXT,
    Postcode TEXT, Gemeente TEXT, Geboortedatum TEXT, Telefoon TEXT, Email TEXT);
CREATE TABLE tblAlbum_Ontlener (OntleningID INTEGER PRIMARY KEY, AlbumID INTEGER, OntlenerID INTEGER,
    DatumIn DATETIME, DatumUit DATETIME, InBezit TEXT);

INSERT INTO tblUser VALUES (1, 'beheerder', 'Mediatheek1');

INSERT INTO tblGenre VALUES (1, 'Pop');
INSERT INTO tblGenre VALUES (2, 'Rock');
INSERT INTO tblGenre VALUES (3, 'Jazz');
INSERT INTO tblGenre VALUES (4, 'Klassiek');
INSERT INTO tblGenre VALUES (5, 'Blues');
INSERT INTO tblGenre VALUES (6, 'Folk');

INSERT INTO tblGemeente VALUES ('Antwerpen', '2000');
INSERT INTO tblGemeente VALUES ('Brugge', '8000');
INSERT INTO tblGemeente VALUES ('Gent', '9000');
INSERT INTO tblGemeente VALUES ('Hasselt', '3500');
INSERT INTO tblGemeente VALUES ('Leuven', '3000');
INSERT INTO tblGemeente VALUES ('Mechelen', '2800');
