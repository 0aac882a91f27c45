' Declares the main window's fixed minimum size and the fields behind its menu items, separators,
' toolbar, status bar, timer, image lists, help provider and background panel, plus two private
' references. Every control field is declared WithEvents, so any method of frmMain can bind to
' that field's events with a Handles clause, and assigning a new object to the field moves those
' bindings to it. Each field is only declared here and holds Nothing until an assignment runs.
' Because the class inherits Form, frmMain is itself a Windows Forms window. The two Imports bring
' the Valreren.Report and Valreren.Kernel namespaces into scope for this file.
Imports Valreren.Report
Imports Valreren.Kernel

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Code généré par le Concepteur Windows Form "

    ''' <summary>
    ''' Private compile-time constants, so every use sees 800 and 600 as fixed literals that cannot
    ''' change at run time and cannot be read outside frmMain.
    ''' </summary>
    Private Const MIN_WIDTH As Integer = 800    'Longueur minimum de la vitre
    Private Const MIN_HEIGHT As Integer = 600   'Hauteur minimum de la vitre

    'Booléen dont la valeur true indique que l'on vient
    'de proposer à l'utilisateur de sauvegarder les données

    Friend WithEvents InterrogationParcompteToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Friend makes these fields visible to any code in the same assembly, not just frmMain. A
    ''' trailing 1 in a name marks a separate field and a separate object from any item with the
    ''' same base name, and each has its own event bindings.
    ''' </summary>
    Friend WithEvents RechercheDécrituresToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JournalDeTrésoreriedépensesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JournalDeTrésorerierecettesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Separators are declared WithEvents like the menu items, although they only draw a dividing
    ''' line inside the menu they belong to.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LivresDeCaisseEtBanquesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GrandLivreDesComptesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GrandLivreDesComptesparRubrique2035ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImpressionDubrouillonDeLaDéclaration2035ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TéléchargementFormulaire2035DesRevenus2004ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImpressionDéclaration2035DesRevenus2004ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BalanceDetrésorerieToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BalanceDescomptesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DescomptesNomenclatureToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Desrubriques2035ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FichesDimmobilisationsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListeDesImmobilisationsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TableauAnnuelDesAmmortissementsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' This item and EditionDesTierspayantTraitésToolStripMenuItem1 further down are two distinct
    ''' objects. A Handles clause on one of them does not react to clicks on the other.
    ''' </summary>
    Friend WithEvents EditionDesTierspayantTraitésToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JournalDactivitéMédicaleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConsultationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImpressionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChiffreDaffairesJournalierToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConsultationToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CumulDesActesPartypeDacteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CumulDesActesParCompteDeTrésorerieToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListeDesActesParTypeDacteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TableauAnnuelParCompteDeTrésorerieToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TableauAnnuelDesCumulsDactesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TableauAnnuelDesCumulsDecoefficientsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' As with every field in this region, the declaration creates no menu item. The field stays
    ''' Nothing until an object is assigned to it.
    ''' </summary>
    Friend WithEvents FichierDesPatientsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReconstitutionDuFichierpatientToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NomenclaturecomptableToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FenêtreDeTestToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LeSaviezvousToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IndexToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AProposToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ParcompteDeTrésorerieToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ParCompteDenomenclatureToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DesdépensesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DesactesMédicauxToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DesAutresrecettesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem21 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' ToolStrip1 is the toolbar type that hosts the split buttons and plain buttons declared
    ''' below.
    ''' </summary>
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    ''' <summary>
    ''' A ToolStripSplitButton raises ButtonClick for its main face and opens a dropdown from its
    ''' arrow. Each dropdown entry, such as the menu items declared after it, raises its own Click
    ''' event separately.
    ''' </summary>
    Friend WithEvents ToolStripSplitButton1 As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents Test1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AjouterUneDépenseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSplitButton2 As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents BrouillardDeSaisieDesActesMédicauxToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AjouterUnActeMédicalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaisieEnGrappeDesActesMédicauxToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSplitButton3 As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents BrouillardDeSaisieDesAutresRecettesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaisieDuneRecetteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The button numbering skips 5. Each number is simply a separate field, and the order of the
    ''' declarations does not set the order on the toolbar.
    ''' </summary>
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton10 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton11 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton12 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton13 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton14 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton15 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton16 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton17 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton18 As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' Distinct from EditionDesTierspayantTraitésToolStripMenuItem above, even though the base name
    ''' is the same; both JournalDactivité fields work the same way.
    ''' </summary>
    Friend WithEvents EditionDesTierspayantTraitésToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JournalDactivitéMédicaleToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DépensesComptabiliséesToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AutresrecettesComptabiliséesToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExportationDesÉcrituresComptablesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Last of the menu fields. Adding a new item needs both a WithEvents field like these and an
    ''' object assigned to it before its handlers can fire.
    ''' </summary>
    Friend WithEvents AccèsAuSiteInternetOutilDeContrôleDGFiPToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

#End Region

#Region "Propriétés de la classe"

    ''' <summary>
    ''' Private and not WithEvents, so none of frmFondMain's events can be bound through a Handles
    ''' clause on this field. It holds Nothing until assigned.
    ''' </summary>
    Private m_Fond As frmFondMain

#End Region

    ''' <summary>
    ''' An IContainer. Disposing the container disposes every component that was added to it, so
    ''' components registered here are released together.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Uses the older StatusBar control rather than a StatusStrip. Its StatusBarPanel entries are
    ''' only drawn while the bar's ShowPanels property is True.
    ''' </summary>
    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents StatusBarPanel1 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusBarPanel2 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusBarPanel3 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusBarPanel4 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusBarPanel5 As System.Windows.Forms.StatusBarPanel
    ''' <summary>
    ''' A System.Windows.Forms.Timer raises Tick on the UI thread, so a handler can touch controls
    ''' directly. It fires only while Enabled is True, and ticks can be delayed while that thread is
    ''' busy.
    ''' </summary>
    Friend WithEvents TimerLocks As System.Windows.Forms.Timer
    ''' <summary>
    ''' ImageList holds images that controls refer to by index or by key. Removing or reordering
    ''' entries shifts the indexes every control relies on.
    ''' </summary>
    Friend WithEvents BoutonsToolbar As System.Windows.Forms.ImageList
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    ''' <summary>
    ''' A HelpProvider attaches help strings or help topics to individual controls. That help is
    ''' shown when the user presses F1 on the focused control.
    ''' </summary>
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    ''' <summary>
    ''' A plain Panel field. As with the other fields, its size and docking are set wherever the
    ''' object is created, not in this declaration.
    ''' </summary>
    Friend WithEvents PanelFond As System.Windows.Forms.Panel

    ''' <summary>
    ''' A private ToolStripMenuItem reference that is not WithEvents. It holds at most one item at a
    ''' time, starts as Nothing, and code that reads it must allow for Nothing.
    ''' </summary>
    Private m_DernierMenu As System.Windows.Forms.ToolStripMenuItem

End Class
