-- TELRIRIA database. Column order matters: the program reads many rows by position.
-- The server runs with a non-strict sql_mode (empty strings go into numeric columns).
-- Amounts are text: the program writes them in the French culture ("12,5").

CREATE TABLE ADMINISTRATEUR (
  globaladmin_id INT NOT NULL PRIMARY KEY,
  login VARCHAR(64) NOT NULL DEFAULT '',
  pass VARCHAR(64) NOT NULL DEFAULT '',
  nom VARCHAR(128) NOT NULL DEFAULT '',
  prenom VARCHAR(128) NOT NULL DEFAULT '',
  organisation VARCHAR(255) NOT NULL DEFAULT '',
  adresse VARCHAR(255) NOT NULL DEFAULT '',
  zip VARCHAR(16) NOT NULL DEFAULT '',
  ville VARCHAR(128) NOT NULL DEFAULT '',
  email VARCHAR(255) NOT NULL DEFAULT '',
  tel VARCHAR(32) NOT NULL DEFAULT ''
);

CREATE TABLE Version (
  version VARCHAR(32) NOT NULL,
  globaladmin_id INT NOT NULL
);

CREATE TABLE Start_Price (
  globaladmin_id INT NOT NULL PRIMARY KEY,
  prix_base VARCHAR(32) NOT NULL DEFAULT ''
);

CREATE TABLE Client_login (
  globaladmin_id INT NOT NULL,
  corsur_id INT NOT NULL PRIMARY KEY,
  login VARCHAR(64) NOT NULL DEFAULT '',
  password VARCHAR(64) NOT NULL DEFAULT '',
  compagny VARCHAR(255) NOT NULL DEFAULT '',
  ville VARCHAR(128) NOT NULL DEFAULT '',
  zip VARCHAR(16) NOT NULL DEFAULT '',
  adress VARCHAR(255) NOT NULL DEFAULT '',
  contact VARCHAR(255) NOT NULL DEFAULT '',
  tel VARCHAR(32) NOT NULL DEFAULT '',
  email VARCHAR(255) NOT NULL DEFAULT '',
  max INT NOT NULL DEFAULT 0,
  rest INT NOT NULL DEFAULT 0,
  one_shot VARCHAR(3) NOT NULL DEFAULT '',
  validation VARCHAR(3) NOT NULL DEFAULT '',
  modif_request VARCHAR(3) NOT NULL DEFAULT ''
);

CREATE TABLE Client_Price (
  globaladmin_id INT NOT NULL,
  corsur_id INT NOT NULL,
  compagny VARCHAR(255) NOT NULL DEFAULT '',
  price VARCHAR(32) NOT NULL DEFAULT '',
  change_date DATE NOT NULL
);

CREATE TABLE Client_Jet (
  globaladmin_id INT NOT NULL,
  corsur_id INT NOT NULL,
  facture_id INT NOT NULL,
  compagny VARCHAR(255) NOT NULL DEFAULT '',
  jeton INT NOT NULL DEFAULT 0,
  request_date DATE NOT NULL
);

CREATE TABLE Facture_Admin (
  globaladmin_id INT NOT NULL,
  corsur_id INT NOT NULL,
  facture_id INT NOT NULL,
  compagny VARCHAR(255) NOT NULL DEFAULT '',
  total_price VARCHAR(32) NOT NULL DEFAULT '',
  paiement VARCHAR(3) NOT NULL DEFAULT '',
  date_paiement DATE NULL,
  generation_date DATE NOT NULL
);

CREATE TABLE Client_InvoiceDay (
  globaladmin_id INT NOT NULL,
  corsur_id INT NOT NULL,
  compagny VARCHAR(255) NOT NULL DEFAULT '',
  invoice_day INT NOT NULL DEFAULT 30
);

CREATE TABLE Students_Datas (
  corsur_id INT NOT NULL,
  student_id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  fname VARCHAR(128) NOT NULL DEFAULT '',
  lname VARCHAR(128) NOT NULL DEFAULT '',
  birth_date VARCHAR(10) NOT NULL DEFAULT '',
  stdnt_login VARCHAR(64) NOT NULL DEFAULT '',
  stdnt_password VARCHAR(64) NOT NULL DEFAULT ''
);

CREATE TABLE Stdnts_progress (
  corsur_id INT NOT NULL,
  student_id INT NOT NULL,
  module VARCHAR(64) NOT NULL DEFAULT '',
  progression INT NOT NULL DEFAULT 0,
  score INT NOT NULL DEFAULT 0,
  score_date DATE NOT NULL
);

CREATE TABLE Stdnts_SentLogin (
  corsur_id INT NOT NULL,
  student_id INT NOT NULL,
  sent VARCHAR(255) NOT NULL DEFAULT ''
);

CREATE TABLE Stdnts_videotime (
  corsur_id INT NOT NULL,
  student_id INT NOT NULL,
  start_date VARCHAR(10) NOT NULL DEFAULT ''
);
