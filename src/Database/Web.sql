-- Base du site web de la clinique (réservation en ligne), MariaDB / MySQL.
-- Rechargée à chaque démarrage par scripts/services.sh : tout est IF NOT EXISTS.

-- Demandes de RDV faites sur le site (lues et supprimées par FrmWebRDV)
CREATE TABLE IF NOT EXISTS rdvweb (
  id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  id_clinic INT NOT NULL,
  patient VARCHAR(150) NOT NULL,
  adr VARCHAR(250) NOT NULL DEFAULT '',
  tel VARCHAR(50) NOT NULL,
  ddn DATE NOT NULL,
  date_rdv DATE NOT NULL,
  heure_rdv VARCHAR(5) NOT NULL DEFAULT '',
  motif VARCHAR(250) NOT NULL DEFAULT '',
  KEY (id_clinic)
);

-- Cliniques (code clinique = Config.cfg23)
CREATE TABLE IF NOT EXISTS clinic (
  id_clinic INT NOT NULL PRIMARY KEY,
  nom VARCHAR(150) NOT NULL DEFAULT ''
);

-- Comptes des praticiens : code application à 6 chiffres et type d'accès (Profils.type)
CREATE TABLE IF NOT EXISTS medecin (
  code_app INT NOT NULL PRIMARY KEY,
  id_clinic INT NOT NULL,
  nom VARCHAR(150) NOT NULL,
  type_acces INT NOT NULL DEFAULT 0,
  UNIQUE KEY (id_clinic, nom)
);

-- RDV des praticiens (WebSend, une ligne par Planning.num ; FrmAddRDV.BKG1 écrit sans num_rdv)
CREATE TABLE IF NOT EXISTS RDV (
  id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  num_clinic VARCHAR(20) NOT NULL,
  num_med VARCHAR(20) NOT NULL,
  num_rdv INT NULL,
  type_med INT NULL,
  dater DATE,
  heurer TIME,
  patient VARCHAR(150),
  tel VARCHAR(250),
  rdv VARCHAR(250),
  state VARCHAR(10),
  UNIQUE KEY (num_clinic, num_rdv),
  KEY (num_clinic, num_med)
);

-- Caisse du jour : total versé par praticien et par agent
CREATE TABLE IF NOT EXISTS caisse (
  id_clinic INT NOT NULL,
  date_caisse DATE NOT NULL,
  med VARCHAR(250) NOT NULL,
  agent VARCHAR(250) NOT NULL,
  total DECIMAL(18,2) NOT NULL DEFAULT 0,
  KEY (id_clinic, date_caisse)
);
