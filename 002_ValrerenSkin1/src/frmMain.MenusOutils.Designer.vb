Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripButton19 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton20 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton21 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ParRubrique2035ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImpressionToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem22 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GrilleDeDonnéesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnregistrerLaTailleEtLaPositionDesColonnesToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RéinitialiserLaTailleEtLaPositionDesColonnesToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RéinitialiserToutesLesGrillesDeDonnéesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem23 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LexiqueDesMotsclésToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImporterUneComptabilitéDeVersionInférieureÀ6ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem24 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EditionDesFichesDimmobilisationsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportationDeLaBalanceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem25 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem26 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExportationVersUneBaseUTILISATEURValreren5XOu6XToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSplitButton4 As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents SuiviEtTraitementToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SuiviEtTraitementNOEMIEToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem27 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ImpressionDesTableauxOGToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AccèsAuSiteWebDALNERIAToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CalculatriceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BlocnotesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem28 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExplorateurToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CalculerUneDateEnFonctionDuNDeVersionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem20 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OuvrirLeDossierDeLutilisateurToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VéhiculesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaisieDesFichesVéhiculesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RééditionDuneRemiseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VéhiculesEtFraisKilométriquesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FraisDeRepasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RemboursementEmpruntsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditionDesTierspayantDusToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
End Class
