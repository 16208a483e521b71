-- Schema of the films database (DataMoviesDB.mdb and TemplateDataMoviesDB.mdb, made empty by the build).
-- The check-box columns default to 0 (unchecked). Text compares without case, as Jet compares it; dates are stored in one text form by the OleDb stand-in.
CREATE TABLE Monnaie (
  Seq INT, COL_TYPE TEXT COLLATE NOCASE, Pays TEXT COLLATE NOCASE, Devises TEXT COLLATE NOCASE,
  [Valeur estimée] TEXT COLLATE NOCASE, Matière TEXT COLLATE NOCASE, Epoque TEXT COLLATE NOCASE,
  Notes TEXT COLLATE NOCASE, Avers BLOB, NbTirage TEXT COLLATE NOCASE, Qtite INT,
  Diametre TEXT COLLATE NOCASE, Poid TEXT COLLATE NOCASE, [Position] INT, Possession INT DEFAULT 0,
  Categorie TEXT COLLATE NOCASE, DateAcquisition DATETIME, Particularite TEXT COLLATE NOCASE,
  Etat TEXT COLLATE NOCASE, Percee INT DEFAULT 0, Graveur TEXT COLLATE NOCASE, Perso TEXT COLLATE NOCASE,
  Classeur TEXT COLLATE NOCASE, CommPerso TEXT COLLATE NOCASE, Aacheter INT DEFAULT 0, Prété INT DEFAULT 0,
  PrétéLe DATETIME, Année TEXT COLLATE NOCASE, Chemin TEXT COLLATE NOCASE, Perso5 TEXT COLLATE NOCASE,
  Page TEXT COLLATE NOCASE, Rangee TEXT COLLATE NOCASE, Num1 INT DEFAULT 0);
CREATE TABLE Pays (Pays TEXT COLLATE NOCASE);
CREATE TABLE Devises (Devises TEXT COLLATE NOCASE);
CREATE TABLE Matière (Matière TEXT COLLATE NOCASE);
CREATE TABLE Couleur (Couleur TEXT COLLATE NOCASE);
CREATE TABLE Categorie (Categorie TEXT COLLATE NOCASE);
CREATE TABLE Etat (Etat TEXT COLLATE NOCASE);
CREATE TABLE [Date] ([Date] TEXT COLLATE NOCASE);
CREATE TABLE Sequence (Seq INT, COL_TYPE TEXT COLLATE NOCASE, Commentaire TEXT COLLATE NOCASE);
