Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents ComptesDeTrésorerieToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CodesactesMédicauxToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TypesDeTierspayantToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CodesréférencesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CodesbanquesÉmettricesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EcriturestypesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FichiersDimportExportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChoixDeLutilisateurToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ParamètresUtilisateurToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RegénérationDujeuDessaiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RéorganisationDesfichiersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChoixDeLexerciceactifArchivéToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PurgeDeLexerciceLePlusAncienToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SauvegardeDesDonnéesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RestaurationDesDonnéesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ImportationDesÉcrituresToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportationDesÉcrituresToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportationDesTablesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportationDesTablesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TélémaintenanceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CouperToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopierToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CollerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PanneauDeConfigurationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CommandesMSDOSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AccèsAuSiteWebAg2035ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChargementDuneBaseUTILISATEURValreren5xToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChargementDuneBaseSYSTEMEValreren5xToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChargementDuneBaseTEMPORAIREValreren5xToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem19 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EnCoursToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
