-- Base temporaire de Valreren (agftemp.mdb) : modèles recopiés dans la base d'un nouvel
-- utilisateur par OutilsUtilisateur.InitialiserDonnéesUtilisateur (colonne par colonne, par nom :
-- chaque colonne d'une table agu* existe dans la table agf* correspondante), et les astuces
-- « Le saviez-vous ? » (agflsv).
-- Construite par la cible CreerBases de ValrerenSkin1.vbproj : sqlite3 agftemp.mdb < agftemp.sql
-- Types Jet (voir data_conventions.md) ; mêmes clés que les tables agf* de valreren.sql.
BEGIN TRANSACTION;

-- Plans comptables (vers agfplc) : aguplc = Valreren/2035 (plan 1), agup57 = PC 1957 (plan 2),
-- agup82 = PC 1982 (plan 3). Les comptes par défaut de InitialiserComptesUtilisateur y figurent.
CREATE TABLE aguplc (
  CODE    TEXT(6) COLLATE NOCASE NOT NULL PRIMARY KEY,
  LIBELLE TEXT(50) COLLATE NOCASE,
  TYP     TEXT(3) COLLATE NOCASE,       -- 'DEP' / 'REC' ; 'TIE' : compte des tiers payants
  RUB     TEXT(2) COLLATE NOCASE,       -- rubrique 2035 (agfrub)
  PATRIM  YESNO DEFAULT 0,              -- compte patrimonial
  SOLDINI DOUBLE DEFAULT 0,             -- solde d'ouverture
  MONTANT DOUBLE DEFAULT 0,             -- zone de calcul
  PCT     DOUBLE DEFAULT 0,             -- pourcentage professionnel par défaut
  MONNAIE TEXT(1) COLLATE NOCASE DEFAULT '2'
);
CREATE TABLE agup57 (
  CODE    TEXT(6) COLLATE NOCASE NOT NULL PRIMARY KEY,
  LIBELLE TEXT(50) COLLATE NOCASE,
  TYP     TEXT(3) COLLATE NOCASE,
  RUB     TEXT(2) COLLATE NOCASE,
  PATRIM  YESNO DEFAULT 0,
  SOLDINI DOUBLE DEFAULT 0,
  MONTANT DOUBLE DEFAULT 0,
  PCT     DOUBLE DEFAULT 0,
  MONNAIE TEXT(1) COLLATE NOCASE DEFAULT '2'
);
CREATE TABLE agup82 (
  CODE    TEXT(6) COLLATE NOCASE NOT NULL PRIMARY KEY,
  LIBELLE TEXT(50) COLLATE NOCASE,
  TYP     TEXT(3) COLLATE NOCASE,
  RUB     TEXT(2) COLLATE NOCASE,
  PATRIM  YESNO DEFAULT 0,
  SOLDINI DOUBLE DEFAULT 0,
  MONTANT DOUBLE DEFAULT 0,
  PCT     DOUBLE DEFAULT 0,
  MONNAIE TEXT(1) COLLATE NOCASE DEFAULT '2'
);

INSERT INTO aguplc (CODE, LIBELLE, TYP, RUB, PATRIM, SOLDINI, MONTANT, PCT, MONNAIE) VALUES
  ('601000', 'Achats de fournitures médicales', 'DEP', '08', 0, 0, 0, 100, '2'),
  ('606100', 'Eau, gaz, électricité', 'DEP', '20', 0, 0, 0, 100, '2'),
  ('613200', 'Loyer et charges du cabinet', 'DEP', '15', 0, 0, 0, 100, '2'),
  ('615000', 'Entretien et réparations', 'DEP', '17', 0, 0, 0, 100, '2'),
  ('616000', 'Primes d''assurances', 'DEP', '22', 0, 0, 0, 100, '2'),
  ('625100', 'Frais de véhicule', 'DEP', '23', 0, 0, 0, 100, '2'),
  ('626000', 'Téléphone, poste et fournitures de bureau', 'DEP', '27', 0, 0, 0, 80, '2'),
  ('627000', 'Frais bancaires et financiers', 'DEP', '31', 0, 0, 0, 100, '2'),
  ('628100', 'Cotisations professionnelles', 'DEP', '29', 0, 0, 0, 100, '2'),
  ('637100', 'CSG déductible', 'DEP', '14', 0, 0, 0, 100, '2'),
  ('646000', 'Cotisations sociales personnelles', 'DEP', '25', 0, 0, 0, 100, '2'),
  ('680100', 'Dotation aux amortissements', 'DEP', '41', 0, 0, 0, 100, '2'),
  ('700000', 'Honoraires encaissés', 'REC', '01', 0, 0, 0, 100, '2'),
  ('760000', 'Gains divers', 'REC', '06', 0, 0, 0, 100, '2'),
  ('768000', 'Produits financiers', 'REC', '05', 0, 0, 0, 100, '2'),
  ('850100', 'Prélèvements de l''exploitant', 'DEP', '60', 1, 0, 0, 0, '2'),
  ('850200', 'Acquisitions d''immobilisations', 'DEP', '62', 1, 0, 0, 0, '2'),
  ('850800', 'Virements internes (sorties)', 'DEP', '61', 1, 0, 0, 0, '2'),
  ('851100', 'Apports de l''exploitant', 'REC', '70', 1, 0, 0, 0, '2'),
  ('851200', 'Cessions d''immobilisations', 'REC', '72', 1, 0, 0, 0, '2'),
  ('851800', 'Virements internes (entrées)', 'REC', '71', 1, 0, 0, 0, '2'),
  ('871300', 'Réintégration sur amortissements', 'REC', '36', 0, 0, 0, 100, '2'),
  ('880000', 'Compte de l''exploitant', 'REC', '70', 1, 0, 0, 0, '2'),
  ('900000', 'Actes en tiers payant (pour mémoire)', 'TIE', '90', 0, 0, 0, 0, '2');

INSERT INTO agup57 (CODE, LIBELLE, TYP, RUB, PATRIM, SOLDINI, MONTANT, PCT, MONNAIE) VALUES
  ('100000', 'Compte de l''exploitant', 'REC', '70', 1, 0, 0, 0, '2'),
  ('109000', 'Prélèvements de l''exploitant', 'DEP', '60', 1, 0, 0, 0, '2'),
  ('109100', 'Apports de l''exploitant', 'REC', '70', 1, 0, 0, 0, '2'),
  ('200000', 'Immobilisations acquises', 'DEP', '62', 1, 0, 0, 0, '2'),
  ('201000', 'Immobilisations cédées', 'REC', '72', 1, 0, 0, 0, '2'),
  ('590000', 'Virements internes (sorties)', 'DEP', '61', 1, 0, 0, 0, '2'),
  ('591000', 'Virements internes (entrées)', 'REC', '71', 1, 0, 0, 0, '2'),
  ('601000', 'Achats', 'DEP', '08', 0, 0, 0, 100, '2'),
  ('613000', 'Loyers et charges locatives', 'DEP', '15', 0, 0, 0, 100, '2'),
  ('616000', 'Primes d''assurances', 'DEP', '22', 0, 0, 0, 100, '2'),
  ('626000', 'Frais postaux et de télécommunications', 'DEP', '27', 0, 0, 0, 100, '2'),
  ('646000', 'Cotisations personnelles de l''exploitant', 'DEP', '25', 0, 0, 0, 100, '2'),
  ('680000', 'Dotations aux amortissements', 'DEP', '41', 0, 0, 0, 100, '2'),
  ('700000', 'Honoraires', 'REC', '01', 0, 0, 0, 100, '2'),
  ('760000', 'Produits financiers', 'REC', '05', 0, 0, 0, 100, '2'),
  ('879000', 'Réintégration sur amortissements', 'REC', '36', 0, 0, 0, 100, '2'),
  ('900000', 'Actes en tiers payant (pour mémoire)', 'TIE', '90', 0, 0, 0, 0, '2');

INSERT INTO agup82 (CODE, LIBELLE, TYP, RUB, PATRIM, SOLDINI, MONTANT, PCT, MONNAIE) VALUES
  ('100000', 'Compte de l''exploitant', 'REC', '70', 1, 0, 0, 0, '2'),
  ('108000', 'Prélèvements de l''exploitant', 'DEP', '60', 1, 0, 0, 0, '2'),
  ('108100', 'Apports de l''exploitant', 'REC', '70', 1, 0, 0, 0, '2'),
  ('200000', 'Immobilisations acquises', 'DEP', '62', 1, 0, 0, 0, '2'),
  ('580000', 'Virements internes (sorties)', 'DEP', '61', 1, 0, 0, 0, '2'),
  ('581000', 'Virements internes (entrées)', 'REC', '71', 1, 0, 0, 0, '2'),
  ('606100', 'Fournitures non stockables (eau, énergie)', 'DEP', '20', 0, 0, 0, 100, '2'),
  ('613200', 'Locations immobilières', 'DEP', '15', 0, 0, 0, 100, '2'),
  ('616000', 'Primes d''assurances', 'DEP', '22', 0, 0, 0, 100, '2'),
  ('626000', 'Frais postaux et de télécommunications', 'DEP', '27', 0, 0, 0, 100, '2'),
  ('646000', 'Cotisations personnelles de l''exploitant', 'DEP', '25', 0, 0, 0, 100, '2'),
  ('681000', 'Dotations aux amortissements', 'DEP', '41', 0, 0, 0, 100, '2'),
  ('706000', 'Prestations de services (honoraires)', 'REC', '01', 0, 0, 0, 100, '2'),
  ('768000', 'Autres produits financiers', 'REC', '05', 0, 0, 0, 100, '2'),
  ('775000', 'Produits des cessions d''immobilisations', 'REC', '72', 1, 0, 0, 0, '2'),
  ('879000', 'Réintégration sur amortissements', 'REC', '36', 0, 0, 0, 100, '2'),
  ('900000', 'Actes en tiers payant (pour mémoire)', 'TIE', '90', 0, 0, 0, 0, '2');

-- Paramètres (vers agfsys). Les lignes VCD et VNC/NOMENC sont complétées selon le plan choisi
-- par InitialiserComptesUtilisateur (une mise à jour par ligne).
CREATE TABLE agusys (
  CLE     TEXT(3) COLLATE NOCASE NOT NULL,
  CODE    TEXT(100) COLLATE NOCASE NOT NULL,
  LIBELLE TEXT(100) COLLATE NOCASE,
  VALEUR  LONG,
  MONTANT DOUBLE,
  MONNAIE TEXT(1) COLLATE NOCASE,
  TEXTE   TEXT(255) COLLATE NOCASE,
  PRIMARY KEY (CLE, CODE)
);
INSERT INTO agusys (CLE, CODE, LIBELLE, VALEUR, MONTANT, MONNAIE, TEXTE) VALUES
  ('CLO', '01/01/2026', 'Début de l''exercice en cours', 0, 0, '', ''),
  ('VAT', 'DOCKVAL', 'Données de démonstration (1) ou réelles (2)', 0, 0, '1', ''),
  ('VAT', 'EURO', 'Taux de conversion franc / euro', 5, 655957, '2', ''),
  ('VNC', 'NOMENC', 'Plan comptable et compte de l''exploitant', 0, 0, '', ''),
  ('VCD', 'APPEXPL', 'Apports de l''exploitant', 0, 0, '', ''),
  ('VCD', 'RETEXPL', 'Prélèvements de l''exploitant', 0, 0, '', ''),
  ('VCD', 'VIRAPP', 'Virements internes (entrées)', 0, 0, '', ''),
  ('VCD', 'VIRRET', 'Virements internes (sorties)', 0, 0, '', ''),
  ('VCD', 'IMMACH', 'Acquisitions d''immobilisations', 0, 0, '', ''),
  ('VCD', 'IMMCES', 'Cessions d''immobilisations', 0, 0, '', ''),
  ('VCD', 'AMOGENE', 'Dotation aux amortissements', 0, 0, '', ''),
  ('VCD', 'AMOREIN', 'Réintégration sur amortissements', 0, 0, '', ''),
  ('MOD', '0', 'Caisse', 0, 0, '2', '530000'),
  ('MOD', '1', 'Banque', 0, 0, '2', '512100'),
  ('MOD', '2', 'CCP', 0, 0, '2', '512200'),
  ('MOD', '3', '', 0, 0, '2', ''),
  ('MOD', '4', '', 0, 0, '2', ''),
  ('MOD', '5', 'Compte personnel', 0, 0, '2', ''),
  ('MOD', '6', 'Chèques reçus (à encaisser)', 0, 0, '2', '511600'),
  ('MOD', '7', 'Cartes bancaires reçues', 0, 0, '2', '511700'),
  ('MOD', '8', '', 0, 0, '2', ''),
  ('MOD', '9', 'Opérations diverses', 0, 0, '2', ''),
  ('GRP', 'GRP', 'Dernier numéro de grappe', 0, 0, '', ''),
  ('ACT', 'C', 'Consultation', 0, 30, '2', ''),
  ('ACT', 'V', 'Visite à domicile', 0, 40, '2', ''),
  ('TIE', 'CPAM', 'Caisse primaire d''assurance maladie', 0, 0, '2', ''),
  ('TIE', 'MSA', 'Mutualité sociale agricole', 0, 0, '2', ''),
  ('TIE', 'MUT', 'Mutuelle complémentaire', 0, 0, '2', ''),
  ('TIE', 'DIF', 'Paiement différé', 0, 0, '2', ''),
  ('BQE', 'CA', 'Crédit Agricole', 0, 0, '', ''),
  ('BQE', 'BNP', 'BNP Paribas', 0, 0, '', ''),
  ('BQE', 'SG', 'Société Générale', 0, 0, '', ''),
  ('BQE', 'LBP', 'La Banque Postale', 0, 0, '', '');

-- Paramètres récents (recopiés dans agfsys6 par InitialiserDonnéesUtilisateur)
CREATE TABLE agusys6 (
  CLE     TEXT(3) COLLATE NOCASE NOT NULL,
  CODE    TEXT(100) COLLATE NOCASE NOT NULL,
  LIBELLE TEXT(100) COLLATE NOCASE,
  VALEUR  LONG,
  MONTANT DOUBLE,
  MONNAIE TEXT(1) COLLATE NOCASE,
  TEXTE   TEXT(255) COLLATE NOCASE,
  PRIMARY KEY (CLE, CODE)
);
INSERT INTO agusys6 (CLE, CODE, LIBELLE, VALEUR, MONTANT, MONNAIE, TEXTE) VALUES
  ('SYS', 'VERSION', 'Version de la structure des tables', 70001, 0, '', ''),
  ('SYS', 'VERSIONPLANCOMPTABLE', 'Version du plan comptable', 200601, 0, '', '');

-- Valeurs proposées à la saisie (vers agfprm) : une seule ligne, PRV_CPT et PRV_CP9 sont
-- écrits selon le plan par InitialiserComptesUtilisateur.
CREATE TABLE aguprm (
  ID      INTEGER PRIMARY KEY AUTOINCREMENT,
  PRV_TIE TEXT(8) COLLATE NOCASE,
  PRV_ACT TEXT(8) COLLATE NOCASE,
  PRV_COE DOUBLE,
  PRV_CPT TEXT(6) COLLATE NOCASE,
  PRV_CP9 TEXT(6) COLLATE NOCASE,
  PRV_CTP TEXT(1) COLLATE NOCASE,
  PRS_REF YESNO DEFAULT 0,
  PRS_COE YESNO DEFAULT 0,
  PRS_AUT YESNO DEFAULT 0
);
INSERT INTO aguprm (PRV_TIE, PRV_ACT, PRV_COE, PRV_CPT, PRV_CP9, PRV_CTP, PRS_REF, PRS_COE, PRS_AUT)
  VALUES ('', 'C', 1, '', '', '0', 1, 1, 0);

-- Formats des fichiers d'import / export (vers agfpar) : CODE = nom du fichier,
-- MSWIN = jeu de caractères Windows, DELIRIEN = sans délimiteurs (largeur fixe).
CREATE TABLE agupar (
  CODE     TEXT(50) COLLATE NOCASE NOT NULL PRIMARY KEY,
  LIBELLE  TEXT(50) COLLATE NOCASE,
  MSWIN    YESNO DEFAULT 0,
  DELIRIEN YESNO DEFAULT 0
);
INSERT INTO agupar (CODE, LIBELLE, MSWIN, DELIRIEN) VALUES
  ('ECRITURE.CSV', 'Écritures, champs délimités', 1, 0),
  ('ECRITURE.TXT', 'Écritures, largeur fixe', 1, 1);

-- Rubriques de la déclaration 2035 (vers agfrub) ; CLE 'SIG' = ligne de total, non saisissable.
CREATE TABLE agurub (
  CODE    TEXT(2) COLLATE NOCASE NOT NULL PRIMARY KEY,
  LIBELLE TEXT(80) COLLATE NOCASE,
  CLE     TEXT(3) COLLATE NOCASE
);
INSERT INTO agurub (CODE, LIBELLE, CLE) VALUES
  ('01', 'Recettes encaissées', 'REC'),
  ('02', 'Débours payés pour le compte des clients', 'REC'),
  ('03', 'Honoraires rétrocédés', 'REC'),
  ('04', 'Montant net des recettes', 'SIG'),
  ('05', 'Produits financiers', 'REC'),
  ('06', 'Gains divers', 'REC'),
  ('07', 'Total des recettes', 'SIG'),
  ('08', 'Achats', 'DEP'),
  ('09', 'Salaires nets et avantages en nature', 'DEP'),
  ('10', 'Charges sociales sur salaires', 'DEP'),
  ('11', 'TVA payée', 'DEP'),
  ('12', 'Contribution économique territoriale', 'DEP'),
  ('13', 'Autres impôts', 'DEP'),
  ('14', 'CSG déductible', 'DEP'),
  ('15', 'Loyers et charges locatives', 'DEP'),
  ('16', 'Location de matériel et de mobilier', 'DEP'),
  ('17', 'Entretien et réparations', 'DEP'),
  ('18', 'Personnel intérimaire', 'DEP'),
  ('19', 'Petit outillage', 'DEP'),
  ('20', 'Chauffage, eau, gaz, électricité', 'DEP'),
  ('21', 'Honoraires ne constituant pas des rétrocessions', 'DEP'),
  ('22', 'Primes d''assurances', 'DEP'),
  ('23', 'Frais de véhicules', 'DEP'),
  ('24', 'Autres frais de déplacements', 'DEP'),
  ('25', 'Charges sociales personnelles', 'DEP'),
  ('26', 'Frais de réception, de représentation et de congrès', 'DEP'),
  ('27', 'Fournitures de bureau, documentation, correspondance, téléphone', 'DEP'),
  ('28', 'Frais d''actes et de contentieux', 'DEP'),
  ('29', 'Cotisations syndicales et professionnelles', 'DEP'),
  ('30', 'Autres frais divers de gestion', 'DEP'),
  ('31', 'Frais financiers', 'DEP'),
  ('32', 'Pertes diverses', 'DEP'),
  ('33', 'Total des dépenses', 'SIG'),
  ('34', 'Excédent', 'SIG'),
  ('35', 'Plus-values à court terme', 'REC'),
  ('36', 'Divers à réintégrer', 'REC'),
  ('37', 'Bénéfice SCM ou SEL', 'REC'),
  ('38', 'Total des lignes 34 à 37', 'SIG'),
  ('39', 'Insuffisance', 'SIG'),
  ('40', 'Frais d''établissement', 'DEP'),
  ('41', 'Dotation aux amortissements', 'DEP'),
  ('42', 'Moins-values à court terme', 'DEP'),
  ('43', 'Divers à déduire', 'DEP'),
  ('44', 'Déficit SCM ou SEL', 'DEP'),
  ('45', 'Total des lignes 39 à 44', 'SIG'),
  ('60', 'Prélèvements de l''exploitant', 'DEP'),
  ('61', 'Virements internes (sorties)', 'DEP'),
  ('62', 'Immobilisations acquises', 'DEP'),
  ('70', 'Apports de l''exploitant', 'REC'),
  ('71', 'Virements internes (entrées)', 'REC'),
  ('72', 'Immobilisations cédées', 'REC'),
  ('90', 'Opérations pour mémoire', 'REC');

-- Outils de l'utilisateur (vers agfout) : aucun
CREATE TABLE aguout (
  ID        INTEGER PRIMARY KEY AUTOINCREMENT,
  LIBELLE   TEXT(50) COLLATE NOCASE,
  PROGRAMME TEXT(255) COLLATE NOCASE
);

-- Astuces « Le saviez-vous ? » (lues par frmLSV)
CREATE TABLE agflsv (
  ID    INTEGER PRIMARY KEY AUTOINCREMENT,
  TEXTE MEMO TEXT COLLATE NOCASE
);
INSERT INTO agflsv (TEXTE) VALUES
  ('Les dépenses et recettes qui reviennent chaque mois, comme le loyer du cabinet, peuvent être enregistrées une fois pour toutes comme écritures types.'),
  ('Les chèques reçus sont d''abord saisis sur le compte « Chèques reçus (à encaisser) », puis remis en banque par bordereau.'),
  ('La validation rend les écritures du brouillard définitives : elles ne peuvent plus être modifiées ensuite.'),
  ('Le rapprochement bancaire permet de pointer une à une les écritures qui figurent sur vos relevés.'),
  ('À la clôture de l''exercice, les soldes des comptes de trésorerie sont reportés sur l''exercice suivant.'),
  ('Pensez à sauvegarder régulièrement votre comptabilité sur un support externe.');

COMMIT;
