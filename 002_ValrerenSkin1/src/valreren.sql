-- Base de référence de Valreren (valreren.mdb) : modèle copié pour chaque nouvel utilisateur,
-- base de l'utilisateur 0 (jeu d'essai, copiée dans 00\valreren.mdb) et des exercices archivés.
-- Construite par la cible CreerBases de ValrerenSkin1.vbproj : sqlite3 valreren.mdb < valreren.sql
-- Types Jet (voir data_conventions.md) : dates en texte 'yyyy-MM-dd HH:mm:ss', Oui/Non en 1/0.
-- L'ordre des colonnes compte : le code lit agfbro/agfecr/agfrap, agfamo et agflex par position.
BEGIN TRANSACTION;

-- Écritures du brouillard. MON est en position 19, MTE en 4 et AUT en 10 (ConvertirEnEuros).
CREATE TABLE agfbro (
  ID  INTEGER PRIMARY KEY AUTOINCREMENT,
  DAT DATETIME,
  RUB TEXT(2) COLLATE NOCASE,           -- rubrique 2035
  CTP TEXT(1) COLLATE NOCASE,           -- compte de trésorerie '0'..'9'
  MTE DOUBLE,
  PCT DOUBLE,                           -- part professionnelle en %
  LIB TEXT(36) COLLATE NOCASE,
  REF TEXT(8) COLLATE NOCASE,
  TYP TEXT(1) COLLATE NOCASE,           -- 'D' dépense, 'R' recette, 'A' acte
  ACT TEXT(8) COLLATE NOCASE,
  AUT DOUBLE,
  CPT TEXT(6) COLLATE NOCASE,           -- compte du plan (agfplc)
  TIE TEXT(8) COLLATE NOCASE,           -- type de tiers payant
  COE DOUBLE,
  FLA TEXT(1) COLLATE NOCASE,
  BQE TEXT(8) COLLATE NOCASE,
  GRP YESNO DEFAULT 0,
  PNT TEXT(1) COLLATE NOCASE,           -- '#' : pointée
  ENC DATETIME,
  MON TEXT(1) COLLATE NOCASE,           -- '1' francs, '2' euros
  RLV DATETIME
);

-- Écritures validées : les colonnes de agfbro dans le même ordre, puis la date de validation.
CREATE TABLE agfecr (
  ID  INTEGER PRIMARY KEY AUTOINCREMENT,
  DAT DATETIME,
  RUB TEXT(2) COLLATE NOCASE,
  CTP TEXT(1) COLLATE NOCASE,
  MTE DOUBLE,
  PCT DOUBLE,
  LIB TEXT(36) COLLATE NOCASE,
  REF TEXT(8) COLLATE NOCASE,
  TYP TEXT(1) COLLATE NOCASE,
  ACT TEXT(8) COLLATE NOCASE,
  AUT DOUBLE,
  CPT TEXT(6) COLLATE NOCASE,
  TIE TEXT(8) COLLATE NOCASE,
  COE DOUBLE,
  FLA TEXT(1) COLLATE NOCASE,
  BQE TEXT(8) COLLATE NOCASE,
  GRP YESNO DEFAULT 0,
  PNT TEXT(1) COLLATE NOCASE,
  ENC DATETIME,
  MON TEXT(1) COLLATE NOCASE,
  RLV DATETIME,
  DVA DATETIME
);

-- Écritures restant à pointer, reportées à la clôture : mêmes colonnes que agfecr.
CREATE TABLE agfrap (
  ID  INTEGER PRIMARY KEY AUTOINCREMENT,
  DAT DATETIME,
  RUB TEXT(2) COLLATE NOCASE,
  CTP TEXT(1) COLLATE NOCASE,
  MTE DOUBLE,
  PCT DOUBLE,
  LIB TEXT(36) COLLATE NOCASE,
  REF TEXT(8) COLLATE NOCASE,
  TYP TEXT(1) COLLATE NOCASE,
  ACT TEXT(8) COLLATE NOCASE,
  AUT DOUBLE,
  CPT TEXT(6) COLLATE NOCASE,
  TIE TEXT(8) COLLATE NOCASE,
  COE DOUBLE,
  FLA TEXT(1) COLLATE NOCASE,
  BQE TEXT(8) COLLATE NOCASE,
  GRP YESNO DEFAULT 0,
  PNT TEXT(1) COLLATE NOCASE,
  ENC DATETIME,
  MON TEXT(1) COLLATE NOCASE,
  RLV DATETIME,
  DVA DATETIME
);

-- Paramètres (clé CLE + CODE)
CREATE TABLE agfsys (
  CLE     TEXT(3) COLLATE NOCASE NOT NULL,
  CODE    TEXT(100) COLLATE NOCASE NOT NULL,
  LIBELLE TEXT(100) COLLATE NOCASE,
  VALEUR  LONG,
  MONTANT DOUBLE,
  MONNAIE TEXT(1) COLLATE NOCASE,
  TEXTE   TEXT(255) COLLATE NOCASE,
  PRIMARY KEY (CLE, CODE)
);

-- Paramètres récents (mêmes colonnes ; CODE porte aussi les noms <grille>_ColWidth)
CREATE TABLE agfsys6 (
  CLE     TEXT(3) COLLATE NOCASE NOT NULL,
  CODE    TEXT(100) COLLATE NOCASE NOT NULL,
  LIBELLE TEXT(100) COLLATE NOCASE,
  VALEUR  LONG,
  MONTANT DOUBLE,
  MONNAIE TEXT(1) COLLATE NOCASE,
  TEXTE   TEXT(255) COLLATE NOCASE,
  PRIMARY KEY (CLE, CODE)
);

-- Plan comptable
CREATE TABLE agfplc (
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

-- Rubriques de la déclaration 2035 ; CLE 'SIG' = ligne de total, non saisissable.
CREATE TABLE agfrub (
  CODE    TEXT(2) COLLATE NOCASE NOT NULL PRIMARY KEY,
  LIBELLE TEXT(80) COLLATE NOCASE,
  CLE     TEXT(3) COLLATE NOCASE
);

-- Valeurs proposées à la saisie : une seule ligne
CREATE TABLE agfprm (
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

-- Formats des fichiers d'import / export : CODE = nom du fichier,
-- MSWIN = jeu de caractères Windows, DELIRIEN = sans délimiteurs (largeur fixe).
CREATE TABLE agfpar (
  CODE     TEXT(50) COLLATE NOCASE NOT NULL PRIMARY KEY,
  LIBELLE  TEXT(50) COLLATE NOCASE,
  MSWIN    YESNO DEFAULT 0,
  DELIRIEN YESNO DEFAULT 0
);

-- Outils ajoutés au menu par l'utilisateur
CREATE TABLE agfout (
  ID        INTEGER PRIMARY KEY AUTOINCREMENT,
  LIBELLE   TEXT(50) COLLATE NOCASE,
  PROGRAMME TEXT(255) COLLATE NOCASE
);

-- Fiches administratives des patients
CREATE TABLE agfadm (
  ID     INTEGER PRIMARY KEY AUTOINCREMENT,
  NOM    TEXT(50) COLLATE NOCASE,
  ADR1   TEXT(50) COLLATE NOCASE,
  ADR2   TEXT(50) COLLATE NOCASE,
  CP     TEXT(5) COLLATE NOCASE,
  VILLE  TEXT(50) COLLATE NOCASE,
  TEL1   TEXT(15) COLLATE NOCASE,
  TEL2   TEXT(15) COLLATE NOCASE,
  PORT   TEXT(15) COLLATE NOCASE,
  FAX    TEXT(15) COLLATE NOCASE,
  NAISS  DATETIME,
  SECU   TEXT(21) COLLATE NOCASE,
  MUTU   TEXT(20) COLLATE NOCASE,
  BANQUE TEXT(8) COLLATE NOCASE,
  DERVIS DATETIME,
  RECTO  MEMO TEXT COLLATE NOCASE,
  VERSO  MEMO TEXT COLLATE NOCASE
);

-- Noms des patients
CREATE TABLE agfnom (
  ID       INTEGER PRIMARY KEY AUTOINCREMENT,
  NOM      TEXT(50) COLLATE NOCASE,
  SUPPRIME YESNO DEFAULT 0
);

-- Lexique des mots clés : le mot est lu en position 2 (frmLexique).
CREATE TABLE agflex (
  ID  INTEGER PRIMARY KEY AUTOINCREMENT,
  CLE TEXT(10) COLLATE NOCASE,
  MOT TEXT(50) COLLATE NOCASE
);

-- Écritures types
CREATE TABLE agflib (
  ID  INTEGER PRIMARY KEY AUTOINCREMENT,
  LIB TEXT(36) COLLATE NOCASE,
  MTE DOUBLE,
  CPT TEXT(6) COLLATE NOCASE,
  CTP TEXT(1) COLLATE NOCASE,
  PCT DOUBLE,
  BQE TEXT(8) COLLATE NOCASE,
  TYP TEXT(1) COLLATE NOCASE,
  MON TEXT(1) COLLATE NOCASE
);

-- Immobilisations. Lues par « select 0 as CESSION, * » : les couples (montant, monnaie)
-- PRI/MON1, AMO/MON2 et VTE/MON3 sont aux positions 5/6, 7/8 et 14/15 de la table.
CREATE TABLE agfamo (
  NUM      TEXT(3) COLLATE NOCASE NOT NULL PRIMARY KEY,
  MAT      TEXT(30) COLLATE NOCASE,     -- désignation
  FOU      TEXT(30) COLLATE NOCASE,     -- fournisseur
  DAT      DATETIME,                    -- date d'acquisition
  POU      DOUBLE,                      -- pourcentage professionnel
  PRI      DOUBLE,                      -- prix d'acquisition
  MON1     TEXT(1) COLLATE NOCASE,
  AMO      DOUBLE,                      -- montant amortissable
  MON2     TEXT(1) COLLATE NOCASE,
  DUR      DOUBLE,                      -- durée en années
  MOD6     TEXT(1) COLLATE NOCASE,      -- 'L' linéaire, 'D' dégressif
  COE      DOUBLE,
  TYPE     TEXT(1) COLLATE NOCASE,
  CES      DATETIME,                    -- date de cession
  VTE      DOUBLE,                      -- prix de cession
  MON3     TEXT(1) COLLATE NOCASE,
  PMV      DOUBLE,
  ORD      SHORT,
  ANN      SHORT,
  SUPPRIME YESNO DEFAULT 0
);

-- Paramétrage des tableaux OG24 / OG27 / OG31
CREATE TABLE PARAMOG (
  ID            INTEGER PRIMARY KEY AUTOINCREMENT,
  Tableau       TEXT(10) COLLATE NOCASE,
  PlanComptable TEXT(10) COLLATE NOCASE, -- '1957', '1982', '2035' ou '*'
  Donnee        TEXT(10) COLLATE NOCASE, -- case du tableau
  Ligne2035     TEXT(255) COLLATE NOCASE,
  CPTinclus     TEXT(255) COLLATE NOCASE,
  RUBinclus     TEXT(255) COLLATE NOCASE,
  CTPinclus     TEXT(255) COLLATE NOCASE,
  PCTinclus     TEXT(255) COLLATE NOCASE,
  CPTexclus     TEXT(255) COLLATE NOCASE,
  RUBexclus     TEXT(255) COLLATE NOCASE,
  CTPexclus     TEXT(255) COLLATE NOCASE,
  PCTexclus     TEXT(255) COLLATE NOCASE,
  Part          TEXT(4) COLLATE NOCASE,  -- 'PRIV', 'PROF' ou vide
  Cumul         YESNO DEFAULT 0
);

------------------------------------------------------------------------------------------------
-- Paramètres : exercice ouvert le 01/01/2026, plan Valreren/2035 (NOMENC = 1)
INSERT INTO agfsys (CLE, CODE, LIBELLE, VALEUR, MONTANT, MONNAIE, TEXTE) VALUES
  ('CLO', '01/01/2026', 'Début de l''exercice en cours', 0, 0, '', ''),
  ('VAT', 'DOCKVAL', 'Données de démonstration (1) ou réelles (2)', 0, 0, '1', ''),
  ('VAT', 'EURO', 'Taux de conversion franc / euro', 5, 655957, '2', ''),
  ('VNC', 'NOMENC', 'Plan comptable et compte de l''exploitant', 1, 0, '', '880000'),
  ('VCD', 'APPEXPL', 'Apports de l''exploitant', 0, 0, '', '851100'),
  ('VCD', 'RETEXPL', 'Prélèvements de l''exploitant', 0, 0, '', '850100'),
  ('VCD', 'VIRAPP', 'Virements internes (entrées)', 0, 0, '', '851800'),
  ('VCD', 'VIRRET', 'Virements internes (sorties)', 0, 0, '', '850800'),
  ('VCD', 'IMMACH', 'Acquisitions d''immobilisations', 0, 0, '', '850200'),
  ('VCD', 'IMMCES', 'Cessions d''immobilisations', 0, 0, '', '851200'),
  ('VCD', 'AMOGENE', 'Dotation aux amortissements', 0, 0, '', '680100'),
  ('VCD', 'AMOREIN', 'Réintégration sur amortissements', 0, 0, '', '871300'),
  ('MOD', '0', 'Caisse', 0, 150, '2', '530000'),
  ('MOD', '1', 'Banque', 0, 2500, '2', '512100'),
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

-- Versions (>= Params.MIN_VERSION_TABLES / MIN_VERSION_PLANCOMPTABLE), comptes de la balance de
-- clôture pour le plan 2035 (TableauxOG.ChargementParametrageBalance), remises en banque.
INSERT INTO agfsys6 (CLE, CODE, LIBELLE, VALEUR, MONTANT, MONNAIE, TEXTE) VALUES
  ('SYS', 'VERSION', 'Version de la structure des tables', 70001, 0, '', ''),
  ('SYS', 'VERSIONPLANCOMPTABLE', 'Version du plan comptable', 200601, 0, '', ''),
  ('BAL', 'CTP0', 'Caisse', 0, 0, '', '530000'),
  ('BAL', 'CTP1', 'Banque', 0, 0, '', '512100'),
  ('BAL', 'CTP2', 'CCP', 0, 0, '', '512200'),
  ('BAL', 'CTP3', 'Banque 3', 0, 0, '', '512300'),
  ('BAL', 'CTP4', 'Banque 4', 0, 0, '', '512400'),
  ('BAL', 'CTP6', 'Chèques à encaisser', 0, 0, '', '511600'),
  ('BAL', 'CTP7', 'Cartes bancaires à encaisser', 0, 0, '', '511700'),
  ('BAL', 'CTP9_A', 'Amortissements', 0, 0, '', '852200'),
  ('BAL', 'CTP9_F_A', 'Forfaits et opérations diverses (apports)', 0, 0, '', '851990'),
  ('BAL', 'CTP9_F_R', 'Forfaits et opérations diverses (retraits)', 0, 0, '', '850990'),
  ('VAF', 'DEFCOMPTETRESORERIECHQ', 'Compte de remise des chèques', 0, 0, '', '1'),
  ('VAF', 'DEFCOMPTETRESORERIECB', 'Compte de remise des cartes bancaires', 0, 0, '', '1');

-- Plan comptable Valreren/2035 (celui de aguplc) ; le solde d'ouverture du compte de
-- l'exploitant est la somme des soldes des comptes de trésorerie (MajSoldeInitialCompteExploitant).
INSERT INTO agfplc (CODE, LIBELLE, TYP, RUB, PATRIM, SOLDINI, MONTANT, PCT, MONNAIE) VALUES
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
  ('880000', 'Compte de l''exploitant', 'REC', '70', 1, 2650, 0, 0, '2'),
  ('900000', 'Actes en tiers payant (pour mémoire)', 'TIE', '90', 0, 0, 0, 0, '2');

INSERT INTO agfrub (CODE, LIBELLE, CLE) VALUES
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

INSERT INTO agfprm (PRV_TIE, PRV_ACT, PRV_COE, PRV_CPT, PRV_CP9, PRV_CTP, PRS_REF, PRS_COE, PRS_AUT)
  VALUES ('', 'C', 1, '700000', '900000', '0', 1, 1, 0);

INSERT INTO agfpar (CODE, LIBELLE, MSWIN, DELIRIEN) VALUES
  ('ECRITURE.CSV', 'Écritures, champs délimités', 1, 0),
  ('ECRITURE.TXT', 'Écritures, largeur fixe', 1, 1);

-- Tableaux OG pour le plan 2035. OG24 : charges par rubrique et leur part privée à réintégrer,
-- amortissements réintégrés (DX/DZ, compte de rubrique 36 : mode 1) ; OG27 : détail des gains
-- et pertes divers ; OG31 : prélèvements (AZ1) et apports (BC1) de l'exploitant.
INSERT INTO PARAMOG (Tableau, PlanComptable, Donnee, CPTinclus, RUBinclus, CTPexclus, Part, Cumul) VALUES
  ('OG24', '2035', 'DG', NULL, '15', NULL, NULL, 1),
  ('OG24', '2035', 'DJ', NULL, '15', NULL, 'PRIV', 1),
  ('OG24', '2035', 'DR', NULL, '20', NULL, NULL, 1),
  ('OG24', '2035', 'DT', NULL, '20', NULL, 'PRIV', 1),
  ('OG24', '2035', 'DU', NULL, '22', NULL, NULL, 1),
  ('OG24', '2035', 'DW', NULL, '22', NULL, 'PRIV', 1),
  ('OG24', '2035', 'EX', NULL, '27', NULL, NULL, 1),
  ('OG24', '2035', 'EZ', NULL, '27', NULL, 'PRIV', 1),
  ('OG24', '2035', 'DX', '871300', NULL, NULL, NULL, 1),
  ('OG24', '2035', 'DZ', '871300', NULL, NULL, 'PROF', 1),
  ('OG27', '2035', 'AJ', NULL, '06', NULL, NULL, 0),
  ('OG27', '2035', 'AL', NULL, '32', NULL, NULL, 0),
  ('OG31', '2035', 'AZ1', '850100', NULL, '5,9', NULL, 1),
  ('OG31', '2035', 'BC1', '851100', NULL, NULL, NULL, 1);

------------------------------------------------------------------------------------------------
-- Jeu d'essai de l'utilisateur 0 (exercice 2026)
INSERT INTO agfnom (NOM, SUPPRIME) VALUES
  ('Bernard Luc', 0), ('Durand Paul', 0), ('Martin Jeanne', 0), ('Petit Louise', 0);

INSERT INTO agfadm (NOM, ADR1, ADR2, CP, VILLE, TEL1, TEL2, PORT, FAX, NAISS, SECU, MUTU, BANQUE, DERVIS, RECTO, VERSO) VALUES
  ('Martin Jeanne', '12 rue des Lilas', '', '69003', 'Lyon', '04 78 00 00 01', '', '06 00 00 00 01', '',
   '1958-04-12 00:00:00', '2580469123001', 'MUT', 'CA', '2026-01-07 00:00:00', 'Suivi tension artérielle.', ''),
  ('Durand Paul', '3 place de la Mairie', 'Bâtiment B', '69100', 'Villeurbanne', '04 78 00 00 02', '', '', '',
   '1985-09-30 00:00:00', '1850969266002', '', 'BNP', '2026-01-07 00:00:00', '', '');

INSERT INTO agflex (CLE, MOT) VALUES
  (NULL, 'Assurance'), (NULL, 'Cabinet'), (NULL, 'Consultation'), (NULL, 'Loyer'), (NULL, 'Téléphone');

INSERT INTO agflib (LIB, MTE, CPT, CTP, PCT, BQE, TYP, MON) VALUES
  ('Abonnement téléphonique', 39.9, '626000', '1', 80, '', 'D', '2'),
  ('Loyer du cabinet', 850, '613200', '1', 100, '', 'D', '2');

INSERT INTO agfamo (NUM, MAT, FOU, DAT, POU, PRI, MON1, AMO, MON2, DUR, MOD6, COE, TYPE, CES, VTE, MON3, PMV, ORD, ANN, SUPPRIME) VALUES
  ('001', 'Ordinateur portable', 'Informatique Services', '2025-03-15 00:00:00', 100, 1200, '2', 1200, '2', 3, 'L', 1, '', NULL, 0, '2', 0, 1, 0, 0),
  ('002', 'Table d''examen', 'Équipement Médical', '2026-01-10 00:00:00', 100, 2400, '2', 2400, '2', 5, 'L', 1, '', NULL, 0, '2', 0, 2, 0, 0);

-- Brouillard : dépenses (D), recettes (R) et actes (A) ; un chèque à remettre (CTP 6), une
-- carte bancaire (CTP 7) et un acte en tiers payant (CTP 9, TIE CPAM).
INSERT INTO agfbro (DAT, RUB, CTP, MTE, PCT, LIB, REF, TYP, ACT, AUT, CPT, TIE, COE, FLA, BQE, GRP, PNT, ENC, MON, RLV) VALUES
  ('2026-01-05 00:00:00', '15', '1', 850, 100, 'Loyer du cabinet - janvier', '1234501', 'D', '', 0, '613200', '', 1, '', '', 0, '', NULL, '2', NULL),
  ('2026-01-12 00:00:00', '20', '1', 96.4, 100, 'Électricité du cabinet', 'PRLV', 'D', '', 0, '606100', '', 1, '', '', 0, '', NULL, '2', NULL),
  ('2026-01-20 00:00:00', '27', '0', 23.5, 80, 'Timbres et téléphone', '', 'D', '', 0, '626000', '', 1, '', '', 0, '', NULL, '2', NULL),
  ('2026-01-14 00:00:00', '06', '1', 45, 100, 'Remboursement de frais de formation', 'VIR', 'R', '', 0, '760000', '', 1, '', '', 0, '', NULL, '2', NULL),
  ('2026-01-07 00:00:00', '01', '0', 30, 100, 'Martin Jeanne', '', 'A', 'C', 0, '700000', '', 1, '', '', 0, '', NULL, '2', NULL),
  ('2026-01-07 00:00:00', '01', '6', 30, 100, 'Durand Paul', '0001234', 'A', 'C', 0, '700000', '', 1, '', 'CA', 0, '', NULL, '2', NULL),
  ('2026-01-09 00:00:00', '01', '7', 40, 100, 'Petit Louise', '', 'A', 'V', 0, '700000', '', 1, '', '', 0, '', NULL, '2', NULL),
  ('2026-01-08 00:00:00', '90', '9', 30, 0, 'Bernard Luc', '', 'A', 'C', 0, '900000', 'CPAM', 1, '', '', 0, '', NULL, '2', NULL);

-- Écritures validées le 10/01/2026 ; deux sont pointées sur le relevé du 31/01/2026.
INSERT INTO agfecr (DAT, RUB, CTP, MTE, PCT, LIB, REF, TYP, ACT, AUT, CPT, TIE, COE, FLA, BQE, GRP, PNT, ENC, MON, RLV, DVA) VALUES
  ('2026-01-02 00:00:00', '25', '1', 1250, 100, 'Cotisation URSSAF', 'PRLV', 'D', '', 0, '646000', '', 1, '', '', 0, '#', NULL, '2', '2026-01-31 00:00:00', '2026-01-10 00:00:00'),
  ('2026-01-03 00:00:00', '01', '0', 60, 100, 'Bernard Luc', '', 'A', 'C', 0, '700000', '', 2, '', '', 0, '', NULL, '2', NULL, '2026-01-10 00:00:00'),
  ('2026-01-05 00:00:00', '22', '1', 320, 100, 'Assurance responsabilité civile', '1234500', 'D', '', 0, '616000', '', 1, '', '', 0, '', NULL, '2', NULL, '2026-01-10 00:00:00'),
  ('2026-01-06 00:00:00', '70', '1', 500, 0, 'Apport personnel', 'VIR', 'R', '', 0, '851100', '', 1, '', '', 0, '#', NULL, '2', '2026-01-31 00:00:00', '2026-01-10 00:00:00'),
  ('2026-01-08 00:00:00', '01', '1', 120, 100, 'Remise de chèques', 'REM0001', 'R', '', 0, '700000', '', 1, '', '', 0, '', NULL, '2', NULL, '2026-01-10 00:00:00');

COMMIT;
