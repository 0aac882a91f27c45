<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmficheAdministrative
    Inherits modTooltipAide

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmficheAdministrative))
        Me.CtrlExit1 = New Valreren.Skin1.ctrlExit()
        Me.lblNom = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cRECTO = New System.Windows.Forms.TextBox()
        Me.cSECU = New Valreren.Skin1.ctrlSaisie()
        Me.cNAISS = New Valreren.Skin1.ctrlDate()
        Me.cFAX = New Valreren.Skin1.ctrlSaisie()
        Me.cPORT = New Valreren.Skin1.ctrlSaisie()
        Me.cTEL2 = New Valreren.Skin1.ctrlSaisie()
        Me.cTEL1 = New Valreren.Skin1.ctrlSaisie()
        Me.cVILLE = New Valreren.Skin1.ctrlSaisie()
        Me.cCP = New Valreren.Skin1.ctrlSaisie()
        Me.cADR2 = New Valreren.Skin1.ctrlSaisie()
        Me.cDERVIS = New Valreren.Skin1.ctrlDate()
        Me.cVERSO = New System.Windows.Forms.TextBox()
        Me.cADR1 = New Valreren.Skin1.ctrlSaisie()
        Me.cBANQUE = New Valreren.Skin1.ctrlListe()
        Me.cMUTU = New Valreren.Skin1.ctrlListe()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.CtrlFirstPreviousNextLast1 = New Valreren.Skin1.ctrlFirstPreviousNextLast()
        Me.CtrlPreviewPrint1 = New Valreren.Skin1.ctrlPreviewPrint()
        Me.CtrlDeuxBoutons1 = New Valreren.Skin1.ctrlDeuxBoutons()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Raccourcis = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.PrevisualiserToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Previsualiser2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImprimerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Imprimer2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PremierToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrécédentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SuivantToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DernierToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblTaillePolice = New System.Windows.Forms.Label()
        Me.tbTaillePolice = New System.Windows.Forms.TextBox()
        Me.vsbTaillePolice = New System.Windows.Forms.VScrollBar()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Raccourcis.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CtrlExit1
        '
        Me.CtrlExit1.Location = New System.Drawing.Point(559, 382)
        Me.CtrlExit1.Name = "CtrlExit1"
        Me.CtrlExit1.Size = New System.Drawing.Size(56, 44)
        Me.CtrlExit1.TabIndex = 2
        '
        'lblNom
        '
        Me.lblNom.AutoSize = True
        Me.lblNom.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNom.Location = New System.Drawing.Point(8, 4)
        Me.lblNom.Name = "lblNom"
        Me.lblNom.Size = New System.Drawing.Size(45, 20)
        Me.lblNom.TabIndex = 1003
        Me.lblNom.Text = "Nom"
        '
        'ToolTip1
        '
        Me.ToolTip1.Active = False
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ShowAlways = True
        Me.ToolTip1.ToolTipTitle = "Aide"
        '
        'cRECTO
        '
        Me.cRECTO.Location = New System.Drawing.Point(354, 101)
        Me.cRECTO.Multiline = True
        Me.cRECTO.Name = "cRECTO"
        Me.cRECTO.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.cRECTO.Size = New System.Drawing.Size(230, 156)
        Me.cRECTO.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.cRECTO, "Observations personnelles non imprimées (Clic droit pour accéder au lexique)")
        '
        'cSECU
        '
        Me.cSECU.agAutoriserAlpha = True
        Me.cSECU.agAutoriserAutres = True
        Me.cSECU.agAutoriserBlanc = True
        Me.cSECU.agAutoriserMoins = True
        Me.cSECU.agAutoriserNum = True
        Me.cSECU.agAutoriserVirgule = True
        Me.cSECU.agCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cSECU.agMaxChar = 21
        Me.cSECU.agMultiline = False
        Me.cSECU.agObligatoire = False
        Me.cSECU.agTaillePolice = 8.25!
        Me.cSECU.agTrimSaisie = True
        Me.cSECU.agValue = ""
        Me.cSECU.Location = New System.Drawing.Point(162, 235)
        Me.cSECU.Name = "cSECU"
        Me.cSECU.Size = New System.Drawing.Size(173, 22)
        Me.cSECU.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.cSECU, "Numéro de sécurité sociale préformaté (inutile de taper les espaces)")
        '
        'cNAISS
        '
        Me.cNAISS.agDateValue = CType(resources.GetObject("cNAISS.agDateValue"), Object)
        Me.cNAISS.agLibelle = ""
        Me.cNAISS.agMode = Valreren.Skin1.ctrlDate.eMode.ModePasDateFuture
        Me.cNAISS.agModeLibelle = Valreren.Skin1.ctrlDate.eModeLibelle.DureeEcoulee
        Me.cNAISS.agObligatoire = False
        Me.cNAISS.agTextValue = ""
        Me.cNAISS.agXlibelle = 95
        Me.ErrorProvider1.SetError(Me.cNAISS, "Date en erreur")
        Me.ErrorProvider1.SetIconAlignment(Me.cNAISS, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cNAISS, 5)
        Me.cNAISS.Location = New System.Drawing.Point(162, 206)
        Me.cNAISS.Name = "cNAISS"
        Me.cNAISS.Size = New System.Drawing.Size(192, 22)
        Me.cNAISS.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.cNAISS, "Date de naissance")
        '
        'cFAX
        '
        Me.cFAX.agAutoriserAlpha = True
        Me.cFAX.agAutoriserAutres = True
        Me.cFAX.agAutoriserBlanc = True
        Me.cFAX.agAutoriserMoins = True
        Me.cFAX.agAutoriserNum = True
        Me.cFAX.agAutoriserVirgule = True
        Me.cFAX.agCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cFAX.agMaxChar = 15
        Me.cFAX.agMultiline = False
        Me.cFAX.agObligatoire = False
        Me.cFAX.agTaillePolice = 8.25!
        Me.cFAX.agTrimSaisie = True
        Me.cFAX.agValue = ""
        Me.cFAX.Location = New System.Drawing.Point(162, 178)
        Me.cFAX.Name = "cFAX"
        Me.cFAX.Size = New System.Drawing.Size(121, 22)
        Me.cFAX.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.cFAX, "Numéro de fax")
        '
        'cPORT
        '
        Me.cPORT.agAutoriserAlpha = True
        Me.cPORT.agAutoriserAutres = True
        Me.cPORT.agAutoriserBlanc = True
        Me.cPORT.agAutoriserMoins = True
        Me.cPORT.agAutoriserNum = True
        Me.cPORT.agAutoriserVirgule = True
        Me.cPORT.agCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cPORT.agMaxChar = 15
        Me.cPORT.agMultiline = False
        Me.cPORT.agObligatoire = False
        Me.cPORT.agTaillePolice = 8.25!
        Me.cPORT.agTrimSaisie = True
        Me.cPORT.agValue = ""
        Me.cPORT.Location = New System.Drawing.Point(162, 156)
        Me.cPORT.Name = "cPORT"
        Me.cPORT.Size = New System.Drawing.Size(121, 22)
        Me.cPORT.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.cPORT, "Numéro de téléphone portable")
        '
        'cTEL2
        '
        Me.cTEL2.agAutoriserAlpha = True
        Me.cTEL2.agAutoriserAutres = True
        Me.cTEL2.agAutoriserBlanc = True
        Me.cTEL2.agAutoriserMoins = True
        Me.cTEL2.agAutoriserNum = True
        Me.cTEL2.agAutoriserVirgule = True
        Me.cTEL2.agCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cTEL2.agMaxChar = 15
        Me.cTEL2.agMultiline = False
        Me.cTEL2.agObligatoire = False
        Me.cTEL2.agTaillePolice = 8.25!
        Me.cTEL2.agTrimSaisie = True
        Me.cTEL2.agValue = ""
        Me.cTEL2.Location = New System.Drawing.Point(162, 134)
        Me.cTEL2.Name = "cTEL2"
        Me.cTEL2.Size = New System.Drawing.Size(121, 22)
        Me.cTEL2.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.cTEL2, "Deuxième numéro de téléphone")
        '
        'cTEL1
        '
        Me.cTEL1.agAutoriserAlpha = True
        Me.cTEL1.agAutoriserAutres = True
        Me.cTEL1.agAutoriserBlanc = True
        Me.cTEL1.agAutoriserMoins = True
        Me.cTEL1.agAutoriserNum = True
        Me.cTEL1.agAutoriserVirgule = True
        Me.cTEL1.agCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cTEL1.agMaxChar = 15
        Me.cTEL1.agMultiline = False
        Me.cTEL1.agObligatoire = False
        Me.cTEL1.agTaillePolice = 8.25!
        Me.cTEL1.agTrimSaisie = True
        Me.cTEL1.agValue = ""
        Me.cTEL1.Location = New System.Drawing.Point(162, 112)
        Me.cTEL1.Name = "cTEL1"
        Me.cTEL1.Size = New System.Drawing.Size(121, 22)
        Me.cTEL1.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.cTEL1, "Premier numéro de téléphone")
        '
        'cVILLE
        '
        Me.cVILLE.agAutoriserAlpha = True
        Me.cVILLE.agAutoriserAutres = True
        Me.cVILLE.agAutoriserBlanc = True
        Me.cVILLE.agAutoriserMoins = True
        Me.cVILLE.agAutoriserNum = True
        Me.cVILLE.agAutoriserVirgule = True
        Me.cVILLE.agCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cVILLE.agMaxChar = 50
        Me.cVILLE.agMultiline = False
        Me.cVILLE.agObligatoire = False
        Me.cVILLE.agTaillePolice = 8.25!
        Me.cVILLE.agTrimSaisie = True
        Me.cVILLE.agValue = ""
        Me.cVILLE.Location = New System.Drawing.Point(243, 56)
        Me.cVILLE.Name = "cVILLE"
        Me.cVILLE.Size = New System.Drawing.Size(341, 22)
        Me.cVILLE.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.cVILLE, "Ville")
        '
        'cCP
        '
        Me.cCP.agAutoriserAlpha = True
        Me.cCP.agAutoriserAutres = True
        Me.cCP.agAutoriserBlanc = True
        Me.cCP.agAutoriserMoins = True
        Me.cCP.agAutoriserNum = True
        Me.cCP.agAutoriserVirgule = True
        Me.cCP.agCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cCP.agMaxChar = 5
        Me.cCP.agMultiline = False
        Me.cCP.agObligatoire = False
        Me.cCP.agTaillePolice = 8.25!
        Me.cCP.agTrimSaisie = True
        Me.cCP.agValue = ""
        Me.cCP.Location = New System.Drawing.Point(162, 56)
        Me.cCP.Name = "cCP"
        Me.cCP.Size = New System.Drawing.Size(75, 22)
        Me.cCP.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.cCP, "Code postal")
        '
        'cADR2
        '
        Me.cADR2.agAutoriserAlpha = True
        Me.cADR2.agAutoriserAutres = True
        Me.cADR2.agAutoriserBlanc = True
        Me.cADR2.agAutoriserMoins = True
        Me.cADR2.agAutoriserNum = True
        Me.cADR2.agAutoriserVirgule = True
        Me.cADR2.agCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cADR2.agMaxChar = 50
        Me.cADR2.agMultiline = False
        Me.cADR2.agObligatoire = False
        Me.cADR2.agTaillePolice = 8.25!
        Me.cADR2.agTrimSaisie = True
        Me.cADR2.agValue = ""
        Me.cADR2.Location = New System.Drawing.Point(162, 34)
        Me.cADR2.Name = "cADR2"
        Me.cADR2.Size = New System.Drawing.Size(422, 22)
        Me.cADR2.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.cADR2, "Deuxième ligne d'adresse")
        '
        'cDERVIS
        '
        Me.cDERVIS.agDateValue = CType(resources.GetObject("cDERVIS.agDateValue"), Object)
        Me.cDERVIS.agLibelle = ""
        Me.cDERVIS.agMode = Valreren.Skin1.ctrlDate.eMode.ModePasDateFuture
        Me.cDERVIS.agModeLibelle = Valreren.Skin1.ctrlDate.eModeLibelle.DureeEcoulee
        Me.cDERVIS.agObligatoire = False
        Me.cDERVIS.agTextValue = ""
        Me.cDERVIS.agXlibelle = 95
        Me.ErrorProvider1.SetError(Me.cDERVIS, "Date en erreur")
        Me.ErrorProvider1.SetIconAlignment(Me.cDERVIS, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cDERVIS, 5)
        Me.cDERVIS.Location = New System.Drawing.Point(162, 84)
        Me.cDERVIS.Name = "cDERVIS"
        Me.cDERVIS.Size = New System.Drawing.Size(192, 22)
        Me.cDERVIS.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.cDERVIS, "Date de dernière visite ou de dernière consultation")
        '
        'cVERSO
        '
        Me.cVERSO.Location = New System.Drawing.Point(6, 6)
        Me.cVERSO.Multiline = True
        Me.cVERSO.Name = "cVERSO"
        Me.cVERSO.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.cVERSO.Size = New System.Drawing.Size(587, 312)
        Me.cVERSO.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.cVERSO, "Zone de texte libre (Clic droit pour accéder au lexique)")
        '
        'cADR1
        '
        Me.cADR1.agAutoriserAlpha = True
        Me.cADR1.agAutoriserAutres = True
        Me.cADR1.agAutoriserBlanc = True
        Me.cADR1.agAutoriserMoins = True
        Me.cADR1.agAutoriserNum = True
        Me.cADR1.agAutoriserVirgule = True
        Me.cADR1.agCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cADR1.agMaxChar = 50
        Me.cADR1.agMultiline = False
        Me.cADR1.agObligatoire = False
        Me.cADR1.agTaillePolice = 8.25!
        Me.cADR1.agTrimSaisie = True
        Me.cADR1.agValue = ""
        Me.cADR1.Location = New System.Drawing.Point(162, 12)
        Me.cADR1.Name = "cADR1"
        Me.cADR1.Size = New System.Drawing.Size(422, 22)
        Me.cADR1.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.cADR1, "Première ligne d'adresse")
        '
        'cBANQUE
        '
        Me.cBANQUE.agAutoriserGRAP = False
        Me.cBANQUE.agAvecLibelle = True
        Me.cBANQUE.agLargeurSaisie = 68
        Me.cBANQUE.agLibelle = ""
        Me.cBANQUE.agMode = Valreren.Skin1.ctrlListe.eMode.Banque
        Me.cBANQUE.agObligatoire = False
        Me.cBANQUE.agPasDeBouton = False
        Me.cBANQUE.agRepositionnementListe = True
        Me.cBANQUE.agSelection = ""
        Me.cBANQUE.agValue = ""
        Me.cBANQUE.agXlibelle = 110
        Me.ErrorProvider1.SetError(Me.cBANQUE, "Erreur")
        Me.ErrorProvider1.SetIconAlignment(Me.cBANQUE, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cBANQUE, 5)
        Me.cBANQUE.Location = New System.Drawing.Point(162, 290)
        Me.cBANQUE.Name = "cBANQUE"
        Me.cBANQUE.Size = New System.Drawing.Size(290, 21)
        Me.cBANQUE.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.cBANQUE, "Table des banques émettrices : bouton droit de la souris, Ctrl-Entrée ou clic sur " & _
        "l'icône liste")
        '
        'cMUTU
        '
        Me.cMUTU.agAutoriserGRAP = False
        Me.cMUTU.agAvecLibelle = True
        Me.cMUTU.agLargeurSaisie = 68
        Me.cMUTU.agLibelle = "DefTypeTPObligatoire"
        Me.cMUTU.agMode = Valreren.Skin1.ctrlListe.eMode.TypeTP
        Me.cMUTU.agObligatoire = False
        Me.cMUTU.agPasDeBouton = False
        Me.cMUTU.agRepositionnementListe = True
        Me.cMUTU.agSelection = ""
        Me.cMUTU.agValue = ""
        Me.cMUTU.agXlibelle = 110
        Me.ErrorProvider1.SetError(Me.cMUTU, "Erreur")
        Me.ErrorProvider1.SetIconAlignment(Me.cMUTU, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cMUTU, 5)
        Me.cMUTU.Location = New System.Drawing.Point(162, 263)
        Me.cMUTU.Name = "cMUTU"
        Me.cMUTU.Size = New System.Drawing.Size(290, 21)
        Me.cMUTU.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.cMUTU, "Table des tiers payant : bouton droit de la souris, Ctrl-Entrée ou clic sur l'icô" & _
        "ne liste")
        '
        'CtrlFirstPreviousNextLast1
        '
        Me.CtrlFirstPreviousNextLast1.agFirstActive = True
        Me.CtrlFirstPreviousNextLast1.agLastActive = True
        Me.CtrlFirstPreviousNextLast1.agNextActive = True
        Me.CtrlFirstPreviousNextLast1.agPreviousActive = True
        Me.CtrlFirstPreviousNextLast1.Location = New System.Drawing.Point(123, 382)
        Me.CtrlFirstPreviousNextLast1.Name = "CtrlFirstPreviousNextLast1"
        Me.CtrlFirstPreviousNextLast1.Size = New System.Drawing.Size(178, 47)
        Me.CtrlFirstPreviousNextLast1.TabIndex = 4
        '
        'CtrlPreviewPrint1
        '
        Me.CtrlPreviewPrint1.agPreviewActif = True
        Me.CtrlPreviewPrint1.agPrintActif = True
        Me.CtrlPreviewPrint1.Location = New System.Drawing.Point(12, 382)
        Me.CtrlPreviewPrint1.Name = "CtrlPreviewPrint1"
        Me.CtrlPreviewPrint1.Size = New System.Drawing.Size(105, 46)
        Me.CtrlPreviewPrint1.TabIndex = 3
        '
        'CtrlDeuxBoutons1
        '
        Me.CtrlDeuxBoutons1.agBouton1Actif = True
        Me.CtrlDeuxBoutons1.agBouton2Actif = True
        Me.CtrlDeuxBoutons1.agDistanceBoutons = 6
        Me.CtrlDeuxBoutons1.agInverserTabulation = False
        Me.CtrlDeuxBoutons1.agLargeurBouton1 = 70
        Me.CtrlDeuxBoutons1.agLargeurBouton2 = 70
        Me.CtrlDeuxBoutons1.agTexteBouton1 = "&Enregistrer"
        Me.CtrlDeuxBoutons1.agTexteBouton2 = "&Supprimer"
        Me.CtrlDeuxBoutons1.agTexteEncadrement = ""
        Me.CtrlDeuxBoutons1.agTooltipBouton1 = "Accepte la saisie et enregistre dans les fichiers"
        Me.CtrlDeuxBoutons1.agTooltipBouton2 = "Détruit définitivement l'enregistrement affiché actuellement"
        Me.CtrlDeuxBoutons1.Location = New System.Drawing.Point(392, 382)
        Me.CtrlDeuxBoutons1.Name = "CtrlDeuxBoutons1"
        Me.CtrlDeuxBoutons1.Size = New System.Drawing.Size(161, 44)
        Me.CtrlDeuxBoutons1.TabIndex = 1
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.ItemSize = New System.Drawing.Size(302, 18)
        Me.TabControl1.Location = New System.Drawing.Point(12, 33)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(607, 350)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.cRECTO)
        Me.TabPage1.Controls.Add(Me.cBANQUE)
        Me.TabPage1.Controls.Add(Me.cMUTU)
        Me.TabPage1.Controls.Add(Me.cSECU)
        Me.TabPage1.Controls.Add(Me.cNAISS)
        Me.TabPage1.Controls.Add(Me.cFAX)
        Me.TabPage1.Controls.Add(Me.cPORT)
        Me.TabPage1.Controls.Add(Me.cTEL2)
        Me.TabPage1.Controls.Add(Me.cTEL1)
        Me.TabPage1.Controls.Add(Me.cVILLE)
        Me.TabPage1.Controls.Add(Me.cCP)
        Me.TabPage1.Controls.Add(Me.cADR2)
        Me.TabPage1.Controls.Add(Me.cADR1)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.cDERVIS)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(599, 324)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "RECTO (Alt-R)"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(351, 84)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(35, 13)
        Me.Label12.TabIndex = 11
        Me.Label12.Text = "Notes"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(16, 290)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(44, 13)
        Me.Label11.TabIndex = 10
        Me.Label11.Text = "Banque"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(16, 263)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(47, 13)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "Mutuelle"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(16, 235)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(110, 13)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "N° de sécurité sociale"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(16, 206)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(96, 13)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Date de naissance"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(16, 178)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(76, 13)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Numéro de fax"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(16, 156)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(46, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Portable"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(16, 134)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(67, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Téléphone 2"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(16, 112)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(67, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Téléphone 1"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(16, 84)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(113, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Date de dernière visite"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(16, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(93, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Code postal / Ville"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Adresse"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.cVERSO)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(599, 324)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "VERSO (Alt-V)"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Raccourcis
        '
        Me.Raccourcis.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrevisualiserToolStripMenuItem, Me.Previsualiser2ToolStripMenuItem, Me.ImprimerToolStripMenuItem, Me.Imprimer2ToolStripMenuItem, Me.PremierToolStripMenuItem, Me.PrécédentToolStripMenuItem, Me.SuivantToolStripMenuItem, Me.DernierToolStripMenuItem})
        Me.Raccourcis.Name = "RaccourcisImpression"
        Me.Raccourcis.Size = New System.Drawing.Size(181, 180)
        '
        'PrevisualiserToolStripMenuItem
        '
        Me.PrevisualiserToolStripMenuItem.Name = "PrevisualiserToolStripMenuItem"
        Me.PrevisualiserToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.PrevisualiserToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.PrevisualiserToolStripMenuItem.Text = "Previsualiser"
        '
        'Previsualiser2ToolStripMenuItem
        '
        Me.Previsualiser2ToolStripMenuItem.Name = "Previsualiser2ToolStripMenuItem"
        Me.Previsualiser2ToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F6
        Me.Previsualiser2ToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.Previsualiser2ToolStripMenuItem.Text = "Previsualiser 2"
        '
        'ImprimerToolStripMenuItem
        '
        Me.ImprimerToolStripMenuItem.Name = "ImprimerToolStripMenuItem"
        Me.ImprimerToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.I), System.Windows.Forms.Keys)
        Me.ImprimerToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.ImprimerToolStripMenuItem.Text = "Imprimer"
        '
        'Imprimer2ToolStripMenuItem
        '
        Me.Imprimer2ToolStripMenuItem.Name = "Imprimer2ToolStripMenuItem"
        Me.Imprimer2ToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F7
        Me.Imprimer2ToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.Imprimer2ToolStripMenuItem.Text = "Imprimer 2"
        '
        'PremierToolStripMenuItem
        '
        Me.PremierToolStripMenuItem.Name = "PremierToolStripMenuItem"
        Me.PremierToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.PremierToolStripMenuItem.Text = "Premier"
        '
        'PrécédentToolStripMenuItem
        '
        Me.PrécédentToolStripMenuItem.Name = "PrécédentToolStripMenuItem"
        Me.PrécédentToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.PrécédentToolStripMenuItem.Text = "Précédent"
        '
        'SuivantToolStripMenuItem
        '
        Me.SuivantToolStripMenuItem.Name = "SuivantToolStripMenuItem"
        Me.SuivantToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.SuivantToolStripMenuItem.Text = "Suivant"
        '
        'DernierToolStripMenuItem
        '
        Me.DernierToolStripMenuItem.Name = "DernierToolStripMenuItem"
        Me.DernierToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.DernierToolStripMenuItem.Text = "Dernier"
        '
        'lblTaillePolice
        '
        Me.lblTaillePolice.Location = New System.Drawing.Point(305, 392)
        Me.lblTaillePolice.Name = "lblTaillePolice"
        Me.lblTaillePolice.Size = New System.Drawing.Size(35, 31)
        Me.lblTaillePolice.TabIndex = 1009
        Me.lblTaillePolice.Text = "Taille police"
        Me.lblTaillePolice.Visible = False
        '
        'tbTaillePolice
        '
        Me.tbTaillePolice.Location = New System.Drawing.Point(344, 396)
        Me.tbTaillePolice.Name = "tbTaillePolice"
        Me.tbTaillePolice.ReadOnly = True
        Me.tbTaillePolice.Size = New System.Drawing.Size(26, 20)
        Me.tbTaillePolice.TabIndex = 5
        Me.tbTaillePolice.Visible = False
        '
        'vsbTaillePolice
        '
        Me.vsbTaillePolice.Location = New System.Drawing.Point(370, 396)
        Me.vsbTaillePolice.Name = "vsbTaillePolice"
        Me.vsbTaillePolice.Size = New System.Drawing.Size(14, 20)
        Me.vsbTaillePolice.TabIndex = 4
        Me.vsbTaillePolice.Visible = False
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'frmficheAdministrative
        '
        Me.ClientSize = New System.Drawing.Size(629, 434)
        Me.ContextMenuStrip = Me.Raccourcis
        Me.Controls.Add(Me.vsbTaillePolice)
        Me.Controls.Add(Me.tbTaillePolice)
        Me.Controls.Add(Me.lblTaillePolice)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.CtrlDeuxBoutons1)
        Me.Controls.Add(Me.lblNom)
        Me.Controls.Add(Me.CtrlFirstPreviousNextLast1)
        Me.Controls.Add(Me.CtrlPreviewPrint1)
        Me.Controls.Add(Me.CtrlExit1)
        Me.HelpProvider1.SetHelpKeyword(Me, "Noms des patients")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.KeyPreview = True
        Me.Name = "frmficheAdministrative"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.Text = "Fiche administrative"
        Me.ToolTip1.SetToolTip(Me, "Première ligne d'adresse")
        Me.Controls.SetChildIndex(Me.CtrlExit1, 0)
        Me.Controls.SetChildIndex(Me.CtrlPreviewPrint1, 0)
        Me.Controls.SetChildIndex(Me.CtrlFirstPreviousNextLast1, 0)
        Me.Controls.SetChildIndex(Me.lblNom, 0)
        Me.Controls.SetChildIndex(Me.CtrlDeuxBoutons1, 0)
        Me.Controls.SetChildIndex(Me.TabControl1, 0)
        Me.Controls.SetChildIndex(Me.lblTaillePolice, 0)
        Me.Controls.SetChildIndex(Me.tbTaillePolice, 0)
        Me.Controls.SetChildIndex(Me.vsbTaillePolice, 0)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.Raccourcis.ResumeLayout(False)
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CtrlExit1 As Valreren.Skin1.ctrlExit
    Friend WithEvents lblNom As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents CtrlFirstPreviousNextLast1 As Valreren.Skin1.ctrlFirstPreviousNextLast
    Friend WithEvents CtrlPreviewPrint1 As Valreren.Skin1.ctrlPreviewPrint
    Friend WithEvents CtrlDeuxBoutons1 As Valreren.Skin1.ctrlDeuxBoutons
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Raccourcis As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents PrevisualiserToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Previsualiser2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImprimerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Imprimer2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblTaillePolice As System.Windows.Forms.Label
    Friend WithEvents cVERSO As System.Windows.Forms.TextBox
    Friend WithEvents tbTaillePolice As System.Windows.Forms.TextBox
    Friend WithEvents vsbTaillePolice As System.Windows.Forms.VScrollBar
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cVILLE As Valreren.Skin1.ctrlSaisie
    Friend WithEvents cCP As Valreren.Skin1.ctrlSaisie
    Friend WithEvents cADR2 As Valreren.Skin1.ctrlSaisie
    Friend WithEvents cADR1 As Valreren.Skin1.ctrlSaisie
    Friend WithEvents cDERVIS As Valreren.Skin1.ctrlDate
    Friend WithEvents cTEL2 As Valreren.Skin1.ctrlSaisie
    Friend WithEvents cTEL1 As Valreren.Skin1.ctrlSaisie
    Friend WithEvents cNAISS As Valreren.Skin1.ctrlDate
    Friend WithEvents cFAX As Valreren.Skin1.ctrlSaisie
    Friend WithEvents cPORT As Valreren.Skin1.ctrlSaisie
    Friend WithEvents cMUTU As Valreren.Skin1.ctrlListe
    Friend WithEvents cSECU As Valreren.Skin1.ctrlSaisie
    Friend WithEvents cBANQUE As Valreren.Skin1.ctrlListe
    Friend WithEvents cRECTO As System.Windows.Forms.TextBox
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents PremierToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrécédentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SuivantToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DernierToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
