-- Base système de Valreren (agfuser.mdb) : la liste des utilisateurs.
-- Construite par la cible CreerBases de ValrerenSkin1.vbproj : sqlite3 agfuser.mdb < agfuser.sql
-- Types Jet (voir data_conventions.md) ; NUM est la clé des mises à jour par OleDbCommandBuilder
-- (OutilsEcran.SauverDernierUtilisateurOuvert, OutilsSauvegardeEtExport.EnregistrerParametresSauvegarde).
BEGIN TRANSACTION;

CREATE TABLE agfuser (
  NUM    LONG NOT NULL PRIMARY KEY,     -- numéro de l'utilisateur, dossier NN
  NOM    TEXT(50) COLLATE NOCASE,
  MOT    TEXT(50) COLLATE NOCASE,       -- mot de passe général (NULL : aucun)
  MED    TEXT(50) COLLATE NOCASE,       -- mot de passe personnel (NULL : aucun)
  APPLIC TEXT(100) COLLATE NOCASE,      -- liaison DDE
  FILE   TEXT(255) COLLATE NOCASE,
  NAME1  TEXT(100) COLLATE NOCASE,
  NAME2  TEXT(100) COLLATE NOCASE,
  LST    TEXT(1) COLLATE NOCASE,        -- '*' : dernier utilisateur ouvert
  CHOIX  LONG,                          -- mode de sauvegarde
  TXT    TEXT(255) COLLATE NOCASE       -- emplacement de sauvegarde
);

-- Utilisateur 0 : le jeu d'essai, sans mot de passe
INSERT INTO agfuser VALUES (0, 'Jeu d''essai', NULL, NULL, NULL, NULL, NULL, NULL, '*', 0, '');

COMMIT;
