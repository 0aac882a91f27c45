#Region "Imports"
Imports System.ComponentModel
Imports Valreren.Report
Imports Valreren.Kernel
#End Region

Partial Public Class frmMain

#Region " Code généré par le Concepteur Windows Form "

    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
		Me.StatusBar1 = New System.Windows.Forms.StatusBar
		Me.StatusBarPanel1 = New System.Windows.Forms.StatusBarPanel
		Me.StatusBarPanel2 = New System.Windows.Forms.StatusBarPanel
		Me.StatusBarPanel3 = New System.Windows.Forms.StatusBarPanel
		Me.StatusBarPanel4 = New System.Windows.Forms.StatusBarPanel
		Me.StatusBarPanel5 = New System.Windows.Forms.StatusBarPanel
		Me.TimerLocks = New System.Windows.Forms.Timer(Me.components)
		Me.BoutonsToolbar = New System.Windows.Forms.ImageList(Me.components)
		Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
		Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
		Me.PanelFond = New System.Windows.Forms.Panel
		Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
		Me.ComptabilitéToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.SaisieDesÉcrituresToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.DépensesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.ActesMédicauxToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.AutresrecettesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.VirementsinternesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.TransfertsDeCompteÀCompteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.RemboursementEmpruntsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.VéhiculesEtFraisKilométriquesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.FraisDeRepasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator
		Me.VisualisationsDeContrôleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.InterrogationParcompteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.RechercheDécrituresToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.EditionsDeContrôleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.DesdépensesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.DesactesMédicauxToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.DesAutresrecettesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripMenuItem21 = New System.Windows.Forms.ToolStripSeparator
		Me.ParcompteDeTrésorerieToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.ParCompteDenomenclatureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.ParRubrique2035ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.RemisesEnBanqueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.ChèquesEtCartesBancairesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.EspècesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.RééditionDuneRemiseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.TierspayantEtPaiementsDifférésToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.SuiviEttraitementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.SuiviEtTraitementNOEMIEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.EditionDesTierspayantDusToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
		Me.ValidationDuBrouillardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
		Me.PointageCaisseEtBanquesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator
		Me.ConsultationsÉcranToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.DépensesComptabiliséesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.ActesMédicauxComptabilisésToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.AutresrecettesComptabiliséesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripSeparator
		Me.InterrogationParcompteToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
		Me.RechercheDécrituresToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
		Me.JournauxEtLivresComptablesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.JournalDeTrésoreriedépensesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.JournalDeTrésorerierecettesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripSeparator
		Me.LivresDeCaisseEtBanquesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.GrandLivreDesComptesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.GrandLivreDesComptesparRubrique2035ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.DéclarationFiscale2035ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.ImpressionDubrouillonDeLaDéclaration2035ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripSeparator
		Me.ImpressionDesTableauxOGToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.TéléchargementFormulaire2035DesRevenus2004ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.ImpressionDéclaration2035DesRevenus2004ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripMenuItem27 = New System.Windows.Forms.ToolStripSeparator
		Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
		Me.ExportationDesÉcrituresComptablesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.BalancesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.BalanceDetrésorerieToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.BalanceDescomptesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.ExportationDeLaBalanceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.AnalysesAnnuellesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.DescomptesNomenclatureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.Desrubriques2035ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator
		Me.ClôtureAnnuelleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator
		Me.QuitterAg2035ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.ImmobilisationsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.FichesDimmobilisationsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.EditionDesFichesDimmobilisationsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.ListeDesImmobilisationsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.TableauAnnuelDesAmmortissementsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.StatistiquesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.EditionDesTierspayantTraitésToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.JournalDactivitéMédicaleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.ConsultationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.ImpressionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.ChiffreDaffairesJournalierToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.ConsultationToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
		Me.ImpressionToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripSeparator
		Me.CumulDesActesPartypeDacteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.CumulDesActesParCompteDeTrésorerieToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.ListeDesActesParTypeDacteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripSeparator
		Me.TableauAnnuelParCompteDeTrésorerieToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.TableauAnnuelDesCumulsDactesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.TableauAnnuelDesCumulsDecoefficientsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.TablesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.FichierDesPatientsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.ReconstitutionDuFichierpatientToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripSeparator
		Me.NomenclaturecomptableToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.ComptesDeTrésorerieToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.CodesactesMédicauxToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.TypesDeTierspayantToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.CodesréférencesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.CodesbanquesÉmettricesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.EcriturestypesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.FichiersDimportExportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.LexiqueDesMotsclésToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.VéhiculesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.SaisieDesFichesVéhiculesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.SystèmeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.ChoixDeLutilisateurToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripSeparator
		Me.ParamètresUtilisateurToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.RegénérationDujeuDessaiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.RéorganisationDesfichiersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.ChoixDeLexerciceactifArchivéToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.PurgeDeLexerciceLePlusAncienToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripMenuItem14 = New System.Windows.Forms.ToolStripSeparator
		Me.SauvegardeDesDonnéesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.RestaurationDesDonnéesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripMenuItem15 = New System.Windows.Forms.ToolStripSeparator
		Me.ImportationDesÉcrituresToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.ExportationDesÉcrituresToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.ImportationDesTablesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.ExportationDesTablesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripMenuItem16 = New System.Windows.Forms.ToolStripSeparator
		Me.ImporterUneComptabilitéDeVersionInférieureÀ6ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripMenuItem24 = New System.Windows.Forms.ToolStripSeparator
		Me.TélémaintenanceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.OutilsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.CouperToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.CopierToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.CollerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripMenuItem22 = New System.Windows.Forms.ToolStripSeparator
		Me.GrilleDeDonnéesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.EnregistrerLaTailleEtLaPositionDesColonnesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
		Me.RéinitialiserLaTailleEtLaPositionDesColonnesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripMenuItem23 = New System.Windows.Forms.ToolStripSeparator
		Me.RéinitialiserToutesLesGrillesDeDonnéesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripMenuItem17 = New System.Windows.Forms.ToolStripSeparator
		Me.CalculatriceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.BlocnotesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.ExplorateurToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.PanneauDeConfigurationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripMenuItem28 = New System.Windows.Forms.ToolStripMenuItem
		Me.OuvrirLeDossierDeLutilisateurToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.CommandesMSDOSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripMenuItem18 = New System.Windows.Forms.ToolStripSeparator
		Me.AccèsAuSiteWebAg2035ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.AccèsAuSiteWebDALNERIAToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.DéveloppementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.ChargementDuneBaseUTILISATEURValreren5xToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.ChargementDuneBaseSYSTEMEValreren5xToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.ChargementDuneBaseTEMPORAIREValreren5xToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripMenuItem26 = New System.Windows.Forms.ToolStripSeparator
		Me.ExportationVersUneBaseUTILISATEURValreren5XOu6XToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripMenuItem19 = New System.Windows.Forms.ToolStripSeparator
		Me.CalculerUneDateEnFonctionDuNDeVersionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripMenuItem20 = New System.Windows.Forms.ToolStripSeparator
		Me.FenêtreDeTestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.EnCoursToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.AideToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.LeSaviezvousToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.IndexToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripMenuItem25 = New System.Windows.Forms.ToolStripSeparator
		Me.AProposToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
		Me.ToolStripSplitButton1 = New System.Windows.Forms.ToolStripSplitButton
		Me.Test1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.AjouterUneDépenseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.DépensesComptabiliséesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripSplitButton2 = New System.Windows.Forms.ToolStripSplitButton
		Me.BrouillardDeSaisieDesActesMédicauxToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.AjouterUnActeMédicalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.SaisieEnGrappeDesActesMédicauxToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.JournalDactivitéMédicaleToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripSplitButton3 = New System.Windows.Forms.ToolStripSplitButton
		Me.BrouillardDeSaisieDesAutresRecettesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.SaisieDuneRecetteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.AutresrecettesComptabiliséesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
		Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
		Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
		Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
		Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
		Me.ToolStripSplitButton4 = New System.Windows.Forms.ToolStripSplitButton
		Me.SuiviEtTraitementToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
		Me.SuiviEtTraitementNOEMIEToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
		Me.EditionDesTierspayantDusToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
		Me.EditionDesTierspayantTraitésToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton
		Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton
		Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
		Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton
		Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton
		Me.ToolStripButton10 = New System.Windows.Forms.ToolStripButton
		Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
		Me.ToolStripButton11 = New System.Windows.Forms.ToolStripButton
		Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
		Me.ToolStripButton12 = New System.Windows.Forms.ToolStripButton
		Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
		Me.ToolStripButton13 = New System.Windows.Forms.ToolStripButton
		Me.ToolStripButton14 = New System.Windows.Forms.ToolStripButton
		Me.ToolStripButton15 = New System.Windows.Forms.ToolStripButton
		Me.ToolStripButton16 = New System.Windows.Forms.ToolStripButton
		Me.ToolStripButton17 = New System.Windows.Forms.ToolStripButton
		Me.ToolStripButton18 = New System.Windows.Forms.ToolStripButton
		Me.ToolStripButton19 = New System.Windows.Forms.ToolStripButton
		Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
		Me.ToolStripButton20 = New System.Windows.Forms.ToolStripButton
		Me.ToolStripButton21 = New System.Windows.Forms.ToolStripButton
		Me.AccèsAuSiteInternetOutilDeContrôleDGFiPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.StatusBarPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.StatusBarPanel3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.StatusBarPanel4, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.StatusBarPanel5, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.MenuStrip1.SuspendLayout()
		Me.ToolStrip1.SuspendLayout()
		Me.SuspendLayout()
		'
		'StatusBar1
		'
		Me.StatusBar1.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.StatusBar1.Location = New System.Drawing.Point(0, 542)
		Me.StatusBar1.Name = "StatusBar1"
		Me.StatusBar1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanel1, Me.StatusBarPanel2, Me.StatusBarPanel3, Me.StatusBarPanel4, Me.StatusBarPanel5})
		Me.StatusBar1.ShowPanels = True
		Me.StatusBar1.Size = New System.Drawing.Size(821, 24)
		Me.StatusBar1.TabIndex = 1
		'
		'StatusBarPanel1
		'
		Me.StatusBarPanel1.BorderStyle = System.Windows.Forms.StatusBarPanelBorderStyle.None
		Me.StatusBarPanel1.MinWidth = 0
		Me.StatusBarPanel1.Name = "StatusBarPanel1"
		'
		'StatusBarPanel2
		'
		Me.StatusBarPanel2.Alignment = System.Windows.Forms.HorizontalAlignment.Center
		Me.StatusBarPanel2.MinWidth = 35
		Me.StatusBarPanel2.Name = "StatusBarPanel2"
		Me.StatusBarPanel2.Width = 35
		'
		'StatusBarPanel3
		'
		Me.StatusBarPanel3.Alignment = System.Windows.Forms.HorizontalAlignment.Center
		Me.StatusBarPanel3.MinWidth = 35
		Me.StatusBarPanel3.Name = "StatusBarPanel3"
		Me.StatusBarPanel3.Width = 35
		'
		'StatusBarPanel4
		'
		Me.StatusBarPanel4.Alignment = System.Windows.Forms.HorizontalAlignment.Center
		Me.StatusBarPanel4.MinWidth = 35
		Me.StatusBarPanel4.Name = "StatusBarPanel4"
		Me.StatusBarPanel4.Width = 35
		'
		'StatusBarPanel5
		'
		Me.StatusBarPanel5.BorderStyle = System.Windows.Forms.StatusBarPanelBorderStyle.None
		Me.StatusBarPanel5.MinWidth = 35
		Me.StatusBarPanel5.Name = "StatusBarPanel5"
		Me.StatusBarPanel5.Width = 35
		'
		'TimerLocks
		'
		Me.TimerLocks.Enabled = True
		'
		'BoutonsToolbar
		'
		Me.BoutonsToolbar.ImageStream = CType(resources.GetObject("BoutonsToolbar.ImageStream"), System.Windows.Forms.ImageListStreamer)
		Me.BoutonsToolbar.TransparentColor = System.Drawing.Color.Maroon
		Me.BoutonsToolbar.Images.SetKeyName(0, "")
		Me.BoutonsToolbar.Images.SetKeyName(1, "")
		Me.BoutonsToolbar.Images.SetKeyName(2, "")
		Me.BoutonsToolbar.Images.SetKeyName(3, "")
		Me.BoutonsToolbar.Images.SetKeyName(4, "")
		Me.BoutonsToolbar.Images.SetKeyName(5, "")
		Me.BoutonsToolbar.Images.SetKeyName(6, "")
		Me.BoutonsToolbar.Images.SetKeyName(7, "")
		Me.BoutonsToolbar.Images.SetKeyName(8, "")
		Me.BoutonsToolbar.Images.SetKeyName(9, "")
		Me.BoutonsToolbar.Images.SetKeyName(10, "")
		Me.BoutonsToolbar.Images.SetKeyName(11, "")
		Me.BoutonsToolbar.Images.SetKeyName(12, "")
		Me.BoutonsToolbar.Images.SetKeyName(13, "")
		Me.BoutonsToolbar.Images.SetKeyName(14, "")
		Me.BoutonsToolbar.Images.SetKeyName(15, "")
		Me.BoutonsToolbar.Images.SetKeyName(16, "")
		Me.BoutonsToolbar.Images.SetKeyName(17, "")
		Me.BoutonsToolbar.Images.SetKeyName(18, "")
		Me.BoutonsToolbar.Images.SetKeyName(19, "")
		Me.BoutonsToolbar.Images.SetKeyName(20, "")
		Me.BoutonsToolbar.Images.SetKeyName(21, "")
		Me.BoutonsToolbar.Images.SetKeyName(22, "")
		Me.BoutonsToolbar.Images.SetKeyName(23, "")
		'
		'ImageList1
		'
		Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
		Me.ImageList1.TransparentColor = System.Drawing.Color.White
		Me.ImageList1.Images.SetKeyName(0, "AGLOGO.BMP")
		'
		'PanelFond
		'
		Me.PanelFond.BackColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(166, Byte), Integer), CType(CType(238, Byte), Integer))
		Me.PanelFond.Location = New System.Drawing.Point(12, 255)
		Me.PanelFond.Name = "PanelFond"
		Me.PanelFond.Size = New System.Drawing.Size(257, 108)
		Me.PanelFond.TabIndex = 5
		'
		'MenuStrip1
		'
		Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ComptabilitéToolStripMenuItem, Me.ImmobilisationsToolStripMenuItem, Me.StatistiquesToolStripMenuItem, Me.TablesToolStripMenuItem, Me.SystèmeToolStripMenuItem, Me.OutilsToolStripMenuItem, Me.DéveloppementToolStripMenuItem, Me.AideToolStripMenuItem})
		Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
		Me.MenuStrip1.Name = "MenuStrip1"
		Me.MenuStrip1.Size = New System.Drawing.Size(821, 24)
		Me.MenuStrip1.TabIndex = 7
		Me.MenuStrip1.Text = "MenuStrip1"
		'
		'ComptabilitéToolStripMenuItem
		'
		Me.ComptabilitéToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaisieDesÉcrituresToolStripMenuItem, Me.RemisesEnBanqueToolStripMenuItem, Me.TierspayantEtPaiementsDifférésToolStripMenuItem, Me.ToolStripMenuItem1, Me.ValidationDuBrouillardToolStripMenuItem, Me.ToolStripMenuItem2, Me.PointageCaisseEtBanquesToolStripMenuItem, Me.ToolStripMenuItem3, Me.ConsultationsÉcranToolStripMenuItem, Me.JournauxEtLivresComptablesToolStripMenuItem, Me.DéclarationFiscale2035ToolStripMenuItem, Me.BalancesToolStripMenuItem, Me.AnalysesAnnuellesToolStripMenuItem, Me.ToolStripMenuItem4, Me.ClôtureAnnuelleToolStripMenuItem, Me.ToolStripMenuItem5, Me.QuitterAg2035ToolStripMenuItem})
		Me.ComptabilitéToolStripMenuItem.Name = "ComptabilitéToolStripMenuItem"
		Me.ComptabilitéToolStripMenuItem.Size = New System.Drawing.Size(88, 20)
		Me.ComptabilitéToolStripMenuItem.Text = "&Comptabilité"
		'
		'SaisieDesÉcrituresToolStripMenuItem
		'
		Me.SaisieDesÉcrituresToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DépensesToolStripMenuItem, Me.ActesMédicauxToolStripMenuItem, Me.AutresrecettesToolStripMenuItem, Me.VirementsinternesToolStripMenuItem, Me.TransfertsDeCompteÀCompteToolStripMenuItem, Me.RemboursementEmpruntsToolStripMenuItem, Me.VéhiculesEtFraisKilométriquesToolStripMenuItem, Me.FraisDeRepasToolStripMenuItem, Me.ToolStripMenuItem6, Me.VisualisationsDeContrôleToolStripMenuItem, Me.EditionsDeContrôleToolStripMenuItem})
		Me.SaisieDesÉcrituresToolStripMenuItem.Name = "SaisieDesÉcrituresToolStripMenuItem"
		Me.SaisieDesÉcrituresToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
		Me.SaisieDesÉcrituresToolStripMenuItem.Text = "&Saisie des écritures"
		'
		'DépensesToolStripMenuItem
		'
		Me.DépensesToolStripMenuItem.Name = "DépensesToolStripMenuItem"
		Me.DépensesToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
		Me.DépensesToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
		Me.DépensesToolStripMenuItem.Text = "&Dépenses"
		'
		'ActesMédicauxToolStripMenuItem
		'
		Me.ActesMédicauxToolStripMenuItem.Name = "ActesMédicauxToolStripMenuItem"
		Me.ActesMédicauxToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
		Me.ActesMédicauxToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
		Me.ActesMédicauxToolStripMenuItem.Text = "&Actes médicaux"
		'
		'AutresrecettesToolStripMenuItem
		'
		Me.AutresrecettesToolStripMenuItem.Name = "AutresrecettesToolStripMenuItem"
		Me.AutresrecettesToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
		Me.AutresrecettesToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
		Me.AutresrecettesToolStripMenuItem.Text = "Autres &recettes"
		'
		'VirementsinternesToolStripMenuItem
		'
		Me.VirementsinternesToolStripMenuItem.Name = "VirementsinternesToolStripMenuItem"
		Me.VirementsinternesToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.I), System.Windows.Forms.Keys)
		Me.VirementsinternesToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
		Me.VirementsinternesToolStripMenuItem.Text = "Virements &internes"
		'
		'TransfertsDeCompteÀCompteToolStripMenuItem
		'
		Me.TransfertsDeCompteÀCompteToolStripMenuItem.Name = "TransfertsDeCompteÀCompteToolStripMenuItem"
		Me.TransfertsDeCompteÀCompteToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
		Me.TransfertsDeCompteÀCompteToolStripMenuItem.Text = "&Transferts de compte à compte"
		'
		'RemboursementEmpruntsToolStripMenuItem
		'
		Me.RemboursementEmpruntsToolStripMenuItem.Name = "RemboursementEmpruntsToolStripMenuItem"
		Me.RemboursementEmpruntsToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
		Me.RemboursementEmpruntsToolStripMenuItem.Text = "Remboursement emprunts"
		'
		'VéhiculesEtFraisKilométriquesToolStripMenuItem
		'
		Me.VéhiculesEtFraisKilométriquesToolStripMenuItem.Name = "VéhiculesEtFraisKilométriquesToolStripMenuItem"
		Me.VéhiculesEtFraisKilométriquesToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
		Me.VéhiculesEtFraisKilométriquesToolStripMenuItem.Text = "Véhicules et frais kilométriques"
		'
		'FraisDeRepasToolStripMenuItem
		'
		Me.FraisDeRepasToolStripMenuItem.Name = "FraisDeRepasToolStripMenuItem"
		Me.FraisDeRepasToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
		Me.FraisDeRepasToolStripMenuItem.Text = "Frais de repas"
		'
		'ToolStripMenuItem6
		'
		Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
		Me.ToolStripMenuItem6.Size = New System.Drawing.Size(235, 6)
		'
		'VisualisationsDeContrôleToolStripMenuItem
		'
		Me.VisualisationsDeContrôleToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InterrogationParcompteToolStripMenuItem, Me.RechercheDécrituresToolStripMenuItem})
		Me.VisualisationsDeContrôleToolStripMenuItem.Name = "VisualisationsDeContrôleToolStripMenuItem"
		Me.VisualisationsDeContrôleToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
		Me.VisualisationsDeContrôleToolStripMenuItem.Text = "&Visualisations de contrôle"
		'
		'InterrogationParcompteToolStripMenuItem
		'
		Me.InterrogationParcompteToolStripMenuItem.Name = "InterrogationParcompteToolStripMenuItem"
		Me.InterrogationParcompteToolStripMenuItem.Size = New System.Drawing.Size(292, 22)
		Me.InterrogationParcompteToolStripMenuItem.Text = "Interrogation par &compte ou par rubrique"
		'
		'RechercheDécrituresToolStripMenuItem
		'
		Me.RechercheDécrituresToolStripMenuItem.Name = "RechercheDécrituresToolStripMenuItem"
		Me.RechercheDécrituresToolStripMenuItem.Size = New System.Drawing.Size(292, 22)
		Me.RechercheDécrituresToolStripMenuItem.Text = "&Recherche d'écritures"
		'
		'EditionsDeContrôleToolStripMenuItem
		'
		Me.EditionsDeContrôleToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DesdépensesToolStripMenuItem, Me.DesactesMédicauxToolStripMenuItem, Me.DesAutresrecettesToolStripMenuItem, Me.ToolStripMenuItem21, Me.ParcompteDeTrésorerieToolStripMenuItem, Me.ParCompteDenomenclatureToolStripMenuItem, Me.ParRubrique2035ToolStripMenuItem})
		Me.EditionsDeContrôleToolStripMenuItem.Name = "EditionsDeContrôleToolStripMenuItem"
		Me.EditionsDeContrôleToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
		Me.EditionsDeContrôleToolStripMenuItem.Text = "&Editions de contrôle"
		'
		'DesdépensesToolStripMenuItem
		'
		Me.DesdépensesToolStripMenuItem.Name = "DesdépensesToolStripMenuItem"
		Me.DesdépensesToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
		Me.DesdépensesToolStripMenuItem.Text = "Des &dépenses"
		'
		'DesactesMédicauxToolStripMenuItem
		'
		Me.DesactesMédicauxToolStripMenuItem.Name = "DesactesMédicauxToolStripMenuItem"
		Me.DesactesMédicauxToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
		Me.DesactesMédicauxToolStripMenuItem.Text = "Des &actes médicaux"
		'
		'DesAutresrecettesToolStripMenuItem
		'
		Me.DesAutresrecettesToolStripMenuItem.Name = "DesAutresrecettesToolStripMenuItem"
		Me.DesAutresrecettesToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
		Me.DesAutresrecettesToolStripMenuItem.Text = "Des autres &recettes"
		'
		'ToolStripMenuItem21
		'
		Me.ToolStripMenuItem21.Name = "ToolStripMenuItem21"
		Me.ToolStripMenuItem21.Size = New System.Drawing.Size(225, 6)
		'
		'ParcompteDeTrésorerieToolStripMenuItem
		'
		Me.ParcompteDeTrésorerieToolStripMenuItem.Name = "ParcompteDeTrésorerieToolStripMenuItem"
		Me.ParcompteDeTrésorerieToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
		Me.ParcompteDeTrésorerieToolStripMenuItem.Text = "Par &compte de trésorerie"
		'
		'ParCompteDenomenclatureToolStripMenuItem
		'
		Me.ParCompteDenomenclatureToolStripMenuItem.Name = "ParCompteDenomenclatureToolStripMenuItem"
		Me.ParCompteDenomenclatureToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
		Me.ParCompteDenomenclatureToolStripMenuItem.Text = "Par compte de &nomenclature"
		'
		'ParRubrique2035ToolStripMenuItem
		'
		Me.ParRubrique2035ToolStripMenuItem.Name = "ParRubrique2035ToolStripMenuItem"
		Me.ParRubrique2035ToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
		Me.ParRubrique2035ToolStripMenuItem.Text = "Par r&ubrique 2035"
		'
		'RemisesEnBanqueToolStripMenuItem
		'
		Me.RemisesEnBanqueToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ChèquesEtCartesBancairesToolStripMenuItem, Me.EspècesToolStripMenuItem, Me.RééditionDuneRemiseToolStripMenuItem})
		Me.RemisesEnBanqueToolStripMenuItem.Name = "RemisesEnBanqueToolStripMenuItem"
		Me.RemisesEnBanqueToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
		Me.RemisesEnBanqueToolStripMenuItem.Text = "&Remises en banque"
		'
		'ChèquesEtCartesBancairesToolStripMenuItem
		'
		Me.ChèquesEtCartesBancairesToolStripMenuItem.Name = "ChèquesEtCartesBancairesToolStripMenuItem"
		Me.ChèquesEtCartesBancairesToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
		Me.ChèquesEtCartesBancairesToolStripMenuItem.Size = New System.Drawing.Size(261, 22)
		Me.ChèquesEtCartesBancairesToolStripMenuItem.Text = "&Chèques et cartes bancaires"
		'
		'EspècesToolStripMenuItem
		'
		Me.EspècesToolStripMenuItem.Name = "EspècesToolStripMenuItem"
		Me.EspècesToolStripMenuItem.Size = New System.Drawing.Size(261, 22)
		Me.EspècesToolStripMenuItem.Text = "&Espèces"
		'
		'RééditionDuneRemiseToolStripMenuItem
		'
		Me.RééditionDuneRemiseToolStripMenuItem.Name = "RééditionDuneRemiseToolStripMenuItem"
		Me.RééditionDuneRemiseToolStripMenuItem.Size = New System.Drawing.Size(261, 22)
		Me.RééditionDuneRemiseToolStripMenuItem.Text = "Réédition d'une remise"
		'
		'TierspayantEtPaiementsDifférésToolStripMenuItem
		'
		Me.TierspayantEtPaiementsDifférésToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SuiviEttraitementToolStripMenuItem, Me.SuiviEtTraitementNOEMIEToolStripMenuItem, Me.EditionDesTierspayantDusToolStripMenuItem})
		Me.TierspayantEtPaiementsDifférésToolStripMenuItem.Name = "TierspayantEtPaiementsDifférésToolStripMenuItem"
		Me.TierspayantEtPaiementsDifférésToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
		Me.TierspayantEtPaiementsDifférésToolStripMenuItem.Text = "&Tiers-payant et paiements différés"
		'
		'SuiviEttraitementToolStripMenuItem
		'
		Me.SuiviEttraitementToolStripMenuItem.Name = "SuiviEttraitementToolStripMenuItem"
		Me.SuiviEttraitementToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
		Me.SuiviEttraitementToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
		Me.SuiviEttraitementToolStripMenuItem.Text = "Suivi et &traitement"
		'
		'SuiviEtTraitementNOEMIEToolStripMenuItem
		'
		Me.SuiviEtTraitementNOEMIEToolStripMenuItem.Name = "SuiviEtTraitementNOEMIEToolStripMenuItem"
		Me.SuiviEtTraitementNOEMIEToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
		Me.SuiviEtTraitementNOEMIEToolStripMenuItem.Text = "Suivi et traitement NOEMIE"
		'
		'EditionDesTierspayantDusToolStripMenuItem
		'
		Me.EditionDesTierspayantDusToolStripMenuItem.Name = "EditionDesTierspayantDusToolStripMenuItem"
		Me.EditionDesTierspayantDusToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
		Me.EditionDesTierspayantDusToolStripMenuItem.Text = "&Edition des tiers-payant dus"
		'
		'ToolStripMenuItem1
		'
		Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
		Me.ToolStripMenuItem1.Size = New System.Drawing.Size(250, 6)
		'
		'ValidationDuBrouillardToolStripMenuItem
		'
		Me.ValidationDuBrouillardToolStripMenuItem.Name = "ValidationDuBrouillardToolStripMenuItem"
		Me.ValidationDuBrouillardToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
		Me.ValidationDuBrouillardToolStripMenuItem.Text = "&Validation du brouillard"
		'
		'ToolStripMenuItem2
		'
		Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
		Me.ToolStripMenuItem2.Size = New System.Drawing.Size(250, 6)
		'
		'PointageCaisseEtBanquesToolStripMenuItem
		'
		Me.PointageCaisseEtBanquesToolStripMenuItem.Name = "PointageCaisseEtBanquesToolStripMenuItem"
		Me.PointageCaisseEtBanquesToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F8
		Me.PointageCaisseEtBanquesToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
		Me.PointageCaisseEtBanquesToolStripMenuItem.Text = "&Pointage caisse et banque(s)"
		'
		'ToolStripMenuItem3
		'
		Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
		Me.ToolStripMenuItem3.Size = New System.Drawing.Size(250, 6)
		'
		'ConsultationsÉcranToolStripMenuItem
		'
		Me.ConsultationsÉcranToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DépensesComptabiliséesToolStripMenuItem, Me.ActesMédicauxComptabilisésToolStripMenuItem, Me.AutresrecettesComptabiliséesToolStripMenuItem, Me.ToolStripMenuItem7, Me.InterrogationParcompteToolStripMenuItem1, Me.RechercheDécrituresToolStripMenuItem1})
		Me.ConsultationsÉcranToolStripMenuItem.Name = "ConsultationsÉcranToolStripMenuItem"
		Me.ConsultationsÉcranToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
		Me.ConsultationsÉcranToolStripMenuItem.Text = "&Consultations écran"
		'
		'DépensesComptabiliséesToolStripMenuItem
		'
		Me.DépensesComptabiliséesToolStripMenuItem.Name = "DépensesComptabiliséesToolStripMenuItem"
		Me.DépensesComptabiliséesToolStripMenuItem.Size = New System.Drawing.Size(292, 22)
		Me.DépensesComptabiliséesToolStripMenuItem.Text = "&Dépenses comptabilisées"
		'
		'ActesMédicauxComptabilisésToolStripMenuItem
		'
		Me.ActesMédicauxComptabilisésToolStripMenuItem.Name = "ActesMédicauxComptabilisésToolStripMenuItem"
		Me.ActesMédicauxComptabilisésToolStripMenuItem.Size = New System.Drawing.Size(292, 22)
		Me.ActesMédicauxComptabilisésToolStripMenuItem.Text = "&Actes médicaux comptabilisés"
		'
		'AutresrecettesComptabiliséesToolStripMenuItem
		'
		Me.AutresrecettesComptabiliséesToolStripMenuItem.Name = "AutresrecettesComptabiliséesToolStripMenuItem"
		Me.AutresrecettesComptabiliséesToolStripMenuItem.Size = New System.Drawing.Size(292, 22)
		Me.AutresrecettesComptabiliséesToolStripMenuItem.Text = "Autres &recettes comptabilisées"
		'
		'ToolStripMenuItem7
		'
		Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
		Me.ToolStripMenuItem7.Size = New System.Drawing.Size(289, 6)
		'
		'InterrogationParcompteToolStripMenuItem1
		'
		Me.InterrogationParcompteToolStripMenuItem1.Name = "InterrogationParcompteToolStripMenuItem1"
		Me.InterrogationParcompteToolStripMenuItem1.Size = New System.Drawing.Size(292, 22)
		Me.InterrogationParcompteToolStripMenuItem1.Text = "Interrogation par &compte ou par rubrique"
		'
		'RechercheDécrituresToolStripMenuItem1
		'
		Me.RechercheDécrituresToolStripMenuItem1.Name = "RechercheDécrituresToolStripMenuItem1"
		Me.RechercheDécrituresToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys)
		Me.RechercheDécrituresToolStripMenuItem1.Size = New System.Drawing.Size(292, 22)
		Me.RechercheDécrituresToolStripMenuItem1.Text = "R&echerche d'écritures"
		'
		'JournauxEtLivresComptablesToolStripMenuItem
		'
		Me.JournauxEtLivresComptablesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.JournalDeTrésoreriedépensesToolStripMenuItem, Me.JournalDeTrésorerierecettesToolStripMenuItem, Me.ToolStripMenuItem8, Me.LivresDeCaisseEtBanquesToolStripMenuItem, Me.GrandLivreDesComptesToolStripMenuItem, Me.GrandLivreDesComptesparRubrique2035ToolStripMenuItem})
		Me.JournauxEtLivresComptablesToolStripMenuItem.Name = "JournauxEtLivresComptablesToolStripMenuItem"
		Me.JournauxEtLivresComptablesToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
		Me.JournauxEtLivresComptablesToolStripMenuItem.Text = "&Journaux et livres comptables"
		'
		'JournalDeTrésoreriedépensesToolStripMenuItem
		'
		Me.JournalDeTrésoreriedépensesToolStripMenuItem.Name = "JournalDeTrésoreriedépensesToolStripMenuItem"
		Me.JournalDeTrésoreriedépensesToolStripMenuItem.Size = New System.Drawing.Size(296, 22)
		Me.JournalDeTrésoreriedépensesToolStripMenuItem.Text = "Journal de trésorerie : &dépenses"
		'
		'JournalDeTrésorerierecettesToolStripMenuItem
		'
		Me.JournalDeTrésorerierecettesToolStripMenuItem.Name = "JournalDeTrésorerierecettesToolStripMenuItem"
		Me.JournalDeTrésorerierecettesToolStripMenuItem.Size = New System.Drawing.Size(296, 22)
		Me.JournalDeTrésorerierecettesToolStripMenuItem.Text = "Journal de trésorerie : &recettes"
		'
		'ToolStripMenuItem8
		'
		Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
		Me.ToolStripMenuItem8.Size = New System.Drawing.Size(293, 6)
		'
		'LivresDeCaisseEtBanquesToolStripMenuItem
		'
		Me.LivresDeCaisseEtBanquesToolStripMenuItem.Name = "LivresDeCaisseEtBanquesToolStripMenuItem"
		Me.LivresDeCaisseEtBanquesToolStripMenuItem.Size = New System.Drawing.Size(296, 22)
		Me.LivresDeCaisseEtBanquesToolStripMenuItem.Text = "&Livres de caisse et banques"
		'
		'GrandLivreDesComptesToolStripMenuItem
		'
		Me.GrandLivreDesComptesToolStripMenuItem.Name = "GrandLivreDesComptesToolStripMenuItem"
		Me.GrandLivreDesComptesToolStripMenuItem.Size = New System.Drawing.Size(296, 22)
		Me.GrandLivreDesComptesToolStripMenuItem.Text = "&Grand livre des comptes"
		'
		'GrandLivreDesComptesparRubrique2035ToolStripMenuItem
		'
		Me.GrandLivreDesComptesparRubrique2035ToolStripMenuItem.Name = "GrandLivreDesComptesparRubrique2035ToolStripMenuItem"
		Me.GrandLivreDesComptesparRubrique2035ToolStripMenuItem.Size = New System.Drawing.Size(296, 22)
		Me.GrandLivreDesComptesparRubrique2035ToolStripMenuItem.Text = "Grand livre des comptes &par rubrique 2035"
		'
		'DéclarationFiscale2035ToolStripMenuItem
		'
		Me.DéclarationFiscale2035ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImpressionDubrouillonDeLaDéclaration2035ToolStripMenuItem, Me.ToolStripMenuItem9, Me.ImpressionDesTableauxOGToolStripMenuItem, Me.TéléchargementFormulaire2035DesRevenus2004ToolStripMenuItem, Me.ImpressionDéclaration2035DesRevenus2004ToolStripMenuItem, Me.ToolStripMenuItem27, Me.ToolStripSeparator7, Me.ExportationDesÉcrituresComptablesToolStripMenuItem, Me.AccèsAuSiteInternetOutilDeContrôleDGFiPToolStripMenuItem})
		Me.DéclarationFiscale2035ToolStripMenuItem.Name = "DéclarationFiscale2035ToolStripMenuItem"
		Me.DéclarationFiscale2035ToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
		Me.DéclarationFiscale2035ToolStripMenuItem.Text = "&Déclaration fiscale 2035"
		'
		'ImpressionDubrouillonDeLaDéclaration2035ToolStripMenuItem
		'
		Me.ImpressionDubrouillonDeLaDéclaration2035ToolStripMenuItem.Name = "ImpressionDubrouillonDeLaDéclaration2035ToolStripMenuItem"
		Me.ImpressionDubrouillonDeLaDéclaration2035ToolStripMenuItem.Size = New System.Drawing.Size(360, 22)
		Me.ImpressionDubrouillonDeLaDéclaration2035ToolStripMenuItem.Text = "Impression du &brouillon de la déclaration 2035"
		'
		'ToolStripMenuItem9
		'
		Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
		Me.ToolStripMenuItem9.Size = New System.Drawing.Size(357, 6)
		'
		'ImpressionDesTableauxOGToolStripMenuItem
		'
		Me.ImpressionDesTableauxOGToolStripMenuItem.Name = "ImpressionDesTableauxOGToolStripMenuItem"
		Me.ImpressionDesTableauxOGToolStripMenuItem.Size = New System.Drawing.Size(360, 22)
		Me.ImpressionDesTableauxOGToolStripMenuItem.Text = "Impression des tableaux &OG"
		'
		'TéléchargementFormulaire2035DesRevenus2004ToolStripMenuItem
		'
		Me.TéléchargementFormulaire2035DesRevenus2004ToolStripMenuItem.Name = "TéléchargementFormulaire2035DesRevenus2004ToolStripMenuItem"
		Me.TéléchargementFormulaire2035DesRevenus2004ToolStripMenuItem.Size = New System.Drawing.Size(360, 22)
		Me.TéléchargementFormulaire2035DesRevenus2004ToolStripMenuItem.Text = "&Téléchargement formulaire 2035 des revenus %ANNEE"
		'
		'ImpressionDéclaration2035DesRevenus2004ToolStripMenuItem
		'
		Me.ImpressionDéclaration2035DesRevenus2004ToolStripMenuItem.Name = "ImpressionDéclaration2035DesRevenus2004ToolStripMenuItem"
		Me.ImpressionDéclaration2035DesRevenus2004ToolStripMenuItem.Size = New System.Drawing.Size(360, 22)
		Me.ImpressionDéclaration2035DesRevenus2004ToolStripMenuItem.Text = "&Impression déclaration 2035 des revenus %ANNEE"
		'
		'ToolStripMenuItem27
		'
		Me.ToolStripMenuItem27.Name = "ToolStripMenuItem27"
		Me.ToolStripMenuItem27.Size = New System.Drawing.Size(357, 6)
		'
		'ToolStripSeparator7
		'
		Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
		Me.ToolStripSeparator7.Size = New System.Drawing.Size(357, 6)
		'
		'ExportationDesÉcrituresComptablesToolStripMenuItem
		'
		Me.ExportationDesÉcrituresComptablesToolStripMenuItem.Name = "ExportationDesÉcrituresComptablesToolStripMenuItem"
		Me.ExportationDesÉcrituresComptablesToolStripMenuItem.Size = New System.Drawing.Size(360, 22)
		Me.ExportationDesÉcrituresComptablesToolStripMenuItem.Text = "&Exportation Fichier des Ecritures Comptables (FEC)"
		'
		'BalancesToolStripMenuItem
		'
		Me.BalancesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BalanceDetrésorerieToolStripMenuItem, Me.BalanceDescomptesToolStripMenuItem, Me.ExportationDeLaBalanceToolStripMenuItem})
		Me.BalancesToolStripMenuItem.Name = "BalancesToolStripMenuItem"
		Me.BalancesToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
		Me.BalancesToolStripMenuItem.Text = "&Balances"
		'
		'BalanceDetrésorerieToolStripMenuItem
		'
		Me.BalanceDetrésorerieToolStripMenuItem.Name = "BalanceDetrésorerieToolStripMenuItem"
		Me.BalanceDetrésorerieToolStripMenuItem.Size = New System.Drawing.Size(206, 22)
		Me.BalanceDetrésorerieToolStripMenuItem.Text = "Balance de &trésorerie"
		'
		'BalanceDescomptesToolStripMenuItem
		'
		Me.BalanceDescomptesToolStripMenuItem.Name = "BalanceDescomptesToolStripMenuItem"
		Me.BalanceDescomptesToolStripMenuItem.Size = New System.Drawing.Size(206, 22)
		Me.BalanceDescomptesToolStripMenuItem.Text = "Balance des &comptes"
		'
		'ExportationDeLaBalanceToolStripMenuItem
		'
		Me.ExportationDeLaBalanceToolStripMenuItem.Name = "ExportationDeLaBalanceToolStripMenuItem"
		Me.ExportationDeLaBalanceToolStripMenuItem.Size = New System.Drawing.Size(206, 22)
		Me.ExportationDeLaBalanceToolStripMenuItem.Text = "Exportation de la balance"
		'
		'AnalysesAnnuellesToolStripMenuItem
		'
		Me.AnalysesAnnuellesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DescomptesNomenclatureToolStripMenuItem, Me.Desrubriques2035ToolStripMenuItem})
		Me.AnalysesAnnuellesToolStripMenuItem.Name = "AnalysesAnnuellesToolStripMenuItem"
		Me.AnalysesAnnuellesToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
		Me.AnalysesAnnuellesToolStripMenuItem.Text = "&Analyses annuelles"
		'
		'DescomptesNomenclatureToolStripMenuItem
		'
		Me.DescomptesNomenclatureToolStripMenuItem.Name = "DescomptesNomenclatureToolStripMenuItem"
		Me.DescomptesNomenclatureToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
		Me.DescomptesNomenclatureToolStripMenuItem.Text = "Des &comptes"
		'
		'Desrubriques2035ToolStripMenuItem
		'
		Me.Desrubriques2035ToolStripMenuItem.Name = "Desrubriques2035ToolStripMenuItem"
		Me.Desrubriques2035ToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
		Me.Desrubriques2035ToolStripMenuItem.Text = "Des &rubriques 2035"
		'
		'ToolStripMenuItem4
		'
		Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
		Me.ToolStripMenuItem4.Size = New System.Drawing.Size(250, 6)
		'
		'ClôtureAnnuelleToolStripMenuItem
		'
		Me.ClôtureAnnuelleToolStripMenuItem.Name = "ClôtureAnnuelleToolStripMenuItem"
		Me.ClôtureAnnuelleToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
		Me.ClôtureAnnuelleToolStripMenuItem.Text = "Clôt&ure annuelle"
		'
		'ToolStripMenuItem5
		'
		Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
		Me.ToolStripMenuItem5.Size = New System.Drawing.Size(250, 6)
		'
		'QuitterAg2035ToolStripMenuItem
		'
		Me.QuitterAg2035ToolStripMenuItem.Name = "QuitterAg2035ToolStripMenuItem"
		Me.QuitterAg2035ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
		Me.QuitterAg2035ToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
		Me.QuitterAg2035ToolStripMenuItem.Text = "&Quitter Valreren"
		'
		'ImmobilisationsToolStripMenuItem
		'
		Me.ImmobilisationsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FichesDimmobilisationsToolStripMenuItem, Me.EditionDesFichesDimmobilisationsToolStripMenuItem, Me.ListeDesImmobilisationsToolStripMenuItem, Me.TableauAnnuelDesAmmortissementsToolStripMenuItem})
		Me.ImmobilisationsToolStripMenuItem.Name = "ImmobilisationsToolStripMenuItem"
		Me.ImmobilisationsToolStripMenuItem.Size = New System.Drawing.Size(104, 20)
		Me.ImmobilisationsToolStripMenuItem.Text = "&Immobilisations"
		'
		'FichesDimmobilisationsToolStripMenuItem
		'
		Me.FichesDimmobilisationsToolStripMenuItem.Name = "FichesDimmobilisationsToolStripMenuItem"
		Me.FichesDimmobilisationsToolStripMenuItem.Size = New System.Drawing.Size(273, 22)
		Me.FichesDimmobilisationsToolStripMenuItem.Text = "&Fiches d'immobilisations"
		'
		'EditionDesFichesDimmobilisationsToolStripMenuItem
		'
		Me.EditionDesFichesDimmobilisationsToolStripMenuItem.Name = "EditionDesFichesDimmobilisationsToolStripMenuItem"
		Me.EditionDesFichesDimmobilisationsToolStripMenuItem.Size = New System.Drawing.Size(273, 22)
		Me.EditionDesFichesDimmobilisationsToolStripMenuItem.Text = "&Edition des fiches d'immobilisations"
		'
		'ListeDesImmobilisationsToolStripMenuItem
		'
		Me.ListeDesImmobilisationsToolStripMenuItem.Name = "ListeDesImmobilisationsToolStripMenuItem"
		Me.ListeDesImmobilisationsToolStripMenuItem.Size = New System.Drawing.Size(273, 22)
		Me.ListeDesImmobilisationsToolStripMenuItem.Text = "&Liste des immobilisations"
		'
		'TableauAnnuelDesAmmortissementsToolStripMenuItem
		'
		Me.TableauAnnuelDesAmmortissementsToolStripMenuItem.Name = "TableauAnnuelDesAmmortissementsToolStripMenuItem"
		Me.TableauAnnuelDesAmmortissementsToolStripMenuItem.Size = New System.Drawing.Size(273, 22)
		Me.TableauAnnuelDesAmmortissementsToolStripMenuItem.Text = "&Tableau annuel des ammortissements"
		'
		'StatistiquesToolStripMenuItem
		'
		Me.StatistiquesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditionDesTierspayantTraitésToolStripMenuItem, Me.JournalDactivitéMédicaleToolStripMenuItem, Me.ChiffreDaffairesJournalierToolStripMenuItem, Me.ToolStripMenuItem10, Me.CumulDesActesPartypeDacteToolStripMenuItem, Me.CumulDesActesParCompteDeTrésorerieToolStripMenuItem, Me.ListeDesActesParTypeDacteToolStripMenuItem, Me.ToolStripMenuItem11, Me.TableauAnnuelParCompteDeTrésorerieToolStripMenuItem, Me.TableauAnnuelDesCumulsDactesToolStripMenuItem, Me.TableauAnnuelDesCumulsDecoefficientsToolStripMenuItem})
		Me.StatistiquesToolStripMenuItem.Name = "StatistiquesToolStripMenuItem"
		Me.StatistiquesToolStripMenuItem.Size = New System.Drawing.Size(79, 20)
		Me.StatistiquesToolStripMenuItem.Text = "&Statistiques"
		'
		'EditionDesTierspayantTraitésToolStripMenuItem
		'
		Me.EditionDesTierspayantTraitésToolStripMenuItem.Name = "EditionDesTierspayantTraitésToolStripMenuItem"
		Me.EditionDesTierspayantTraitésToolStripMenuItem.Size = New System.Drawing.Size(297, 22)
		Me.EditionDesTierspayantTraitésToolStripMenuItem.Text = "&Edition des tiers-payant traités"
		'
		'JournalDactivitéMédicaleToolStripMenuItem
		'
		Me.JournalDactivitéMédicaleToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConsultationToolStripMenuItem, Me.ImpressionToolStripMenuItem})
		Me.JournalDactivitéMédicaleToolStripMenuItem.Name = "JournalDactivitéMédicaleToolStripMenuItem"
		Me.JournalDactivitéMédicaleToolStripMenuItem.Size = New System.Drawing.Size(297, 22)
		Me.JournalDactivitéMédicaleToolStripMenuItem.Text = "&Journal d'activité médicale"
		'
		'ConsultationToolStripMenuItem
		'
		Me.ConsultationToolStripMenuItem.Name = "ConsultationToolStripMenuItem"
		Me.ConsultationToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
		Me.ConsultationToolStripMenuItem.Text = "&Consultation"
		'
		'ImpressionToolStripMenuItem
		'
		Me.ImpressionToolStripMenuItem.Name = "ImpressionToolStripMenuItem"
		Me.ImpressionToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
		Me.ImpressionToolStripMenuItem.Text = "&Impression"
		'
		'ChiffreDaffairesJournalierToolStripMenuItem
		'
		Me.ChiffreDaffairesJournalierToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConsultationToolStripMenuItem1, Me.ImpressionToolStripMenuItem1})
		Me.ChiffreDaffairesJournalierToolStripMenuItem.Name = "ChiffreDaffairesJournalierToolStripMenuItem"
		Me.ChiffreDaffairesJournalierToolStripMenuItem.Size = New System.Drawing.Size(297, 22)
		Me.ChiffreDaffairesJournalierToolStripMenuItem.Text = "Chiffre d'a&ffaires journalier"
		'
		'ConsultationToolStripMenuItem1
		'
		Me.ConsultationToolStripMenuItem1.Name = "ConsultationToolStripMenuItem1"
		Me.ConsultationToolStripMenuItem1.Size = New System.Drawing.Size(142, 22)
		Me.ConsultationToolStripMenuItem1.Text = "&Consultation"
		'
		'ImpressionToolStripMenuItem1
		'
		Me.ImpressionToolStripMenuItem1.Name = "ImpressionToolStripMenuItem1"
		Me.ImpressionToolStripMenuItem1.Size = New System.Drawing.Size(142, 22)
		Me.ImpressionToolStripMenuItem1.Text = "&Impression"
		'
		'ToolStripMenuItem10
		'
		Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
		Me.ToolStripMenuItem10.Size = New System.Drawing.Size(294, 6)
		'
		'CumulDesActesPartypeDacteToolStripMenuItem
		'
		Me.CumulDesActesPartypeDacteToolStripMenuItem.Name = "CumulDesActesPartypeDacteToolStripMenuItem"
		Me.CumulDesActesPartypeDacteToolStripMenuItem.Size = New System.Drawing.Size(297, 22)
		Me.CumulDesActesPartypeDacteToolStripMenuItem.Text = "Cumul des actes par &type d'acte"
		'
		'CumulDesActesParCompteDeTrésorerieToolStripMenuItem
		'
		Me.CumulDesActesParCompteDeTrésorerieToolStripMenuItem.Name = "CumulDesActesParCompteDeTrésorerieToolStripMenuItem"
		Me.CumulDesActesParCompteDeTrésorerieToolStripMenuItem.Size = New System.Drawing.Size(297, 22)
		Me.CumulDesActesParCompteDeTrésorerieToolStripMenuItem.Text = "Cumul des actes par c&ompte de trésorerie"
		'
		'ListeDesActesParTypeDacteToolStripMenuItem
		'
		Me.ListeDesActesParTypeDacteToolStripMenuItem.Name = "ListeDesActesParTypeDacteToolStripMenuItem"
		Me.ListeDesActesParTypeDacteToolStripMenuItem.Size = New System.Drawing.Size(297, 22)
		Me.ListeDesActesParTypeDacteToolStripMenuItem.Text = "&Liste des actes par type d'acte"
		'
		'ToolStripMenuItem11
		'
		Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
		Me.ToolStripMenuItem11.Size = New System.Drawing.Size(294, 6)
		'
		'TableauAnnuelParCompteDeTrésorerieToolStripMenuItem
		'
		Me.TableauAnnuelParCompteDeTrésorerieToolStripMenuItem.Name = "TableauAnnuelParCompteDeTrésorerieToolStripMenuItem"
		Me.TableauAnnuelParCompteDeTrésorerieToolStripMenuItem.Size = New System.Drawing.Size(297, 22)
		Me.TableauAnnuelParCompteDeTrésorerieToolStripMenuItem.Text = "Tableau annuel par co&mpte de trésorerie"
		'
		'TableauAnnuelDesCumulsDactesToolStripMenuItem
		'
		Me.TableauAnnuelDesCumulsDactesToolStripMenuItem.Name = "TableauAnnuelDesCumulsDactesToolStripMenuItem"
		Me.TableauAnnuelDesCumulsDactesToolStripMenuItem.Size = New System.Drawing.Size(297, 22)
		Me.TableauAnnuelDesCumulsDactesToolStripMenuItem.Text = "Tableau annuel des cumuls d'&actes"
		'
		'TableauAnnuelDesCumulsDecoefficientsToolStripMenuItem
		'
		Me.TableauAnnuelDesCumulsDecoefficientsToolStripMenuItem.Name = "TableauAnnuelDesCumulsDecoefficientsToolStripMenuItem"
		Me.TableauAnnuelDesCumulsDecoefficientsToolStripMenuItem.Size = New System.Drawing.Size(297, 22)
		Me.TableauAnnuelDesCumulsDecoefficientsToolStripMenuItem.Text = "Tableau annuel des cumuls de &coefficients"
		'
		'TablesToolStripMenuItem
		'
		Me.TablesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FichierDesPatientsToolStripMenuItem, Me.ReconstitutionDuFichierpatientToolStripMenuItem, Me.ToolStripMenuItem12, Me.NomenclaturecomptableToolStripMenuItem, Me.ComptesDeTrésorerieToolStripMenuItem, Me.CodesactesMédicauxToolStripMenuItem, Me.TypesDeTierspayantToolStripMenuItem, Me.CodesréférencesToolStripMenuItem, Me.CodesbanquesÉmettricesToolStripMenuItem, Me.EcriturestypesToolStripMenuItem, Me.FichiersDimportExportToolStripMenuItem, Me.LexiqueDesMotsclésToolStripMenuItem, Me.VéhiculesToolStripMenuItem})
		Me.TablesToolStripMenuItem.Name = "TablesToolStripMenuItem"
		Me.TablesToolStripMenuItem.Size = New System.Drawing.Size(52, 20)
		Me.TablesToolStripMenuItem.Text = "&Tables"
		'
		'FichierDesPatientsToolStripMenuItem
		'
		Me.FichierDesPatientsToolStripMenuItem.Name = "FichierDesPatientsToolStripMenuItem"
		Me.FichierDesPatientsToolStripMenuItem.Size = New System.Drawing.Size(270, 22)
		Me.FichierDesPatientsToolStripMenuItem.Text = "&Fichier des patients"
		'
		'ReconstitutionDuFichierpatientToolStripMenuItem
		'
		Me.ReconstitutionDuFichierpatientToolStripMenuItem.Name = "ReconstitutionDuFichierpatientToolStripMenuItem"
		Me.ReconstitutionDuFichierpatientToolStripMenuItem.Size = New System.Drawing.Size(270, 22)
		Me.ReconstitutionDuFichierpatientToolStripMenuItem.Text = "Reconstitution du fichier des &patients"
		'
		'ToolStripMenuItem12
		'
		Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
		Me.ToolStripMenuItem12.Size = New System.Drawing.Size(267, 6)
		'
		'NomenclaturecomptableToolStripMenuItem
		'
		Me.NomenclaturecomptableToolStripMenuItem.Name = "NomenclaturecomptableToolStripMenuItem"
		Me.NomenclaturecomptableToolStripMenuItem.Size = New System.Drawing.Size(270, 22)
		Me.NomenclaturecomptableToolStripMenuItem.Text = "Nomenclature &comptable"
		'
		'ComptesDeTrésorerieToolStripMenuItem
		'
		Me.ComptesDeTrésorerieToolStripMenuItem.Name = "ComptesDeTrésorerieToolStripMenuItem"
		Me.ComptesDeTrésorerieToolStripMenuItem.Size = New System.Drawing.Size(270, 22)
		Me.ComptesDeTrésorerieToolStripMenuItem.Text = "C&omptes de trésorerie"
		'
		'CodesactesMédicauxToolStripMenuItem
		'
		Me.CodesactesMédicauxToolStripMenuItem.Name = "CodesactesMédicauxToolStripMenuItem"
		Me.CodesactesMédicauxToolStripMenuItem.Size = New System.Drawing.Size(270, 22)
		Me.CodesactesMédicauxToolStripMenuItem.Text = "Codes &actes médicaux"
		'
		'TypesDeTierspayantToolStripMenuItem
		'
		Me.TypesDeTierspayantToolStripMenuItem.Name = "TypesDeTierspayantToolStripMenuItem"
		Me.TypesDeTierspayantToolStripMenuItem.Size = New System.Drawing.Size(270, 22)
		Me.TypesDeTierspayantToolStripMenuItem.Text = "&Types de tiers-payant"
		'
		'CodesréférencesToolStripMenuItem
		'
		Me.CodesréférencesToolStripMenuItem.Name = "CodesréférencesToolStripMenuItem"
		Me.CodesréférencesToolStripMenuItem.Size = New System.Drawing.Size(270, 22)
		Me.CodesréférencesToolStripMenuItem.Text = "Codes &références"
		'
		'CodesbanquesÉmettricesToolStripMenuItem
		'
		Me.CodesbanquesÉmettricesToolStripMenuItem.Name = "CodesbanquesÉmettricesToolStripMenuItem"
		Me.CodesbanquesÉmettricesToolStripMenuItem.Size = New System.Drawing.Size(270, 22)
		Me.CodesbanquesÉmettricesToolStripMenuItem.Text = "Codes &banques émettrices"
		'
		'EcriturestypesToolStripMenuItem
		'
		Me.EcriturestypesToolStripMenuItem.Name = "EcriturestypesToolStripMenuItem"
		Me.EcriturestypesToolStripMenuItem.Size = New System.Drawing.Size(270, 22)
		Me.EcriturestypesToolStripMenuItem.Text = "&Ecritures-types"
		'
		'FichiersDimportExportToolStripMenuItem
		'
		Me.FichiersDimportExportToolStripMenuItem.Name = "FichiersDimportExportToolStripMenuItem"
		Me.FichiersDimportExportToolStripMenuItem.Size = New System.Drawing.Size(270, 22)
		Me.FichiersDimportExportToolStripMenuItem.Text = "Fichiers d'&import / export"
		'
		'LexiqueDesMotsclésToolStripMenuItem
		'
		Me.LexiqueDesMotsclésToolStripMenuItem.Name = "LexiqueDesMotsclésToolStripMenuItem"
		Me.LexiqueDesMotsclésToolStripMenuItem.Size = New System.Drawing.Size(270, 22)
		Me.LexiqueDesMotsclésToolStripMenuItem.Text = "&Lexique des mots-clés"
		'
		'VéhiculesToolStripMenuItem
		'
		Me.VéhiculesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaisieDesFichesVéhiculesToolStripMenuItem})
		Me.VéhiculesToolStripMenuItem.Name = "VéhiculesToolStripMenuItem"
		Me.VéhiculesToolStripMenuItem.Size = New System.Drawing.Size(270, 22)
		Me.VéhiculesToolStripMenuItem.Text = "Véhicules"
		'
		'SaisieDesFichesVéhiculesToolStripMenuItem
		'
		Me.SaisieDesFichesVéhiculesToolStripMenuItem.Name = "SaisieDesFichesVéhiculesToolStripMenuItem"
		Me.SaisieDesFichesVéhiculesToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
		Me.SaisieDesFichesVéhiculesToolStripMenuItem.Text = "Saisie des fiches véhicules"
		'
		'SystèmeToolStripMenuItem
		'
		Me.SystèmeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ChoixDeLutilisateurToolStripMenuItem, Me.ToolStripMenuItem13, Me.ParamètresUtilisateurToolStripMenuItem, Me.RegénérationDujeuDessaiToolStripMenuItem, Me.RéorganisationDesfichiersToolStripMenuItem, Me.ChoixDeLexerciceactifArchivéToolStripMenuItem, Me.PurgeDeLexerciceLePlusAncienToolStripMenuItem, Me.ToolStripMenuItem14, Me.SauvegardeDesDonnéesToolStripMenuItem, Me.RestaurationDesDonnéesToolStripMenuItem, Me.ToolStripMenuItem15, Me.ImportationDesÉcrituresToolStripMenuItem, Me.ExportationDesÉcrituresToolStripMenuItem, Me.ImportationDesTablesToolStripMenuItem, Me.ExportationDesTablesToolStripMenuItem, Me.ToolStripMenuItem16, Me.ImporterUneComptabilitéDeVersionInférieureÀ6ToolStripMenuItem, Me.ToolStripMenuItem24, Me.TélémaintenanceToolStripMenuItem})
		Me.SystèmeToolStripMenuItem.Name = "SystèmeToolStripMenuItem"
		Me.SystèmeToolStripMenuItem.Size = New System.Drawing.Size(63, 20)
		Me.SystèmeToolStripMenuItem.Text = "S&ystème"
		'
		'ChoixDeLutilisateurToolStripMenuItem
		'
		Me.ChoixDeLutilisateurToolStripMenuItem.Name = "ChoixDeLutilisateurToolStripMenuItem"
		Me.ChoixDeLutilisateurToolStripMenuItem.Size = New System.Drawing.Size(321, 22)
		Me.ChoixDeLutilisateurToolStripMenuItem.Text = "&Choix de l'utilisateur"
		'
		'ToolStripMenuItem13
		'
		Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
		Me.ToolStripMenuItem13.Size = New System.Drawing.Size(318, 6)
		'
		'ParamètresUtilisateurToolStripMenuItem
		'
		Me.ParamètresUtilisateurToolStripMenuItem.Name = "ParamètresUtilisateurToolStripMenuItem"
		Me.ParamètresUtilisateurToolStripMenuItem.Size = New System.Drawing.Size(321, 22)
		Me.ParamètresUtilisateurToolStripMenuItem.Text = "&Paramètres utilisateur"
		'
		'RegénérationDujeuDessaiToolStripMenuItem
		'
		Me.RegénérationDujeuDessaiToolStripMenuItem.Name = "RegénérationDujeuDessaiToolStripMenuItem"
		Me.RegénérationDujeuDessaiToolStripMenuItem.Size = New System.Drawing.Size(321, 22)
		Me.RegénérationDujeuDessaiToolStripMenuItem.Text = "Regénération du &jeu d'essai"
		'
		'RéorganisationDesfichiersToolStripMenuItem
		'
		Me.RéorganisationDesfichiersToolStripMenuItem.Name = "RéorganisationDesfichiersToolStripMenuItem"
		Me.RéorganisationDesfichiersToolStripMenuItem.Size = New System.Drawing.Size(321, 22)
		Me.RéorganisationDesfichiersToolStripMenuItem.Text = "Réorganisation des &fichiers"
		'
		'ChoixDeLexerciceactifArchivéToolStripMenuItem
		'
		Me.ChoixDeLexerciceactifArchivéToolStripMenuItem.Name = "ChoixDeLexerciceactifArchivéToolStripMenuItem"
		Me.ChoixDeLexerciceactifArchivéToolStripMenuItem.Size = New System.Drawing.Size(321, 22)
		Me.ChoixDeLexerciceactifArchivéToolStripMenuItem.Text = "Choix de l'&exercice (actif / archivé)"
		'
		'PurgeDeLexerciceLePlusAncienToolStripMenuItem
		'
		Me.PurgeDeLexerciceLePlusAncienToolStripMenuItem.Name = "PurgeDeLexerciceLePlusAncienToolStripMenuItem"
		Me.PurgeDeLexerciceLePlusAncienToolStripMenuItem.Size = New System.Drawing.Size(321, 22)
		Me.PurgeDeLexerciceLePlusAncienToolStripMenuItem.Text = "P&urge de l'exercice le plus ancien"
		'
		'ToolStripMenuItem14
		'
		Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
		Me.ToolStripMenuItem14.Size = New System.Drawing.Size(318, 6)
		'
		'SauvegardeDesDonnéesToolStripMenuItem
		'
		Me.SauvegardeDesDonnéesToolStripMenuItem.Name = "SauvegardeDesDonnéesToolStripMenuItem"
		Me.SauvegardeDesDonnéesToolStripMenuItem.Size = New System.Drawing.Size(321, 22)
		Me.SauvegardeDesDonnéesToolStripMenuItem.Text = "&Sauvegarde des données"
		'
		'RestaurationDesDonnéesToolStripMenuItem
		'
		Me.RestaurationDesDonnéesToolStripMenuItem.Name = "RestaurationDesDonnéesToolStripMenuItem"
		Me.RestaurationDesDonnéesToolStripMenuItem.Size = New System.Drawing.Size(321, 22)
		Me.RestaurationDesDonnéesToolStripMenuItem.Text = "&Restauration des données"
		'
		'ToolStripMenuItem15
		'
		Me.ToolStripMenuItem15.Name = "ToolStripMenuItem15"
		Me.ToolStripMenuItem15.Size = New System.Drawing.Size(318, 6)
		'
		'ImportationDesÉcrituresToolStripMenuItem
		'
		Me.ImportationDesÉcrituresToolStripMenuItem.Name = "ImportationDesÉcrituresToolStripMenuItem"
		Me.ImportationDesÉcrituresToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
		Me.ImportationDesÉcrituresToolStripMenuItem.Size = New System.Drawing.Size(321, 22)
		Me.ImportationDesÉcrituresToolStripMenuItem.Text = "&Importation des écritures"
		'
		'ExportationDesÉcrituresToolStripMenuItem
		'
		Me.ExportationDesÉcrituresToolStripMenuItem.Name = "ExportationDesÉcrituresToolStripMenuItem"
		Me.ExportationDesÉcrituresToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
		Me.ExportationDesÉcrituresToolStripMenuItem.Size = New System.Drawing.Size(321, 22)
		Me.ExportationDesÉcrituresToolStripMenuItem.Text = "&Exportation des écritures"
		'
		'ImportationDesTablesToolStripMenuItem
		'
		Me.ImportationDesTablesToolStripMenuItem.Name = "ImportationDesTablesToolStripMenuItem"
		Me.ImportationDesTablesToolStripMenuItem.Size = New System.Drawing.Size(321, 22)
		Me.ImportationDesTablesToolStripMenuItem.Text = "I&mportation des tables"
		'
		'ExportationDesTablesToolStripMenuItem
		'
		Me.ExportationDesTablesToolStripMenuItem.Name = "ExportationDesTablesToolStripMenuItem"
		Me.ExportationDesTablesToolStripMenuItem.Size = New System.Drawing.Size(321, 22)
		Me.ExportationDesTablesToolStripMenuItem.Text = "E&xportation des tables"
		'
		'ToolStripMenuItem16
		'
		Me.ToolStripMenuItem16.Name = "ToolStripMenuItem16"
		Me.ToolStripMenuItem16.Size = New System.Drawing.Size(318, 6)
		'
		'ImporterUneComptabilitéDeVersionInférieureÀ6ToolStripMenuItem
		'
		Me.ImporterUneComptabilitéDeVersionInférieureÀ6ToolStripMenuItem.Name = "ImporterUneComptabilitéDeVersionInférieureÀ6ToolStripMenuItem"
		Me.ImporterUneComptabilitéDeVersionInférieureÀ6ToolStripMenuItem.Size = New System.Drawing.Size(321, 22)
		Me.ImporterUneComptabilitéDeVersionInférieureÀ6ToolStripMenuItem.Text = "Importer les données d'une version précédente"
		'
		'ToolStripMenuItem24
		'
		Me.ToolStripMenuItem24.Name = "ToolStripMenuItem24"
		Me.ToolStripMenuItem24.Size = New System.Drawing.Size(318, 6)
		'
		'TélémaintenanceToolStripMenuItem
		'
		Me.TélémaintenanceToolStripMenuItem.Name = "TélémaintenanceToolStripMenuItem"
		Me.TélémaintenanceToolStripMenuItem.Size = New System.Drawing.Size(321, 22)
		Me.TélémaintenanceToolStripMenuItem.Text = "&Télémaintenance"
		'
		'OutilsToolStripMenuItem
		'
		Me.OutilsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CouperToolStripMenuItem, Me.CopierToolStripMenuItem, Me.CollerToolStripMenuItem, Me.ToolStripMenuItem22, Me.GrilleDeDonnéesToolStripMenuItem, Me.ToolStripMenuItem17, Me.CalculatriceToolStripMenuItem, Me.BlocnotesToolStripMenuItem, Me.ExplorateurToolStripMenuItem, Me.PanneauDeConfigurationToolStripMenuItem, Me.ToolStripMenuItem28, Me.OuvrirLeDossierDeLutilisateurToolStripMenuItem, Me.CommandesMSDOSToolStripMenuItem, Me.ToolStripMenuItem18, Me.AccèsAuSiteWebAg2035ToolStripMenuItem, Me.AccèsAuSiteWebDALNERIAToolStripMenuItem})
		Me.OutilsToolStripMenuItem.Name = "OutilsToolStripMenuItem"
		Me.OutilsToolStripMenuItem.Size = New System.Drawing.Size(50, 20)
		Me.OutilsToolStripMenuItem.Text = "&Outils"
		'
		'CouperToolStripMenuItem
		'
		Me.CouperToolStripMenuItem.Name = "CouperToolStripMenuItem"
		Me.CouperToolStripMenuItem.ShortcutKeyDisplayString = "Ctrl+X"
		Me.CouperToolStripMenuItem.Size = New System.Drawing.Size(289, 22)
		Me.CouperToolStripMenuItem.Text = "&Couper"
		'
		'CopierToolStripMenuItem
		'
		Me.CopierToolStripMenuItem.Name = "CopierToolStripMenuItem"
		Me.CopierToolStripMenuItem.ShortcutKeyDisplayString = "Ctrl+C"
		Me.CopierToolStripMenuItem.Size = New System.Drawing.Size(289, 22)
		Me.CopierToolStripMenuItem.Text = "Co&pier"
		'
		'CollerToolStripMenuItem
		'
		Me.CollerToolStripMenuItem.Name = "CollerToolStripMenuItem"
		Me.CollerToolStripMenuItem.ShortcutKeyDisplayString = "Ctrl+V"
		Me.CollerToolStripMenuItem.Size = New System.Drawing.Size(289, 22)
		Me.CollerToolStripMenuItem.Text = "C&oller"
		'
		'ToolStripMenuItem22
		'
		Me.ToolStripMenuItem22.Name = "ToolStripMenuItem22"
		Me.ToolStripMenuItem22.Size = New System.Drawing.Size(286, 6)
		'
		'GrilleDeDonnéesToolStripMenuItem
		'
		Me.GrilleDeDonnéesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EnregistrerLaTailleEtLaPositionDesColonnesToolStripMenuItem1, Me.RéinitialiserLaTailleEtLaPositionDesColonnesToolStripMenuItem1, Me.ToolStripMenuItem23, Me.RéinitialiserToutesLesGrillesDeDonnéesToolStripMenuItem})
		Me.GrilleDeDonnéesToolStripMenuItem.Name = "GrilleDeDonnéesToolStripMenuItem"
		Me.GrilleDeDonnéesToolStripMenuItem.Size = New System.Drawing.Size(289, 22)
		Me.GrilleDeDonnéesToolStripMenuItem.Text = "Grille de données"
		'
		'EnregistrerLaTailleEtLaPositionDesColonnesToolStripMenuItem1
		'
		Me.EnregistrerLaTailleEtLaPositionDesColonnesToolStripMenuItem1.Name = "EnregistrerLaTailleEtLaPositionDesColonnesToolStripMenuItem1"
		Me.EnregistrerLaTailleEtLaPositionDesColonnesToolStripMenuItem1.Size = New System.Drawing.Size(317, 22)
		Me.EnregistrerLaTailleEtLaPositionDesColonnesToolStripMenuItem1.Text = "Enregistrer la taille et la position des colonnes"
		'
		'RéinitialiserLaTailleEtLaPositionDesColonnesToolStripMenuItem1
		'
		Me.RéinitialiserLaTailleEtLaPositionDesColonnesToolStripMenuItem1.Name = "RéinitialiserLaTailleEtLaPositionDesColonnesToolStripMenuItem1"
		Me.RéinitialiserLaTailleEtLaPositionDesColonnesToolStripMenuItem1.Size = New System.Drawing.Size(317, 22)
		Me.RéinitialiserLaTailleEtLaPositionDesColonnesToolStripMenuItem1.Text = "Réinitialiser la taille et la position des colonnes"
		'
		'ToolStripMenuItem23
		'
		Me.ToolStripMenuItem23.Name = "ToolStripMenuItem23"
		Me.ToolStripMenuItem23.Size = New System.Drawing.Size(314, 6)
		'
		'RéinitialiserToutesLesGrillesDeDonnéesToolStripMenuItem
		'
		Me.RéinitialiserToutesLesGrillesDeDonnéesToolStripMenuItem.Name = "RéinitialiserToutesLesGrillesDeDonnéesToolStripMenuItem"
		Me.RéinitialiserToutesLesGrillesDeDonnéesToolStripMenuItem.Size = New System.Drawing.Size(317, 22)
		Me.RéinitialiserToutesLesGrillesDeDonnéesToolStripMenuItem.Text = "Réinitialiser toutes les grilles de données"
		'
		'ToolStripMenuItem17
		'
		Me.ToolStripMenuItem17.Name = "ToolStripMenuItem17"
		Me.ToolStripMenuItem17.Size = New System.Drawing.Size(286, 6)
		'
		'CalculatriceToolStripMenuItem
		'
		Me.CalculatriceToolStripMenuItem.Name = "CalculatriceToolStripMenuItem"
		Me.CalculatriceToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F2), System.Windows.Forms.Keys)
		Me.CalculatriceToolStripMenuItem.Size = New System.Drawing.Size(289, 22)
		Me.CalculatriceToolStripMenuItem.Text = "Calculatrice"
		'
		'BlocnotesToolStripMenuItem
		'
		Me.BlocnotesToolStripMenuItem.Name = "BlocnotesToolStripMenuItem"
		Me.BlocnotesToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F3), System.Windows.Forms.Keys)
		Me.BlocnotesToolStripMenuItem.Size = New System.Drawing.Size(289, 22)
		Me.BlocnotesToolStripMenuItem.Text = "Bloc-notes"
		'
		'ExplorateurToolStripMenuItem
		'
		Me.ExplorateurToolStripMenuItem.Name = "ExplorateurToolStripMenuItem"
		Me.ExplorateurToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
		Me.ExplorateurToolStripMenuItem.Size = New System.Drawing.Size(289, 22)
		Me.ExplorateurToolStripMenuItem.Text = "Explorateur Windows"
		'
		'PanneauDeConfigurationToolStripMenuItem
		'
		Me.PanneauDeConfigurationToolStripMenuItem.Name = "PanneauDeConfigurationToolStripMenuItem"
		Me.PanneauDeConfigurationToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F5), System.Windows.Forms.Keys)
		Me.PanneauDeConfigurationToolStripMenuItem.Size = New System.Drawing.Size(289, 22)
		Me.PanneauDeConfigurationToolStripMenuItem.Text = "Panneau de configuration"
		'
		'ToolStripMenuItem28
		'
		Me.ToolStripMenuItem28.Name = "ToolStripMenuItem28"
		Me.ToolStripMenuItem28.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F6), System.Windows.Forms.Keys)
		Me.ToolStripMenuItem28.Size = New System.Drawing.Size(289, 22)
		Me.ToolStripMenuItem28.Text = "Ouvrir le dossier de l'application"
		'
		'OuvrirLeDossierDeLutilisateurToolStripMenuItem
		'
		Me.OuvrirLeDossierDeLutilisateurToolStripMenuItem.Name = "OuvrirLeDossierDeLutilisateurToolStripMenuItem"
		Me.OuvrirLeDossierDeLutilisateurToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F7), System.Windows.Forms.Keys)
		Me.OuvrirLeDossierDeLutilisateurToolStripMenuItem.Size = New System.Drawing.Size(289, 22)
		Me.OuvrirLeDossierDeLutilisateurToolStripMenuItem.Text = "Ouvrir le dossier de l'utilisateur"
		'
		'CommandesMSDOSToolStripMenuItem
		'
		Me.CommandesMSDOSToolStripMenuItem.Name = "CommandesMSDOSToolStripMenuItem"
		Me.CommandesMSDOSToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F8), System.Windows.Forms.Keys)
		Me.CommandesMSDOSToolStripMenuItem.Size = New System.Drawing.Size(289, 22)
		Me.CommandesMSDOSToolStripMenuItem.Text = "Invite de Commande"
		'
		'ToolStripMenuItem18
		'
		Me.ToolStripMenuItem18.Name = "ToolStripMenuItem18"
		Me.ToolStripMenuItem18.Size = New System.Drawing.Size(286, 6)
		'
		'AccèsAuSiteWebAg2035ToolStripMenuItem
		'
		Me.AccèsAuSiteWebAg2035ToolStripMenuItem.Name = "AccèsAuSiteWebAg2035ToolStripMenuItem"
		Me.AccèsAuSiteWebAg2035ToolStripMenuItem.Size = New System.Drawing.Size(289, 22)
		Me.AccèsAuSiteWebAg2035ToolStripMenuItem.Text = "Accès au site Internet Valreren"
		'
		'AccèsAuSiteWebDALNERIAToolStripMenuItem
		'
		Me.AccèsAuSiteWebDALNERIAToolStripMenuItem.Name = "AccèsAuSiteWebDALNERIAToolStripMenuItem"
		Me.AccèsAuSiteWebDALNERIAToolStripMenuItem.Size = New System.Drawing.Size(289, 22)
		Me.AccèsAuSiteWebDALNERIAToolStripMenuItem.Text = "Accès au site Internet DALNERIA"
		'
		'DéveloppementToolStripMenuItem
		'
		Me.DéveloppementToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ChargementDuneBaseUTILISATEURValreren5xToolStripMenuItem, Me.ChargementDuneBaseSYSTEMEValreren5xToolStripMenuItem, Me.ChargementDuneBaseTEMPORAIREValreren5xToolStripMenuItem, Me.ToolStripMenuItem26, Me.ExportationVersUneBaseUTILISATEURValreren5XOu6XToolStripMenuItem, Me.ToolStripMenuItem19, Me.CalculerUneDateEnFonctionDuNDeVersionToolStripMenuItem, Me.ToolStripMenuItem20, Me.FenêtreDeTestToolStripMenuItem, Me.EnCoursToolStripMenuItem})
		Me.DéveloppementToolStripMenuItem.Name = "DéveloppementToolStripMenuItem"
		Me.DéveloppementToolStripMenuItem.Size = New System.Drawing.Size(103, 20)
		Me.DéveloppementToolStripMenuItem.Text = "&Développement"
		'
		'ChargementDuneBaseUTILISATEURValreren5xToolStripMenuItem
		'
		Me.ChargementDuneBaseUTILISATEURValreren5xToolStripMenuItem.Name = "ChargementDuneBaseUTILISATEURValreren5xToolStripMenuItem"
		Me.ChargementDuneBaseUTILISATEURValreren5xToolStripMenuItem.Size = New System.Drawing.Size(372, 22)
		Me.ChargementDuneBaseUTILISATEURValreren5xToolStripMenuItem.Text = "Chargement d'une base UTILISATEUR Valreren 5.x ou 6.x"
		'
		'ChargementDuneBaseSYSTEMEValreren5xToolStripMenuItem
		'
		Me.ChargementDuneBaseSYSTEMEValreren5xToolStripMenuItem.Name = "ChargementDuneBaseSYSTEMEValreren5xToolStripMenuItem"
		Me.ChargementDuneBaseSYSTEMEValreren5xToolStripMenuItem.Size = New System.Drawing.Size(372, 22)
		Me.ChargementDuneBaseSYSTEMEValreren5xToolStripMenuItem.Text = "Chargement d'une base SYSTEME Valreren 5.x ou 6.x"
		'
		'ChargementDuneBaseTEMPORAIREValreren5xToolStripMenuItem
		'
		Me.ChargementDuneBaseTEMPORAIREValreren5xToolStripMenuItem.Name = "ChargementDuneBaseTEMPORAIREValreren5xToolStripMenuItem"
		Me.ChargementDuneBaseTEMPORAIREValreren5xToolStripMenuItem.Size = New System.Drawing.Size(372, 22)
		Me.ChargementDuneBaseTEMPORAIREValreren5xToolStripMenuItem.Text = "Chargement d'une base TEMPORAIRE Valreren 5.x ou 6.x"
		'
		'ToolStripMenuItem26
		'
		Me.ToolStripMenuItem26.Name = "ToolStripMenuItem26"
		Me.ToolStripMenuItem26.Size = New System.Drawing.Size(369, 6)
		'
		'ExportationVersUneBaseUTILISATEURValreren5XOu6XToolStripMenuItem
		'
		Me.ExportationVersUneBaseUTILISATEURValreren5XOu6XToolStripMenuItem.Name = "ExportationVersUneBaseUTILISATEURValreren5XOu6XToolStripMenuItem"
		Me.ExportationVersUneBaseUTILISATEURValreren5XOu6XToolStripMenuItem.Size = New System.Drawing.Size(372, 22)
		Me.ExportationVersUneBaseUTILISATEURValreren5XOu6XToolStripMenuItem.Text = "Exportation vers une base UTILISATEUR Valreren 5.x ou 6.x"
		'
		'ToolStripMenuItem19
		'
		Me.ToolStripMenuItem19.Name = "ToolStripMenuItem19"
		Me.ToolStripMenuItem19.Size = New System.Drawing.Size(369, 6)
		'
		'CalculerUneDateEnFonctionDuNDeVersionToolStripMenuItem
		'
		Me.CalculerUneDateEnFonctionDuNDeVersionToolStripMenuItem.Name = "CalculerUneDateEnFonctionDuNDeVersionToolStripMenuItem"
		Me.CalculerUneDateEnFonctionDuNDeVersionToolStripMenuItem.Size = New System.Drawing.Size(372, 22)
		Me.CalculerUneDateEnFonctionDuNDeVersionToolStripMenuItem.Text = "Calculer une date en fonction du n° de version"
		'
		'ToolStripMenuItem20
		'
		Me.ToolStripMenuItem20.Name = "ToolStripMenuItem20"
		Me.ToolStripMenuItem20.Size = New System.Drawing.Size(369, 6)
		'
		'FenêtreDeTestToolStripMenuItem
		'
		Me.FenêtreDeTestToolStripMenuItem.Name = "FenêtreDeTestToolStripMenuItem"
		Me.FenêtreDeTestToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F11
		Me.FenêtreDeTestToolStripMenuItem.Size = New System.Drawing.Size(372, 22)
		Me.FenêtreDeTestToolStripMenuItem.Text = "Fenêtre de test"
		'
		'EnCoursToolStripMenuItem
		'
		Me.EnCoursToolStripMenuItem.Name = "EnCoursToolStripMenuItem"
		Me.EnCoursToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F11), System.Windows.Forms.Keys)
		Me.EnCoursToolStripMenuItem.Size = New System.Drawing.Size(372, 22)
		Me.EnCoursToolStripMenuItem.Text = "En cours..."
		'
		'AideToolStripMenuItem
		'
		Me.AideToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LeSaviezvousToolStripMenuItem, Me.IndexToolStripMenuItem, Me.ToolStripMenuItem25, Me.AProposToolStripMenuItem})
		Me.AideToolStripMenuItem.Name = "AideToolStripMenuItem"
		Me.AideToolStripMenuItem.Size = New System.Drawing.Size(43, 20)
		Me.AideToolStripMenuItem.Text = "&Aide"
		'
		'LeSaviezvousToolStripMenuItem
		'
		Me.LeSaviezvousToolStripMenuItem.Name = "LeSaviezvousToolStripMenuItem"
		Me.LeSaviezvousToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F5
		Me.LeSaviezvousToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
		Me.LeSaviezvousToolStripMenuItem.Text = "&Le saviez-vous ?"
		'
		'IndexToolStripMenuItem
		'
		Me.IndexToolStripMenuItem.Name = "IndexToolStripMenuItem"
		Me.IndexToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F1
		Me.IndexToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
		Me.IndexToolStripMenuItem.Text = "&Index"
		'
		'ToolStripMenuItem25
		'
		Me.ToolStripMenuItem25.Name = "ToolStripMenuItem25"
		Me.ToolStripMenuItem25.Size = New System.Drawing.Size(174, 6)
		'
		'AProposToolStripMenuItem
		'
		Me.AProposToolStripMenuItem.Name = "AProposToolStripMenuItem"
		Me.AProposToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
		Me.AProposToolStripMenuItem.Text = "&A propos"
		'
		'ToolStrip1
		'
		Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
		Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSplitButton1, Me.ToolStripSplitButton2, Me.ToolStripSplitButton3, Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripSeparator1, Me.ToolStripButton3, Me.ToolStripButton4, Me.ToolStripSplitButton4, Me.ToolStripButton6, Me.ToolStripButton7, Me.ToolStripSeparator2, Me.ToolStripButton8, Me.ToolStripButton9, Me.ToolStripButton10, Me.ToolStripSeparator3, Me.ToolStripButton11, Me.ToolStripSeparator4, Me.ToolStripButton12, Me.ToolStripSeparator5, Me.ToolStripButton13, Me.ToolStripButton14, Me.ToolStripButton15, Me.ToolStripButton16, Me.ToolStripButton17, Me.ToolStripButton18, Me.ToolStripButton19, Me.ToolStripSeparator6, Me.ToolStripButton20, Me.ToolStripButton21})
		Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
		Me.ToolStrip1.Name = "ToolStrip1"
		Me.ToolStrip1.Size = New System.Drawing.Size(821, 31)
		Me.ToolStrip1.TabIndex = 9
		Me.ToolStrip1.Text = "ToolStrip1"
		'
		'ToolStripSplitButton1
		'
		Me.ToolStripSplitButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.ToolStripSplitButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Test1ToolStripMenuItem, Me.AjouterUneDépenseToolStripMenuItem, Me.DépensesComptabiliséesToolStripMenuItem1})
		Me.ToolStripSplitButton1.Image = CType(resources.GetObject("ToolStripSplitButton1.Image"), System.Drawing.Image)
		Me.ToolStripSplitButton1.ImageTransparentColor = System.Drawing.Color.Maroon
		Me.ToolStripSplitButton1.Name = "ToolStripSplitButton1"
		Me.ToolStripSplitButton1.Size = New System.Drawing.Size(40, 28)
		Me.ToolStripSplitButton1.Text = "Dép."
		Me.ToolStripSplitButton1.ToolTipText = "Saisie des dépenses"
		'
		'Test1ToolStripMenuItem
		'
		Me.Test1ToolStripMenuItem.Name = "Test1ToolStripMenuItem"
		Me.Test1ToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
		Me.Test1ToolStripMenuItem.Text = "Brouillard de saisie des dépenses"
		'
		'AjouterUneDépenseToolStripMenuItem
		'
		Me.AjouterUneDépenseToolStripMenuItem.Name = "AjouterUneDépenseToolStripMenuItem"
		Me.AjouterUneDépenseToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
		Me.AjouterUneDépenseToolStripMenuItem.Text = "Saisie des dépenses"
		'
		'DépensesComptabiliséesToolStripMenuItem1
		'
		Me.DépensesComptabiliséesToolStripMenuItem1.Name = "DépensesComptabiliséesToolStripMenuItem1"
		Me.DépensesComptabiliséesToolStripMenuItem1.Size = New System.Drawing.Size(245, 22)
		Me.DépensesComptabiliséesToolStripMenuItem1.Text = "&Dépenses comptabilisées"
		'
		'ToolStripSplitButton2
		'
		Me.ToolStripSplitButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.ToolStripSplitButton2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BrouillardDeSaisieDesActesMédicauxToolStripMenuItem, Me.AjouterUnActeMédicalToolStripMenuItem, Me.SaisieEnGrappeDesActesMédicauxToolStripMenuItem, Me.JournalDactivitéMédicaleToolStripMenuItem1})
		Me.ToolStripSplitButton2.Image = CType(resources.GetObject("ToolStripSplitButton2.Image"), System.Drawing.Image)
		Me.ToolStripSplitButton2.ImageTransparentColor = System.Drawing.Color.Maroon
		Me.ToolStripSplitButton2.Name = "ToolStripSplitButton2"
		Me.ToolStripSplitButton2.Size = New System.Drawing.Size(40, 28)
		Me.ToolStripSplitButton2.Text = "Act."
		Me.ToolStripSplitButton2.ToolTipText = "Saisie des actes médicaux"
		'
		'BrouillardDeSaisieDesActesMédicauxToolStripMenuItem
		'
		Me.BrouillardDeSaisieDesActesMédicauxToolStripMenuItem.Name = "BrouillardDeSaisieDesActesMédicauxToolStripMenuItem"
		Me.BrouillardDeSaisieDesActesMédicauxToolStripMenuItem.Size = New System.Drawing.Size(283, 22)
		Me.BrouillardDeSaisieDesActesMédicauxToolStripMenuItem.Text = "Brouillard de saisie des actes médicaux"
		'
		'AjouterUnActeMédicalToolStripMenuItem
		'
		Me.AjouterUnActeMédicalToolStripMenuItem.Name = "AjouterUnActeMédicalToolStripMenuItem"
		Me.AjouterUnActeMédicalToolStripMenuItem.Size = New System.Drawing.Size(283, 22)
		Me.AjouterUnActeMédicalToolStripMenuItem.Text = "Saisie des actes médicaux"
		'
		'SaisieEnGrappeDesActesMédicauxToolStripMenuItem
		'
		Me.SaisieEnGrappeDesActesMédicauxToolStripMenuItem.Name = "SaisieEnGrappeDesActesMédicauxToolStripMenuItem"
		Me.SaisieEnGrappeDesActesMédicauxToolStripMenuItem.Size = New System.Drawing.Size(283, 22)
		Me.SaisieEnGrappeDesActesMédicauxToolStripMenuItem.Text = "Saisie en grappe des actes médicaux"
		'
		'JournalDactivitéMédicaleToolStripMenuItem1
		'
		Me.JournalDactivitéMédicaleToolStripMenuItem1.Name = "JournalDactivitéMédicaleToolStripMenuItem1"
		Me.JournalDactivitéMédicaleToolStripMenuItem1.Size = New System.Drawing.Size(283, 22)
		Me.JournalDactivitéMédicaleToolStripMenuItem1.Text = "&Journal d'activité médicale consultation"
		'
		'ToolStripSplitButton3
		'
		Me.ToolStripSplitButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.ToolStripSplitButton3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BrouillardDeSaisieDesAutresRecettesToolStripMenuItem, Me.SaisieDuneRecetteToolStripMenuItem, Me.AutresrecettesComptabiliséesToolStripMenuItem1})
		Me.ToolStripSplitButton3.Image = CType(resources.GetObject("ToolStripSplitButton3.Image"), System.Drawing.Image)
		Me.ToolStripSplitButton3.ImageTransparentColor = System.Drawing.Color.Maroon
		Me.ToolStripSplitButton3.Name = "ToolStripSplitButton3"
		Me.ToolStripSplitButton3.Size = New System.Drawing.Size(40, 28)
		Me.ToolStripSplitButton3.Text = "Rec."
		Me.ToolStripSplitButton3.ToolTipText = "Saisie des autres recettes"
		'
		'BrouillardDeSaisieDesAutresRecettesToolStripMenuItem
		'
		Me.BrouillardDeSaisieDesAutresRecettesToolStripMenuItem.Name = "BrouillardDeSaisieDesAutresRecettesToolStripMenuItem"
		Me.BrouillardDeSaisieDesAutresRecettesToolStripMenuItem.Size = New System.Drawing.Size(272, 22)
		Me.BrouillardDeSaisieDesAutresRecettesToolStripMenuItem.Text = "Brouillard de saisie des autres recettes"
		'
		'SaisieDuneRecetteToolStripMenuItem
		'
		Me.SaisieDuneRecetteToolStripMenuItem.Name = "SaisieDuneRecetteToolStripMenuItem"
		Me.SaisieDuneRecetteToolStripMenuItem.Size = New System.Drawing.Size(272, 22)
		Me.SaisieDuneRecetteToolStripMenuItem.Text = "Saisie des recettes"
		'
		'AutresrecettesComptabiliséesToolStripMenuItem1
		'
		Me.AutresrecettesComptabiliséesToolStripMenuItem1.Name = "AutresrecettesComptabiliséesToolStripMenuItem1"
		Me.AutresrecettesComptabiliséesToolStripMenuItem1.Size = New System.Drawing.Size(272, 22)
		Me.AutresrecettesComptabiliséesToolStripMenuItem1.Text = "Autres &recettes comptabilisées"
		'
		'ToolStripButton1
		'
		Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
		Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Maroon
		Me.ToolStripButton1.Name = "ToolStripButton1"
		Me.ToolStripButton1.Size = New System.Drawing.Size(28, 28)
		Me.ToolStripButton1.Text = "Vir."
		Me.ToolStripButton1.ToolTipText = "Saisie des virements internes"
		'
		'ToolStripButton2
		'
		Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
		Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Maroon
		Me.ToolStripButton2.Name = "ToolStripButton2"
		Me.ToolStripButton2.Size = New System.Drawing.Size(28, 28)
		Me.ToolStripButton2.Text = "Trans."
		Me.ToolStripButton2.ToolTipText = "Saisie des transferts de compte à compte"
		'
		'ToolStripSeparator1
		'
		Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
		Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 31)
		'
		'ToolStripButton3
		'
		Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
		Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Maroon
		Me.ToolStripButton3.Name = "ToolStripButton3"
		Me.ToolStripButton3.Size = New System.Drawing.Size(28, 28)
		Me.ToolStripButton3.Text = "Rem."
		Me.ToolStripButton3.ToolTipText = "Remises de chèques et cartes bancaires"
		'
		'ToolStripButton4
		'
		Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.ToolStripButton4.Image = CType(resources.GetObject("ToolStripButton4.Image"), System.Drawing.Image)
		Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Maroon
		Me.ToolStripButton4.Name = "ToolStripButton4"
		Me.ToolStripButton4.Size = New System.Drawing.Size(28, 28)
		Me.ToolStripButton4.Text = "Dépots"
		Me.ToolStripButton4.ToolTipText = "Dépot d'espèces en banque"
		'
		'ToolStripSplitButton4
		'
		Me.ToolStripSplitButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.ToolStripSplitButton4.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SuiviEtTraitementToolStripMenuItem1, Me.SuiviEtTraitementNOEMIEToolStripMenuItem1, Me.EditionDesTierspayantDusToolStripMenuItem1, Me.EditionDesTierspayantTraitésToolStripMenuItem1})
		Me.ToolStripSplitButton4.Image = CType(resources.GetObject("ToolStripSplitButton4.Image"), System.Drawing.Image)
		Me.ToolStripSplitButton4.ImageTransparentColor = System.Drawing.Color.Maroon
		Me.ToolStripSplitButton4.Name = "ToolStripSplitButton4"
		Me.ToolStripSplitButton4.Size = New System.Drawing.Size(40, 28)
		Me.ToolStripSplitButton4.Text = "T.P."
		'
		'SuiviEtTraitementToolStripMenuItem1
		'
		Me.SuiviEtTraitementToolStripMenuItem1.Name = "SuiviEtTraitementToolStripMenuItem1"
		Me.SuiviEtTraitementToolStripMenuItem1.Size = New System.Drawing.Size(370, 22)
		Me.SuiviEtTraitementToolStripMenuItem1.Text = "Suivi et traitement des tiers-payant et paiements différés"
		'
		'SuiviEtTraitementNOEMIEToolStripMenuItem1
		'
		Me.SuiviEtTraitementNOEMIEToolStripMenuItem1.Name = "SuiviEtTraitementNOEMIEToolStripMenuItem1"
		Me.SuiviEtTraitementNOEMIEToolStripMenuItem1.Size = New System.Drawing.Size(370, 22)
		Me.SuiviEtTraitementNOEMIEToolStripMenuItem1.Text = "Suivi et traitement des tiers-payant NOEMIE"
		'
		'EditionDesTierspayantDusToolStripMenuItem1
		'
		Me.EditionDesTierspayantDusToolStripMenuItem1.Name = "EditionDesTierspayantDusToolStripMenuItem1"
		Me.EditionDesTierspayantDusToolStripMenuItem1.Size = New System.Drawing.Size(370, 22)
		Me.EditionDesTierspayantDusToolStripMenuItem1.Text = "&Edition des tiers-payant dus"
		'
		'EditionDesTierspayantTraitésToolStripMenuItem1
		'
		Me.EditionDesTierspayantTraitésToolStripMenuItem1.Name = "EditionDesTierspayantTraitésToolStripMenuItem1"
		Me.EditionDesTierspayantTraitésToolStripMenuItem1.Size = New System.Drawing.Size(370, 22)
		Me.EditionDesTierspayantTraitésToolStripMenuItem1.Text = "Edition des tiers-payant &traités"
		'
		'ToolStripButton6
		'
		Me.ToolStripButton6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.ToolStripButton6.Image = CType(resources.GetObject("ToolStripButton6.Image"), System.Drawing.Image)
		Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Maroon
		Me.ToolStripButton6.Name = "ToolStripButton6"
		Me.ToolStripButton6.Size = New System.Drawing.Size(28, 28)
		Me.ToolStripButton6.Text = "Valid."
		Me.ToolStripButton6.ToolTipText = "Validation du brouillard"
		'
		'ToolStripButton7
		'
		Me.ToolStripButton7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.ToolStripButton7.Image = CType(resources.GetObject("ToolStripButton7.Image"), System.Drawing.Image)
		Me.ToolStripButton7.ImageTransparentColor = System.Drawing.Color.Maroon
		Me.ToolStripButton7.Name = "ToolStripButton7"
		Me.ToolStripButton7.Size = New System.Drawing.Size(28, 28)
		Me.ToolStripButton7.Text = "Point."
		Me.ToolStripButton7.ToolTipText = "Pointage caisse et banque(s)"
		'
		'ToolStripSeparator2
		'
		Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
		Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 31)
		'
		'ToolStripButton8
		'
		Me.ToolStripButton8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.ToolStripButton8.Image = CType(resources.GetObject("ToolStripButton8.Image"), System.Drawing.Image)
		Me.ToolStripButton8.ImageTransparentColor = System.Drawing.Color.Maroon
		Me.ToolStripButton8.Name = "ToolStripButton8"
		Me.ToolStripButton8.Size = New System.Drawing.Size(28, 28)
		Me.ToolStripButton8.Text = "Inter."
		Me.ToolStripButton8.ToolTipText = "Interrogation par compte ou par rubrique"
		'
		'ToolStripButton9
		'
		Me.ToolStripButton9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.ToolStripButton9.Image = CType(resources.GetObject("ToolStripButton9.Image"), System.Drawing.Image)
		Me.ToolStripButton9.ImageTransparentColor = System.Drawing.Color.Maroon
		Me.ToolStripButton9.Name = "ToolStripButton9"
		Me.ToolStripButton9.Size = New System.Drawing.Size(28, 28)
		Me.ToolStripButton9.Text = "Rech."
		Me.ToolStripButton9.ToolTipText = "Recherche d'écritures"
		'
		'ToolStripButton10
		'
		Me.ToolStripButton10.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.ToolStripButton10.Image = CType(resources.GetObject("ToolStripButton10.Image"), System.Drawing.Image)
		Me.ToolStripButton10.ImageTransparentColor = System.Drawing.Color.Maroon
		Me.ToolStripButton10.Name = "ToolStripButton10"
		Me.ToolStripButton10.Size = New System.Drawing.Size(28, 28)
		Me.ToolStripButton10.Text = "Ed2035"
		Me.ToolStripButton10.ToolTipText = "Edition de l'imprimé 2035"
		'
		'ToolStripSeparator3
		'
		Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
		Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 31)
		'
		'ToolStripButton11
		'
		Me.ToolStripButton11.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.ToolStripButton11.Image = CType(resources.GetObject("ToolStripButton11.Image"), System.Drawing.Image)
		Me.ToolStripButton11.ImageTransparentColor = System.Drawing.Color.Maroon
		Me.ToolStripButton11.Name = "ToolStripButton11"
		Me.ToolStripButton11.Size = New System.Drawing.Size(28, 28)
		Me.ToolStripButton11.Text = "Pat."
		Me.ToolStripButton11.ToolTipText = "Saisie et mise à jour du fichier des patients"
		'
		'ToolStripSeparator4
		'
		Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
		Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 31)
		'
		'ToolStripButton12
		'
		Me.ToolStripButton12.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.ToolStripButton12.Image = CType(resources.GetObject("ToolStripButton12.Image"), System.Drawing.Image)
		Me.ToolStripButton12.ImageTransparentColor = System.Drawing.Color.Maroon
		Me.ToolStripButton12.Name = "ToolStripButton12"
		Me.ToolStripButton12.Size = New System.Drawing.Size(28, 28)
		Me.ToolStripButton12.Text = "Immos"
		Me.ToolStripButton12.ToolTipText = "Saisie et mise à jour du fichier des immobilisations"
		'
		'ToolStripSeparator5
		'
		Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
		Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 31)
		'
		'ToolStripButton13
		'
		Me.ToolStripButton13.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.ToolStripButton13.Image = CType(resources.GetObject("ToolStripButton13.Image"), System.Drawing.Image)
		Me.ToolStripButton13.ImageTransparentColor = System.Drawing.Color.Maroon
		Me.ToolStripButton13.Name = "ToolStripButton13"
		Me.ToolStripButton13.Size = New System.Drawing.Size(28, 28)
		Me.ToolStripButton13.Text = "Util."
		Me.ToolStripButton13.ToolTipText = "Choix de l'utilisateur"
		'
		'ToolStripButton14
		'
		Me.ToolStripButton14.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.ToolStripButton14.Image = CType(resources.GetObject("ToolStripButton14.Image"), System.Drawing.Image)
		Me.ToolStripButton14.ImageTransparentColor = System.Drawing.Color.Maroon
		Me.ToolStripButton14.Name = "ToolStripButton14"
		Me.ToolStripButton14.Size = New System.Drawing.Size(28, 28)
		Me.ToolStripButton14.Text = "Param."
		Me.ToolStripButton14.ToolTipText = "Saisie et mise à jour des paramètres utilisateur"
		'
		'ToolStripButton15
		'
		Me.ToolStripButton15.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.ToolStripButton15.Image = CType(resources.GetObject("ToolStripButton15.Image"), System.Drawing.Image)
		Me.ToolStripButton15.ImageTransparentColor = System.Drawing.Color.Maroon
		Me.ToolStripButton15.Name = "ToolStripButton15"
		Me.ToolStripButton15.Size = New System.Drawing.Size(28, 28)
		Me.ToolStripButton15.Text = "Réorg."
		Me.ToolStripButton15.ToolTipText = "Réorganisation des fichiers"
		'
		'ToolStripButton16
		'
		Me.ToolStripButton16.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.ToolStripButton16.Image = CType(resources.GetObject("ToolStripButton16.Image"), System.Drawing.Image)
		Me.ToolStripButton16.ImageTransparentColor = System.Drawing.Color.Maroon
		Me.ToolStripButton16.Name = "ToolStripButton16"
		Me.ToolStripButton16.Size = New System.Drawing.Size(28, 28)
		Me.ToolStripButton16.Text = "Sauv."
		Me.ToolStripButton16.ToolTipText = "Sauvegarde des données"
		'
		'ToolStripButton17
		'
		Me.ToolStripButton17.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.ToolStripButton17.Image = CType(resources.GetObject("ToolStripButton17.Image"), System.Drawing.Image)
		Me.ToolStripButton17.ImageTransparentColor = System.Drawing.Color.Maroon
		Me.ToolStripButton17.Name = "ToolStripButton17"
		Me.ToolStripButton17.Size = New System.Drawing.Size(28, 28)
		Me.ToolStripButton17.Text = "Rest."
		Me.ToolStripButton17.ToolTipText = "Restauration des données"
		'
		'ToolStripButton18
		'
		Me.ToolStripButton18.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.ToolStripButton18.Image = CType(resources.GetObject("ToolStripButton18.Image"), System.Drawing.Image)
		Me.ToolStripButton18.ImageTransparentColor = System.Drawing.Color.Maroon
		Me.ToolStripButton18.Name = "ToolStripButton18"
		Me.ToolStripButton18.Size = New System.Drawing.Size(28, 28)
		Me.ToolStripButton18.Text = "Imp."
		Me.ToolStripButton18.ToolTipText = "Importation des données"
		'
		'ToolStripButton19
		'
		Me.ToolStripButton19.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.ToolStripButton19.Image = CType(resources.GetObject("ToolStripButton19.Image"), System.Drawing.Image)
		Me.ToolStripButton19.ImageTransparentColor = System.Drawing.Color.Maroon
		Me.ToolStripButton19.Name = "ToolStripButton19"
		Me.ToolStripButton19.Size = New System.Drawing.Size(28, 28)
		Me.ToolStripButton19.Text = "Exp."
		Me.ToolStripButton19.ToolTipText = "Exportation des données"
		'
		'ToolStripSeparator6
		'
		Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
		Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 31)
		'
		'ToolStripButton20
		'
		Me.ToolStripButton20.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.ToolStripButton20.Image = CType(resources.GetObject("ToolStripButton20.Image"), System.Drawing.Image)
		Me.ToolStripButton20.ImageTransparentColor = System.Drawing.Color.Maroon
		Me.ToolStripButton20.Name = "ToolStripButton20"
		Me.ToolStripButton20.Size = New System.Drawing.Size(28, 28)
		Me.ToolStripButton20.Text = "Aide"
		'
		'ToolStripButton21
		'
		Me.ToolStripButton21.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.ToolStripButton21.Image = CType(resources.GetObject("ToolStripButton21.Image"), System.Drawing.Image)
		Me.ToolStripButton21.ImageTransparentColor = System.Drawing.Color.Maroon
		Me.ToolStripButton21.Name = "ToolStripButton21"
		Me.ToolStripButton21.Size = New System.Drawing.Size(28, 28)
		Me.ToolStripButton21.Text = "Quitter"
		'
		'AccèsAuSiteInternetOutilDeContrôleDGFiPToolStripMenuItem
		'
		Me.AccèsAuSiteInternetOutilDeContrôleDGFiPToolStripMenuItem.Name = "AccèsAuSiteInternetOutilDeContrôleDGFiPToolStripMenuItem"
		Me.AccèsAuSiteInternetOutilDeContrôleDGFiPToolStripMenuItem.Size = New System.Drawing.Size(360, 22)
		Me.AccèsAuSiteInternetOutilDeContrôleDGFiPToolStripMenuItem.Text = "Accès au site Internet outil de contrôle DGFiP"
		'
		'frmMain
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(821, 566)
		Me.Controls.Add(Me.ToolStrip1)
		Me.Controls.Add(Me.PanelFond)
		Me.Controls.Add(Me.StatusBar1)
		Me.Controls.Add(Me.MenuStrip1)
		Me.HelpProvider1.SetHelpKeyword(Me, "Index")
		Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Index)
		Me.HelpProvider1.SetHelpString(Me, "")
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.IsMdiContainer = True
		Me.KeyPreview = True
		Me.MainMenuStrip = Me.MenuStrip1
		Me.MinimumSize = New System.Drawing.Size(MIN_WIDTH, MIN_HEIGHT)
		Me.Name = "frmMain"
		Me.HelpProvider1.SetShowHelp(Me, True)
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Valreren"
		CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.StatusBarPanel2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.StatusBarPanel3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.StatusBarPanel4, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.StatusBarPanel5, System.ComponentModel.ISupportInitialize).EndInit()
		Me.MenuStrip1.ResumeLayout(False)
		Me.MenuStrip1.PerformLayout()
		Me.ToolStrip1.ResumeLayout(False)
		Me.ToolStrip1.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub

#End Region

End Class
