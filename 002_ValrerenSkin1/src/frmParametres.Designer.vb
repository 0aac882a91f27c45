Partial Class frmParametres
    Inherits modTooltipAide

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmParametres))
        Me.CtrlDeuxBoutons1 = New Valreren.Skin1.ctrlDeuxBoutons()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ctrlAPPEXP = New Valreren.Skin1.ctrlListe()
        Me.ctrlRETEXP = New Valreren.Skin1.ctrlListe()
        Me.ctrlVIRAPP = New Valreren.Skin1.ctrlListe()
        Me.ctrlVIRRET = New Valreren.Skin1.ctrlListe()
        Me.ctrlACHIMO = New Valreren.Skin1.ctrlListe()
        Me.ctrlCESIMO = New Valreren.Skin1.ctrlListe()
        Me.ctrlDOTAMO = New Valreren.Skin1.ctrlListe()
        Me.ctrlREIAMO = New Valreren.Skin1.ctrlListe()
        Me.cbETATPLAN = New System.Windows.Forms.CheckBox()
        Me.btnColorFond = New System.Windows.Forms.Button()
        Me.btnColorFen = New System.Windows.Forms.Button()
        Me.tbMDPP = New System.Windows.Forms.TextBox()
        Me.tbMDPG = New System.Windows.Forms.TextBox()
        Me.cCPT = New Valreren.Skin1.ctrlListe()
        Me.cCPTTIE = New Valreren.Skin1.ctrlListe()
        Me.cACT = New Valreren.Skin1.ctrlListe()
        Me.cTIE = New Valreren.Skin1.ctrlListe()
        Me.cbABA = New System.Windows.Forms.CheckBox()
        Me.cbACF = New System.Windows.Forms.CheckBox()
        Me.cbAML = New System.Windows.Forms.CheckBox()
        Me.cbAME = New System.Windows.Forms.CheckBox()
        Me.edcb = New System.Windows.Forms.CheckBox()
        Me.edchq = New System.Windows.Forms.CheckBox()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.MyPanel1 = New Valreren.Skin1.myPanel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cbPS = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cbLASTMENU = New System.Windows.Forms.CheckBox()
        Me.cbTEXTBO = New System.Windows.Forms.CheckBox()
        Me.cbABAT = New System.Windows.Forms.CheckBox()
        Me.cbATM = New System.Windows.Forms.CheckBox()
        Me.cbADF = New System.Windows.Forms.CheckBox()
        Me.btnImgFond = New System.Windows.Forms.Button()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.MyPanel2 = New Valreren.Skin1.myPanel()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.eddif = New System.Windows.Forms.CheckBox()
        Me.edtp = New System.Windows.Forms.CheckBox()
        Me.CtrlCpteTres4 = New Valreren.Skin1.ctrlCpteTres()
        Me.CtrlCpteTres3 = New Valreren.Skin1.ctrlCpteTres()
        Me.CtrlCpteTres2 = New Valreren.Skin1.ctrlCpteTres()
        Me.CtrlCpteTres1 = New Valreren.Skin1.ctrlCpteTres()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.lMDPP = New System.Windows.Forms.Label()
        Me.lMDPG = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.cbLSV = New System.Windows.Forms.CheckBox()
        Me.cbNOSAVE = New System.Windows.Forms.CheckBox()
        Me.cbESCQ = New System.Windows.Forms.CheckBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.MyPanel3 = New Valreren.Skin1.myPanel()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.rbAUTN = New Valreren.Skin1.myRadioButton()
        Me.rbAUTO = New Valreren.Skin1.myRadioButton()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.rbCOEN = New Valreren.Skin1.myRadioButton()
        Me.rbCOEO = New Valreren.Skin1.myRadioButton()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.rbREFN = New Valreren.Skin1.myRadioButton()
        Me.rbREFO = New Valreren.Skin1.myRadioButton()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cCOE = New Valreren.Skin1.ctrlMontant()
        Me.lCTP = New System.Windows.Forms.Label()
        Me.cCTP = New Valreren.Skin1.ctrlCpteTres()
        Me.lCPT = New System.Windows.Forms.Label()
        Me.lCOE = New System.Windows.Forms.Label()
        Me.lACT = New System.Windows.Forms.Label()
        Me.lTIE = New System.Windows.Forms.Label()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.visumajbd = New System.Windows.Forms.Button()
        Me.visulogex = New System.Windows.Forms.Button()
        Me.visulog = New System.Windows.Forms.Button()
        Me.pnlFISImaj = New System.Windows.Forms.GroupBox()
        Me.btnFISimaj = New System.Windows.Forms.Button()
        Me.cbFISImaj = New System.Windows.Forms.CheckBox()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.ofd = New System.Windows.Forms.OpenFileDialog()
        Me.cd = New System.Windows.Forms.ColorDialog()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.MyPanel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.MyPanel2.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.MyPanel3.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.pnlFISImaj.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CtrlDeuxBoutons1
        '
        Me.CtrlDeuxBoutons1.agBouton1Actif = True
        Me.CtrlDeuxBoutons1.agBouton2Actif = True
        Me.CtrlDeuxBoutons1.agDistanceBoutons = 8
        Me.CtrlDeuxBoutons1.agInverserTabulation = False
        Me.CtrlDeuxBoutons1.agLargeurBouton1 = 83
        Me.CtrlDeuxBoutons1.agLargeurBouton2 = 83
        Me.CtrlDeuxBoutons1.agTexteBouton1 = "&OK"
        Me.CtrlDeuxBoutons1.agTexteBouton2 = "&Annuler"
        Me.CtrlDeuxBoutons1.agTexteEncadrement = ""
        Me.CtrlDeuxBoutons1.agTooltipBouton1 = "Ferme l'écran en enregistrant les modifications "
        Me.CtrlDeuxBoutons1.agTooltipBouton2 = "Ferme l'écran sans prendre en compte les modifications"
        Me.CtrlDeuxBoutons1.Location = New System.Drawing.Point(512, 408)
        Me.CtrlDeuxBoutons1.Name = "CtrlDeuxBoutons1"
        Me.CtrlDeuxBoutons1.Size = New System.Drawing.Size(191, 44)
        Me.CtrlDeuxBoutons1.TabIndex = 0
        '
        'ctrlAPPEXP
        '
        Me.ctrlAPPEXP.agAutoriserGRAP = False
        Me.ctrlAPPEXP.agAvecLibelle = True
        Me.ctrlAPPEXP.agLargeurSaisie = 68
        Me.ctrlAPPEXP.agLibelle = ""
        Me.ctrlAPPEXP.agMode = Valreren.Skin1.ctrlListe.eMode.CompteNomenclature
        Me.ctrlAPPEXP.agObligatoire = True
        Me.ctrlAPPEXP.agPasDeBouton = False
        Me.ctrlAPPEXP.agRepositionnementListe = True
        Me.ctrlAPPEXP.agSelection = "patrim = true and typ = 'REC'"
        Me.ctrlAPPEXP.agValue = ""
        Me.ctrlAPPEXP.agXlibelle = 110
        Me.ErrorProvider1.SetError(Me.ctrlAPPEXP, "x")
        Me.HelpProvider1.SetHelpKeyword(Me.ctrlAPPEXP, "Numéro de compte nomenclature")
        Me.HelpProvider1.SetHelpNavigator(Me.ctrlAPPEXP, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.ErrorProvider1.SetIconAlignment(Me.ctrlAPPEXP, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.ctrlAPPEXP, 6)
        Me.ctrlAPPEXP.Location = New System.Drawing.Point(214, 31)
        Me.ctrlAPPEXP.Name = "ctrlAPPEXP"
        Me.HelpProvider1.SetShowHelp(Me.ctrlAPPEXP, True)
        Me.ctrlAPPEXP.Size = New System.Drawing.Size(361, 22)
        Me.ctrlAPPEXP.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.ctrlAPPEXP, "Table des comptes : bouton droit de la souris, Ctrl-Entrée ou clic sur l'icône lis" &
        "te")
        '
        'ctrlRETEXP
        '
        Me.ctrlRETEXP.agAutoriserGRAP = False
        Me.ctrlRETEXP.agAvecLibelle = True
        Me.ctrlRETEXP.agLargeurSaisie = 68
        Me.ctrlRETEXP.agLibelle = ""
        Me.ctrlRETEXP.agMode = Valreren.Skin1.ctrlListe.eMode.CompteNomenclature
        Me.ctrlRETEXP.agObligatoire = True
        Me.ctrlRETEXP.agPasDeBouton = False
        Me.ctrlRETEXP.agRepositionnementListe = True
        Me.ctrlRETEXP.agSelection = "patrim = true and typ = 'DEP'"
        Me.ctrlRETEXP.agValue = ""
        Me.ctrlRETEXP.agXlibelle = 110
        Me.ErrorProvider1.SetError(Me.ctrlRETEXP, "x")
        Me.HelpProvider1.SetHelpKeyword(Me.ctrlRETEXP, "Numéro de compte nomenclature")
        Me.HelpProvider1.SetHelpNavigator(Me.ctrlRETEXP, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.ErrorProvider1.SetIconAlignment(Me.ctrlRETEXP, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.ctrlRETEXP, 6)
        Me.ctrlRETEXP.Location = New System.Drawing.Point(214, 54)
        Me.ctrlRETEXP.Name = "ctrlRETEXP"
        Me.HelpProvider1.SetShowHelp(Me.ctrlRETEXP, True)
        Me.ctrlRETEXP.Size = New System.Drawing.Size(361, 22)
        Me.ctrlRETEXP.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.ctrlRETEXP, "Table des comptes : bouton droit de la souris, Ctrl-Entrée ou clic sur l'icône lis" &
        "te")
        '
        'ctrlVIRAPP
        '
        Me.ctrlVIRAPP.agAutoriserGRAP = False
        Me.ctrlVIRAPP.agAvecLibelle = True
        Me.ctrlVIRAPP.agLargeurSaisie = 68
        Me.ctrlVIRAPP.agLibelle = ""
        Me.ctrlVIRAPP.agMode = Valreren.Skin1.ctrlListe.eMode.CompteNomenclature
        Me.ctrlVIRAPP.agObligatoire = True
        Me.ctrlVIRAPP.agPasDeBouton = False
        Me.ctrlVIRAPP.agRepositionnementListe = True
        Me.ctrlVIRAPP.agSelection = "patrim = true and typ = 'REC'"
        Me.ctrlVIRAPP.agValue = ""
        Me.ctrlVIRAPP.agXlibelle = 110
        Me.ErrorProvider1.SetError(Me.ctrlVIRAPP, "x")
        Me.HelpProvider1.SetHelpKeyword(Me.ctrlVIRAPP, "Numéro de compte nomenclature")
        Me.HelpProvider1.SetHelpNavigator(Me.ctrlVIRAPP, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.ErrorProvider1.SetIconAlignment(Me.ctrlVIRAPP, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.ctrlVIRAPP, 6)
        Me.ctrlVIRAPP.Location = New System.Drawing.Point(215, 96)
        Me.ctrlVIRAPP.Name = "ctrlVIRAPP"
        Me.HelpProvider1.SetShowHelp(Me.ctrlVIRAPP, True)
        Me.ctrlVIRAPP.Size = New System.Drawing.Size(361, 22)
        Me.ctrlVIRAPP.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.ctrlVIRAPP, "Table des comptes : bouton droit de la souris, Ctrl-Entrée ou clic sur l'icône lis" &
        "te")
        '
        'ctrlVIRRET
        '
        Me.ctrlVIRRET.agAutoriserGRAP = False
        Me.ctrlVIRRET.agAvecLibelle = True
        Me.ctrlVIRRET.agLargeurSaisie = 68
        Me.ctrlVIRRET.agLibelle = ""
        Me.ctrlVIRRET.agMode = Valreren.Skin1.ctrlListe.eMode.CompteNomenclature
        Me.ctrlVIRRET.agObligatoire = True
        Me.ctrlVIRRET.agPasDeBouton = False
        Me.ctrlVIRRET.agRepositionnementListe = True
        Me.ctrlVIRRET.agSelection = "patrim = true and typ = 'DEP'"
        Me.ctrlVIRRET.agValue = ""
        Me.ctrlVIRRET.agXlibelle = 110
        Me.ErrorProvider1.SetError(Me.ctrlVIRRET, "x")
        Me.HelpProvider1.SetHelpKeyword(Me.ctrlVIRRET, "Numéro de compte nomenclature")
        Me.HelpProvider1.SetHelpNavigator(Me.ctrlVIRRET, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.ErrorProvider1.SetIconAlignment(Me.ctrlVIRRET, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.ctrlVIRRET, 6)
        Me.ctrlVIRRET.Location = New System.Drawing.Point(215, 119)
        Me.ctrlVIRRET.Name = "ctrlVIRRET"
        Me.HelpProvider1.SetShowHelp(Me.ctrlVIRRET, True)
        Me.ctrlVIRRET.Size = New System.Drawing.Size(361, 22)
        Me.ctrlVIRRET.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.ctrlVIRRET, "Table des comptes : bouton droit de la souris, Ctrl-Entrée ou clic sur l'icône lis" &
        "te")
        '
        'ctrlACHIMO
        '
        Me.ctrlACHIMO.agAutoriserGRAP = False
        Me.ctrlACHIMO.agAvecLibelle = True
        Me.ctrlACHIMO.agLargeurSaisie = 68
        Me.ctrlACHIMO.agLibelle = ""
        Me.ctrlACHIMO.agMode = Valreren.Skin1.ctrlListe.eMode.CompteNomenclature
        Me.ctrlACHIMO.agObligatoire = True
        Me.ctrlACHIMO.agPasDeBouton = False
        Me.ctrlACHIMO.agRepositionnementListe = True
        Me.ctrlACHIMO.agSelection = "patrim = true and typ = 'DEP'"
        Me.ctrlACHIMO.agValue = ""
        Me.ctrlACHIMO.agXlibelle = 110
        Me.ErrorProvider1.SetError(Me.ctrlACHIMO, "x")
        Me.HelpProvider1.SetHelpKeyword(Me.ctrlACHIMO, "Numéro de compte nomenclature")
        Me.HelpProvider1.SetHelpNavigator(Me.ctrlACHIMO, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.ErrorProvider1.SetIconAlignment(Me.ctrlACHIMO, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.ctrlACHIMO, 6)
        Me.ctrlACHIMO.Location = New System.Drawing.Point(215, 165)
        Me.ctrlACHIMO.Name = "ctrlACHIMO"
        Me.HelpProvider1.SetShowHelp(Me.ctrlACHIMO, True)
        Me.ctrlACHIMO.Size = New System.Drawing.Size(361, 22)
        Me.ctrlACHIMO.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.ctrlACHIMO, "Table des comptes : bouton droit de la souris, Ctrl-Entrée ou clic sur l'icône lis" &
        "te")
        '
        'ctrlCESIMO
        '
        Me.ctrlCESIMO.agAutoriserGRAP = False
        Me.ctrlCESIMO.agAvecLibelle = True
        Me.ctrlCESIMO.agLargeurSaisie = 68
        Me.ctrlCESIMO.agLibelle = ""
        Me.ctrlCESIMO.agMode = Valreren.Skin1.ctrlListe.eMode.CompteNomenclature
        Me.ctrlCESIMO.agObligatoire = True
        Me.ctrlCESIMO.agPasDeBouton = False
        Me.ctrlCESIMO.agRepositionnementListe = True
        Me.ctrlCESIMO.agSelection = "patrim = true and typ = 'REC'"
        Me.ctrlCESIMO.agValue = ""
        Me.ctrlCESIMO.agXlibelle = 110
        Me.ErrorProvider1.SetError(Me.ctrlCESIMO, "x")
        Me.HelpProvider1.SetHelpKeyword(Me.ctrlCESIMO, "Numéro de compte nomenclature")
        Me.HelpProvider1.SetHelpNavigator(Me.ctrlCESIMO, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.ErrorProvider1.SetIconAlignment(Me.ctrlCESIMO, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.ctrlCESIMO, 6)
        Me.ctrlCESIMO.Location = New System.Drawing.Point(215, 188)
        Me.ctrlCESIMO.Name = "ctrlCESIMO"
        Me.HelpProvider1.SetShowHelp(Me.ctrlCESIMO, True)
        Me.ctrlCESIMO.Size = New System.Drawing.Size(361, 22)
        Me.ctrlCESIMO.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.ctrlCESIMO, "Table des comptes : bouton droit de la souris, Ctrl-Entrée ou clic sur l'icône lis" &
        "te")
        '
        'ctrlDOTAMO
        '
        Me.ctrlDOTAMO.agAutoriserGRAP = False
        Me.ctrlDOTAMO.agAvecLibelle = True
        Me.ctrlDOTAMO.agLargeurSaisie = 68
        Me.ctrlDOTAMO.agLibelle = ""
        Me.ctrlDOTAMO.agMode = Valreren.Skin1.ctrlListe.eMode.CompteNomenclature
        Me.ctrlDOTAMO.agObligatoire = True
        Me.ctrlDOTAMO.agPasDeBouton = False
        Me.ctrlDOTAMO.agRepositionnementListe = True
        Me.ctrlDOTAMO.agSelection = "typ = 'DEP'"
        Me.ctrlDOTAMO.agValue = ""
        Me.ctrlDOTAMO.agXlibelle = 110
        Me.ErrorProvider1.SetError(Me.ctrlDOTAMO, "x")
        Me.HelpProvider1.SetHelpKeyword(Me.ctrlDOTAMO, "Numéro de compte nomenclature")
        Me.HelpProvider1.SetHelpNavigator(Me.ctrlDOTAMO, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.ErrorProvider1.SetIconAlignment(Me.ctrlDOTAMO, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.ctrlDOTAMO, 6)
        Me.ctrlDOTAMO.Location = New System.Drawing.Point(214, 232)
        Me.ctrlDOTAMO.Name = "ctrlDOTAMO"
        Me.HelpProvider1.SetShowHelp(Me.ctrlDOTAMO, True)
        Me.ctrlDOTAMO.Size = New System.Drawing.Size(361, 22)
        Me.ctrlDOTAMO.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.ctrlDOTAMO, "Table des comptes : bouton droit de la souris, Ctrl-Entrée ou clic sur l'icône lis" &
        "te")
        '
        'ctrlREIAMO
        '
        Me.ctrlREIAMO.agAutoriserGRAP = False
        Me.ctrlREIAMO.agAvecLibelle = True
        Me.ctrlREIAMO.agLargeurSaisie = 68
        Me.ctrlREIAMO.agLibelle = ""
        Me.ctrlREIAMO.agMode = Valreren.Skin1.ctrlListe.eMode.CompteNomenclature
        Me.ctrlREIAMO.agObligatoire = True
        Me.ctrlREIAMO.agPasDeBouton = False
        Me.ctrlREIAMO.agRepositionnementListe = True
        Me.ctrlREIAMO.agSelection = "typ = 'REC'"
        Me.ctrlREIAMO.agValue = ""
        Me.ctrlREIAMO.agXlibelle = 110
        Me.ErrorProvider1.SetError(Me.ctrlREIAMO, "x")
        Me.HelpProvider1.SetHelpKeyword(Me.ctrlREIAMO, "Numéro de compte nomenclature")
        Me.HelpProvider1.SetHelpNavigator(Me.ctrlREIAMO, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.ErrorProvider1.SetIconAlignment(Me.ctrlREIAMO, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.ctrlREIAMO, 6)
        Me.ctrlREIAMO.Location = New System.Drawing.Point(214, 256)
        Me.ctrlREIAMO.Name = "ctrlREIAMO"
        Me.HelpProvider1.SetShowHelp(Me.ctrlREIAMO, True)
        Me.ctrlREIAMO.Size = New System.Drawing.Size(361, 22)
        Me.ctrlREIAMO.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.ctrlREIAMO, "Table des comptes : bouton droit de la souris, Ctrl-Entrée ou clic sur l'icône lis" &
        "te")
        '
        'cbETATPLAN
        '
        Me.cbETATPLAN.AutoSize = True
        Me.cbETATPLAN.Location = New System.Drawing.Point(26, 19)
        Me.cbETATPLAN.Name = "cbETATPLAN"
        Me.cbETATPLAN.Size = New System.Drawing.Size(182, 17)
        Me.cbETATPLAN.TabIndex = 0
        Me.cbETATPLAN.Text = "Afficher les états en mode ""Plan"""
        Me.ToolTip1.SetToolTip(Me.cbETATPLAN, "Le mode plan permet une navigation basée sur la structure de l'état")
        Me.cbETATPLAN.UseVisualStyleBackColor = True
        '
        'btnColorFond
        '
        Me.btnColorFond.Location = New System.Drawing.Point(407, 170)
        Me.btnColorFond.Name = "btnColorFond"
        Me.btnColorFond.Size = New System.Drawing.Size(89, 44)
        Me.btnColorFond.TabIndex = 2
        Me.btnColorFond.Text = "Couleur " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "de fond"
        Me.ToolTip1.SetToolTip(Me.btnColorFond, "Défini la couleur de fond de la fenêtre principale")
        Me.btnColorFond.UseVisualStyleBackColor = True
        '
        'btnColorFen
        '
        Me.btnColorFen.Location = New System.Drawing.Point(503, 170)
        Me.btnColorFen.Name = "btnColorFen"
        Me.btnColorFen.Size = New System.Drawing.Size(89, 44)
        Me.btnColorFen.TabIndex = 3
        Me.btnColorFen.Text = "Couleur des fenêtres"
        Me.ToolTip1.SetToolTip(Me.btnColorFen, "Défini la couleur de fond de toutes les fenêtres")
        Me.btnColorFen.UseVisualStyleBackColor = True
        '
        'tbMDPP
        '
        Me.tbMDPP.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbMDPP.Location = New System.Drawing.Point(156, 78)
        Me.tbMDPP.MaxLength = 50
        Me.tbMDPP.Name = "tbMDPP"
        Me.tbMDPP.Size = New System.Drawing.Size(160, 20)
        Me.tbMDPP.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.tbMDPP, "Le mot de passe personnel protège la confidentialité de certaines données")
        '
        'tbMDPG
        '
        Me.tbMDPG.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbMDPG.Location = New System.Drawing.Point(156, 52)
        Me.tbMDPG.MaxLength = 50
        Me.tbMDPG.Name = "tbMDPG"
        Me.tbMDPG.Size = New System.Drawing.Size(160, 20)
        Me.tbMDPG.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.tbMDPG, "Le mot de passe général permet d'ouvrir la comptabilité")
        '
        'cCPT
        '
        Me.cCPT.agAutoriserGRAP = False
        Me.cCPT.agAvecLibelle = True
        Me.cCPT.agLargeurSaisie = 68
        Me.cCPT.agLibelle = ""
        Me.cCPT.agMode = Valreren.Skin1.ctrlListe.eMode.CompteNomenclature
        Me.cCPT.agObligatoire = False
        Me.cCPT.agPasDeBouton = False
        Me.cCPT.agRepositionnementListe = True
        Me.cCPT.agSelection = "typ='REC'"
        Me.cCPT.agValue = ""
        Me.cCPT.agXlibelle = 110
        Me.ErrorProvider1.SetError(Me.cCPT, "x")
        Me.ErrorProvider1.SetIconAlignment(Me.cCPT, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cCPT, 8)
        Me.cCPT.Location = New System.Drawing.Point(189, 106)
        Me.cCPT.Name = "cCPT"
        Me.cCPT.Size = New System.Drawing.Size(361, 22)
        Me.cCPT.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.cCPT, "Table des comptes de recette : bouton droit de la souris, Ctrl-Entrée ou clic sur" &
        " l'icône liste")
        '
        'cCPTTIE
        '
        Me.cCPTTIE.agAutoriserGRAP = False
        Me.cCPTTIE.agAvecLibelle = True
        Me.cCPTTIE.agLargeurSaisie = 68
        Me.cCPTTIE.agLibelle = ""
        Me.cCPTTIE.agMode = Valreren.Skin1.ctrlListe.eMode.CompteNomenclature
        Me.cCPTTIE.agObligatoire = False
        Me.cCPTTIE.agPasDeBouton = False
        Me.cCPTTIE.agRepositionnementListe = True
        Me.cCPTTIE.agSelection = "TYP = 'TIE'"
        Me.cCPTTIE.agValue = ""
        Me.cCPTTIE.agXlibelle = 110
        Me.ErrorProvider1.SetError(Me.cCPTTIE, "x")
        Me.ErrorProvider1.SetIconAlignment(Me.cCPTTIE, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cCPTTIE, 8)
        Me.cCPTTIE.Location = New System.Drawing.Point(189, 134)
        Me.cCPTTIE.Name = "cCPTTIE"
        Me.cCPTTIE.Size = New System.Drawing.Size(361, 22)
        Me.cCPTTIE.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.cCPTTIE, "Table des comptes de tiers-payant : bouton droit de la souris, Ctrl-Entrée ou cli" &
        "c sur l'icône liste")
        '
        'cACT
        '
        Me.cACT.agAutoriserGRAP = False
        Me.cACT.agAvecLibelle = True
        Me.cACT.agLargeurSaisie = 68
        Me.cACT.agLibelle = ""
        Me.cACT.agMode = Valreren.Skin1.ctrlListe.eMode.TypeActe
        Me.cACT.agObligatoire = False
        Me.cACT.agPasDeBouton = False
        Me.cACT.agRepositionnementListe = True
        Me.cACT.agSelection = ""
        Me.cACT.agValue = ""
        Me.cACT.agXlibelle = 110
        Me.ErrorProvider1.SetError(Me.cACT, "x")
        Me.ErrorProvider1.SetIconAlignment(Me.cACT, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cACT, 8)
        Me.cACT.Location = New System.Drawing.Point(189, 47)
        Me.cACT.Name = "cACT"
        Me.cACT.Size = New System.Drawing.Size(361, 22)
        Me.cACT.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.cACT, "Table des actes : bouton droit de la souris, Ctrl-Entrée ou clic sur l'icône list" &
        "e")
        '
        'cTIE
        '
        Me.cTIE.agAutoriserGRAP = False
        Me.cTIE.agAvecLibelle = True
        Me.cTIE.agLargeurSaisie = 68
        Me.cTIE.agLibelle = "DefTypeTPObligatoire"
        Me.cTIE.agMode = Valreren.Skin1.ctrlListe.eMode.TypeTP
        Me.cTIE.agObligatoire = False
        Me.cTIE.agPasDeBouton = False
        Me.cTIE.agRepositionnementListe = True
        Me.cTIE.agSelection = ""
        Me.cTIE.agValue = ""
        Me.cTIE.agXlibelle = 110
        Me.ErrorProvider1.SetError(Me.cTIE, "x")
        Me.ErrorProvider1.SetIconAlignment(Me.cTIE, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cTIE, 8)
        Me.cTIE.Location = New System.Drawing.Point(189, 19)
        Me.cTIE.Name = "cTIE"
        Me.cTIE.Size = New System.Drawing.Size(361, 22)
        Me.cTIE.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.cTIE, "Table des tiers-payant  : bouton droit de la souris, Ctrl-Entrée ou clic sur l'ic" &
        "ône liste")
        '
        'cbABA
        '
        Me.cbABA.AutoSize = True
        Me.cbABA.Location = New System.Drawing.Point(26, 19)
        Me.cbABA.Name = "cbABA"
        Me.cbABA.Size = New System.Drawing.Size(136, 17)
        Me.cbABA.TabIndex = 0
        Me.cbABA.Text = "Activer les bulles d'aide"
        Me.ToolTip1.SetToolTip(Me.cbABA, "Si cette option est cochée, les bulles d'aide sont" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "activées par défaut dés le démarrage de l'applica" &
        "tion")
        Me.cbABA.UseVisualStyleBackColor = True
        '
        'cbACF
        '
        Me.cbACF.AutoSize = True
        Me.cbACF.Location = New System.Drawing.Point(26, 111)
        Me.cbACF.Name = "cbACF"
        Me.cbACF.Size = New System.Drawing.Size(188, 17)
        Me.cbACF.TabIndex = 4
        Me.cbACF.Text = "Afficher les conversions en Francs"
        Me.ToolTip1.SetToolTip(Me.cbACF, "Permet d'afficher pour tous les montants saisis" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "leur équivalent en Francs.")
        Me.cbACF.UseVisualStyleBackColor = True
        '
        'cbAML
        '
        Me.cbAML.AutoSize = True
        Me.cbAML.Location = New System.Drawing.Point(26, 88)
        Me.cbAML.Name = "cbAML"
        Me.cbAML.Size = New System.Drawing.Size(311, 17)
        Me.cbAML.TabIndex = 3
        Me.cbAML.Text = "Conserver la largeur et la position des colonnes des tableaux"
        Me.ToolTip1.SetToolTip(Me.cbAML, resources.GetString("cbAML.ToolTip"))
        Me.cbAML.UseVisualStyleBackColor = True
        '
        'cbAME
        '
        Me.cbAME.AutoSize = True
        Me.cbAME.Location = New System.Drawing.Point(26, 182)
        Me.cbAME.Name = "cbAME"
        Me.cbAME.Size = New System.Drawing.Size(254, 17)
        Me.cbAME.TabIndex = 7
        Me.cbAME.Text = "Afficher les messages d'erreur en cours de saisie"
        Me.ToolTip1.SetToolTip(Me.cbAME, resources.GetString("cbAME.ToolTip"))
        Me.cbAME.UseVisualStyleBackColor = True
        '
        'edcb
        '
        Me.edcb.AutoSize = True
        Me.edcb.Location = New System.Drawing.Point(527, 44)
        Me.edcb.Name = "edcb"
        Me.edcb.Size = New System.Drawing.Size(50, 17)
        Me.edcb.TabIndex = 1034
        Me.edcb.Text = "Sans"
        Me.ToolTip1.SetToolTip(Me.edcb, "Sans édition du bordereau de remise en banque des cartes bancaires")
        Me.edcb.UseVisualStyleBackColor = True
        '
        'edchq
        '
        Me.edchq.AutoSize = True
        Me.edchq.Location = New System.Drawing.Point(527, 19)
        Me.edchq.Name = "edchq"
        Me.edchq.Size = New System.Drawing.Size(50, 17)
        Me.edchq.TabIndex = 1033
        Me.edchq.Text = "Sans"
        Me.ToolTip1.SetToolTip(Me.edchq, "Sans édition du bordereau de remise en banque des chèques")
        Me.edchq.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Location = New System.Drawing.Point(12, 38)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(691, 364)
        Me.TabControl1.TabIndex = 3
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.MyPanel1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(683, 338)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Apparence"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'MyPanel1
        '
        Me.MyPanel1.agBorderStyle3D = System.Windows.Forms.Border3DStyle.Sunken
        Me.MyPanel1.agRoundCornerRadius = 0
        Me.MyPanel1.Controls.Add(Me.Label4)
        Me.MyPanel1.Controls.Add(Me.GroupBox2)
        Me.MyPanel1.Controls.Add(Me.GroupBox1)
        Me.MyPanel1.Controls.Add(Me.btnColorFond)
        Me.MyPanel1.Controls.Add(Me.btnImgFond)
        Me.MyPanel1.Controls.Add(Me.btnColorFen)
        Me.MyPanel1.Location = New System.Drawing.Point(6, 6)
        Me.MyPanel1.Name = "MyPanel1"
        Me.MyPanel1.Size = New System.Drawing.Size(608, 326)
        Me.MyPanel1.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(407, 15)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(185, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Image de fond de la fenêtre principale"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cbETATPLAN)
        Me.GroupBox2.Controls.Add(Me.cbPS)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 258)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(373, 65)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Etats"
        '
        'cbPS
        '
        Me.cbPS.AutoSize = True
        Me.cbPS.Location = New System.Drawing.Point(26, 42)
        Me.cbPS.Name = "cbPS"
        Me.cbPS.Size = New System.Drawing.Size(208, 17)
        Me.cbPS.TabIndex = 1
        Me.cbPS.Text = "Afficher les points de suite sur les états"
        Me.cbPS.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cbLASTMENU)
        Me.GroupBox1.Controls.Add(Me.cbAME)
        Me.GroupBox1.Controls.Add(Me.cbTEXTBO)
        Me.GroupBox1.Controls.Add(Me.cbABA)
        Me.GroupBox1.Controls.Add(Me.cbABAT)
        Me.GroupBox1.Controls.Add(Me.cbATM)
        Me.GroupBox1.Controls.Add(Me.cbACF)
        Me.GroupBox1.Controls.Add(Me.cbAML)
        Me.GroupBox1.Controls.Add(Me.cbADF)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 15)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(373, 237)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Ecrans"
        '
        'cbLASTMENU
        '
        Me.cbLASTMENU.AutoSize = True
        Me.cbLASTMENU.Location = New System.Drawing.Point(26, 205)
        Me.cbLASTMENU.Name = "cbLASTMENU"
        Me.cbLASTMENU.Size = New System.Drawing.Size(336, 17)
        Me.cbLASTMENU.TabIndex = 8
        Me.cbLASTMENU.Text = "Afficher le dernier menu sélectionné lorsque l'on ferme une fenêtre"
        Me.cbLASTMENU.UseVisualStyleBackColor = True
        '
        'cbTEXTBO
        '
        Me.cbTEXTBO.AutoSize = True
        Me.cbTEXTBO.Location = New System.Drawing.Point(26, 157)
        Me.cbTEXTBO.Name = "cbTEXTBO"
        Me.cbTEXTBO.Size = New System.Drawing.Size(273, 17)
        Me.cbTEXTBO.TabIndex = 6
        Me.cbTEXTBO.Text = "Afficher un texte sous les boutons de la barre d'outils"
        Me.cbTEXTBO.UseVisualStyleBackColor = True
        '
        'cbABAT
        '
        Me.cbABAT.AutoSize = True
        Me.cbABAT.Location = New System.Drawing.Point(26, 65)
        Me.cbABAT.Name = "cbABAT"
        Me.cbABAT.Size = New System.Drawing.Size(272, 17)
        Me.cbABAT.TabIndex = 2
        Me.cbABAT.Text = "Afficher les bulles d'aide sur le contenu des tableaux"
        Me.cbABAT.UseVisualStyleBackColor = True
        '
        'cbATM
        '
        Me.cbATM.AutoSize = True
        Me.cbATM.Location = New System.Drawing.Point(26, 134)
        Me.cbATM.Name = "cbATM"
        Me.cbATM.Size = New System.Drawing.Size(173, 17)
        Me.cbATM.TabIndex = 5
        Me.cbATM.Text = "Afficher les titres en majuscules"
        Me.cbATM.UseVisualStyleBackColor = True
        '
        'cbADF
        '
        Me.cbADF.AutoSize = True
        Me.cbADF.Location = New System.Drawing.Point(26, 42)
        Me.cbADF.Name = "cbADF"
        Me.cbADF.Size = New System.Drawing.Size(203, 17)
        Me.cbADF.TabIndex = 1
        Me.cbADF.Text = "Autoriser le déplacement des fenêtres"
        Me.cbADF.UseVisualStyleBackColor = True
        '
        'btnImgFond
        '
        Me.btnImgFond.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnImgFond.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImgFond.Location = New System.Drawing.Point(407, 33)
        Me.btnImgFond.Name = "btnImgFond"
        Me.btnImgFond.Size = New System.Drawing.Size(185, 133)
        Me.btnImgFond.TabIndex = 1
        Me.btnImgFond.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.MyPanel2)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(683, 338)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Personnalisation"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'MyPanel2
        '
        Me.MyPanel2.agBorderStyle3D = System.Windows.Forms.Border3DStyle.Sunken
        Me.MyPanel2.agRoundCornerRadius = 0
        Me.MyPanel2.Controls.Add(Me.GroupBox13)
        Me.MyPanel2.Controls.Add(Me.GroupBox4)
        Me.MyPanel2.Controls.Add(Me.GroupBox3)
        Me.MyPanel2.Location = New System.Drawing.Point(6, 6)
        Me.MyPanel2.Name = "MyPanel2"
        Me.MyPanel2.Size = New System.Drawing.Size(608, 326)
        Me.MyPanel2.TabIndex = 0
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.eddif)
        Me.GroupBox13.Controls.Add(Me.edtp)
        Me.GroupBox13.Controls.Add(Me.edcb)
        Me.GroupBox13.Controls.Add(Me.edchq)
        Me.GroupBox13.Controls.Add(Me.CtrlCpteTres4)
        Me.GroupBox13.Controls.Add(Me.CtrlCpteTres3)
        Me.GroupBox13.Controls.Add(Me.CtrlCpteTres2)
        Me.GroupBox13.Controls.Add(Me.CtrlCpteTres1)
        Me.GroupBox13.Controls.Add(Me.Label20)
        Me.GroupBox13.Controls.Add(Me.Label19)
        Me.GroupBox13.Controls.Add(Me.Label18)
        Me.GroupBox13.Controls.Add(Me.Label17)
        Me.GroupBox13.Location = New System.Drawing.Point(12, 92)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(583, 117)
        Me.GroupBox13.TabIndex = 2
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Comptes de trésorerie par défaut avec ou sans édition du bordereau"
        '
        'eddif
        '
        Me.eddif.AutoSize = True
        Me.eddif.Location = New System.Drawing.Point(527, 94)
        Me.eddif.Name = "eddif"
        Me.eddif.Size = New System.Drawing.Size(50, 17)
        Me.eddif.TabIndex = 1036
        Me.eddif.Text = "Sans"
        Me.eddif.UseVisualStyleBackColor = True
        Me.eddif.Visible = False
        '
        'edtp
        '
        Me.edtp.AutoSize = True
        Me.edtp.Location = New System.Drawing.Point(527, 69)
        Me.edtp.Name = "edtp"
        Me.edtp.Size = New System.Drawing.Size(50, 17)
        Me.edtp.TabIndex = 1035
        Me.edtp.Text = "Sans"
        Me.edtp.UseVisualStyleBackColor = True
        Me.edtp.Visible = False
        '
        'CtrlCpteTres4
        '
        Me.CtrlCpteTres4.agAutoriserLesDesactives = False
        Me.CtrlCpteTres4.agLibelle = ""
        Me.CtrlCpteTres4.agValeursAutorisees = " 0123467"
        Me.CtrlCpteTres4.agValue = ""
        Me.CtrlCpteTres4.agXlibelle = 110
        Me.ErrorProvider1.SetError(Me.CtrlCpteTres4, "x")
        Me.ErrorProvider1.SetIconAlignment(Me.CtrlCpteTres4, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.CtrlCpteTres4, 8)
        Me.CtrlCpteTres4.Location = New System.Drawing.Point(197, 90)
        Me.CtrlCpteTres4.Name = "CtrlCpteTres4"
        Me.CtrlCpteTres4.Size = New System.Drawing.Size(303, 21)
        Me.CtrlCpteTres4.TabIndex = 1032
        '
        'CtrlCpteTres3
        '
        Me.CtrlCpteTres3.agAutoriserLesDesactives = False
        Me.CtrlCpteTres3.agLibelle = ""
        Me.CtrlCpteTres3.agValeursAutorisees = " 012346"
        Me.CtrlCpteTres3.agValue = ""
        Me.CtrlCpteTres3.agXlibelle = 110
        Me.ErrorProvider1.SetError(Me.CtrlCpteTres3, "x")
        Me.ErrorProvider1.SetIconAlignment(Me.CtrlCpteTres3, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.CtrlCpteTres3, 8)
        Me.CtrlCpteTres3.Location = New System.Drawing.Point(197, 65)
        Me.CtrlCpteTres3.Name = "CtrlCpteTres3"
        Me.CtrlCpteTres3.Size = New System.Drawing.Size(303, 21)
        Me.CtrlCpteTres3.TabIndex = 1031
        '
        'CtrlCpteTres2
        '
        Me.CtrlCpteTres2.agAutoriserLesDesactives = False
        Me.CtrlCpteTres2.agLibelle = ""
        Me.CtrlCpteTres2.agValeursAutorisees = " 1234"
        Me.CtrlCpteTres2.agValue = ""
        Me.CtrlCpteTres2.agXlibelle = 110
        Me.ErrorProvider1.SetError(Me.CtrlCpteTres2, "x")
        Me.ErrorProvider1.SetIconAlignment(Me.CtrlCpteTres2, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.CtrlCpteTres2, 8)
        Me.CtrlCpteTres2.Location = New System.Drawing.Point(197, 40)
        Me.CtrlCpteTres2.Name = "CtrlCpteTres2"
        Me.CtrlCpteTres2.Size = New System.Drawing.Size(303, 21)
        Me.CtrlCpteTres2.TabIndex = 1030
        '
        'CtrlCpteTres1
        '
        Me.CtrlCpteTres1.agAutoriserLesDesactives = False
        Me.CtrlCpteTres1.agLibelle = ""
        Me.CtrlCpteTres1.agValeursAutorisees = " 1234"
        Me.CtrlCpteTres1.agValue = ""
        Me.CtrlCpteTres1.agXlibelle = 110
        Me.ErrorProvider1.SetError(Me.CtrlCpteTres1, "x")
        Me.ErrorProvider1.SetIconAlignment(Me.CtrlCpteTres1, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.CtrlCpteTres1, 8)
        Me.CtrlCpteTres1.Location = New System.Drawing.Point(197, 15)
        Me.CtrlCpteTres1.Name = "CtrlCpteTres1"
        Me.CtrlCpteTres1.Size = New System.Drawing.Size(303, 21)
        Me.CtrlCpteTres1.TabIndex = 1029
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(24, 94)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(151, 13)
        Me.Label20.TabIndex = 1028
        Me.Label20.Text = "Réglements paiements différés"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(24, 69)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(129, 13)
        Me.Label19.TabIndex = 1027
        Me.Label19.Text = "Réglements Tiers payants"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(24, 44)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(128, 13)
        Me.Label18.TabIndex = 1026
        Me.Label18.Text = "Remises cartes bancaires"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(24, 19)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(145, 13)
        Me.Label17.TabIndex = 1025
        Me.Label17.Text = "Remises en banque chèques"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.lMDPP)
        Me.GroupBox4.Controls.Add(Me.lMDPG)
        Me.GroupBox4.Controls.Add(Me.tbMDPP)
        Me.GroupBox4.Controls.Add(Me.tbMDPG)
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Controls.Add(Me.Label2)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Location = New System.Drawing.Point(12, 215)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(583, 108)
        Me.GroupBox4.TabIndex = 1
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Mots de passe"
        '
        'lMDPP
        '
        Me.lMDPP.AutoSize = True
        Me.lMDPP.ForeColor = System.Drawing.Color.Gray
        Me.lMDPP.Location = New System.Drawing.Point(335, 85)
        Me.lMDPP.Name = "lMDPP"
        Me.lMDPP.Size = New System.Drawing.Size(223, 13)
        Me.lMDPP.TabIndex = 6
        Me.lMDPP.Text = "Equivalent clavier pour le Docteur NEMO : F8"
        Me.lMDPP.Visible = False
        '
        'lMDPG
        '
        Me.lMDPG.AutoSize = True
        Me.lMDPG.ForeColor = System.Drawing.Color.Gray
        Me.lMDPG.Location = New System.Drawing.Point(335, 55)
        Me.lMDPG.Name = "lMDPG"
        Me.lMDPG.Size = New System.Drawing.Size(223, 13)
        Me.lMDPG.TabIndex = 5
        Me.lMDPG.Text = "Equivalent clavier pour le Docteur NEMO : F9"
        Me.lMDPG.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(24, 81)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Mot de passe personnel"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(24, 55)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(109, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Mot de passe général"
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(27, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(531, 26)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Les mot de passe sont facultatifs et modifiables à volonté.  Notez-les soigneuseme" &
    "nt, car si vous les oubliez, vous n'aurez plus aucune possibilité de les retrouve" &
    "r."
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cbLSV)
        Me.GroupBox3.Controls.Add(Me.cbNOSAVE)
        Me.GroupBox3.Controls.Add(Me.cbESCQ)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 3)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(583, 83)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        '
        'cbLSV
        '
        Me.cbLSV.AutoSize = True
        Me.cbLSV.Location = New System.Drawing.Point(27, 58)
        Me.cbLSV.Name = "cbLSV"
        Me.cbLSV.Size = New System.Drawing.Size(306, 17)
        Me.cbLSV.TabIndex = 3
        Me.cbLSV.Text = "Ne pas afficher la fenêtre ""Le saviez-vous ?"" au démarrage"
        Me.cbLSV.UseVisualStyleBackColor = True
        '
        'cbNOSAVE
        '
        Me.cbNOSAVE.AutoSize = True
        Me.cbNOSAVE.Location = New System.Drawing.Point(27, 35)
        Me.cbNOSAVE.Name = "cbNOSAVE"
        Me.cbNOSAVE.Size = New System.Drawing.Size(324, 17)
        Me.cbNOSAVE.TabIndex = 2
        Me.cbNOSAVE.Text = "Ne pas proposer de sauvegarder lorsque l'on quitte l'application"
        Me.cbNOSAVE.UseVisualStyleBackColor = True
        '
        'cbESCQ
        '
        Me.cbESCQ.AutoSize = True
        Me.cbESCQ.Location = New System.Drawing.Point(27, 12)
        Me.cbESCQ.Name = "cbESCQ"
        Me.cbESCQ.Size = New System.Drawing.Size(352, 17)
        Me.cbESCQ.TabIndex = 1
        Me.cbESCQ.Text = "Sur l'écran principal, la touche ""Echap"" permet de quitter l'application"
        Me.cbESCQ.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.MyPanel3)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(683, 338)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Paramètres de la comptabilité"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'MyPanel3
        '
        Me.MyPanel3.agBorderStyle3D = System.Windows.Forms.Border3DStyle.Sunken
        Me.MyPanel3.agRoundCornerRadius = 0
        Me.MyPanel3.Controls.Add(Me.GroupBox6)
        Me.MyPanel3.Location = New System.Drawing.Point(6, 6)
        Me.MyPanel3.Name = "MyPanel3"
        Me.MyPanel3.Size = New System.Drawing.Size(608, 326)
        Me.MyPanel3.TabIndex = 0
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.ctrlREIAMO)
        Me.GroupBox6.Controls.Add(Me.GroupBox8)
        Me.GroupBox6.Controls.Add(Me.ctrlDOTAMO)
        Me.GroupBox6.Controls.Add(Me.ctrlCESIMO)
        Me.GroupBox6.Controls.Add(Me.ctrlACHIMO)
        Me.GroupBox6.Controls.Add(Me.ctrlVIRRET)
        Me.GroupBox6.Controls.Add(Me.ctrlVIRAPP)
        Me.GroupBox6.Controls.Add(Me.ctrlRETEXP)
        Me.GroupBox6.Controls.Add(Me.ctrlAPPEXP)
        Me.GroupBox6.Controls.Add(Me.GroupBox9)
        Me.GroupBox6.Controls.Add(Me.GroupBox10)
        Me.GroupBox6.Controls.Add(Me.GroupBox11)
        Me.GroupBox6.Location = New System.Drawing.Point(12, 15)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(583, 297)
        Me.GroupBox6.TabIndex = 0
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Comptes par défaut"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Label6)
        Me.GroupBox8.Controls.Add(Me.Label5)
        Me.GroupBox8.Location = New System.Drawing.Point(15, 19)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(174, 61)
        Me.GroupBox8.TabIndex = 19
        Me.GroupBox8.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(7, 40)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(105, 13)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "Retrait de l'exploitant"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(7, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(105, 13)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Apport de l'exploitant"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.Label12)
        Me.GroupBox9.Controls.Add(Me.Label11)
        Me.GroupBox9.Location = New System.Drawing.Point(15, 221)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(174, 61)
        Me.GroupBox9.TabIndex = 20
        Me.GroupBox9.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(7, 40)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(157, 13)
        Me.Label12.TabIndex = 20
        Me.Label12.Text = "Réintégration sur amortissement"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(7, 15)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(142, 13)
        Me.Label11.TabIndex = 19
        Me.Label11.Text = "Dotation aux amortissements"
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.Label10)
        Me.GroupBox10.Controls.Add(Me.Label9)
        Me.GroupBox10.Location = New System.Drawing.Point(15, 154)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(174, 61)
        Me.GroupBox10.TabIndex = 21
        Me.GroupBox10.TabStop = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(7, 39)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(119, 13)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "Cession d'immobilisation"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(7, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(110, 13)
        Me.Label9.TabIndex = 15
        Me.Label9.Text = "Achat d'immobilisation"
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.Label8)
        Me.GroupBox11.Controls.Add(Me.Label7)
        Me.GroupBox11.Location = New System.Drawing.Point(15, 85)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(174, 61)
        Me.GroupBox11.TabIndex = 22
        Me.GroupBox11.TabStop = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(7, 39)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(118, 13)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "Virement interne (retrait)"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(7, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(122, 13)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "Virement interne (apport)"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GroupBox7)
        Me.TabPage3.Controls.Add(Me.GroupBox5)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(683, 338)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Saisie des actes médicaux"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Panel3)
        Me.GroupBox7.Controls.Add(Me.Panel2)
        Me.GroupBox7.Controls.Add(Me.Panel1)
        Me.GroupBox7.Location = New System.Drawing.Point(18, 211)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(583, 115)
        Me.GroupBox7.TabIndex = 1
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Saisies optionnelles"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.rbAUTN)
        Me.Panel3.Controls.Add(Me.rbAUTO)
        Me.Panel3.Controls.Add(Me.Label16)
        Me.Panel3.Location = New System.Drawing.Point(32, 81)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(399, 25)
        Me.Panel3.TabIndex = 3
        '
        'rbAUTN
        '
        Me.rbAUTN.AutoSize = True
        Me.rbAUTN.Location = New System.Drawing.Point(312, 0)
        Me.rbAUTN.Name = "rbAUTN"
        Me.rbAUTN.Size = New System.Drawing.Size(45, 17)
        Me.rbAUTN.TabIndex = 1
        Me.rbAUTN.TabStop = True
        Me.rbAUTN.Text = "Non"
        Me.rbAUTN.UseVisualStyleBackColor = True
        '
        'rbAUTO
        '
        Me.rbAUTO.AutoSize = True
        Me.rbAUTO.Location = New System.Drawing.Point(224, 0)
        Me.rbAUTO.Name = "rbAUTO"
        Me.rbAUTO.Size = New System.Drawing.Size(41, 17)
        Me.rbAUTO.TabIndex = 0
        Me.rbAUTO.TabStop = True
        Me.rbAUTO.Text = "Oui"
        Me.rbAUTO.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(3, 4)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(107, 13)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "Saisie du 'Dont autre'"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.rbCOEN)
        Me.Panel2.Controls.Add(Me.rbCOEO)
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Location = New System.Drawing.Point(32, 50)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(399, 25)
        Me.Panel2.TabIndex = 2
        '
        'rbCOEN
        '
        Me.rbCOEN.AutoSize = True
        Me.rbCOEN.Location = New System.Drawing.Point(312, 0)
        Me.rbCOEN.Name = "rbCOEN"
        Me.rbCOEN.Size = New System.Drawing.Size(45, 17)
        Me.rbCOEN.TabIndex = 1
        Me.rbCOEN.TabStop = True
        Me.rbCOEN.Text = "Non"
        Me.rbCOEN.UseVisualStyleBackColor = True
        '
        'rbCOEO
        '
        Me.rbCOEO.AutoSize = True
        Me.rbCOEO.Location = New System.Drawing.Point(224, 0)
        Me.rbCOEO.Name = "rbCOEO"
        Me.rbCOEO.Size = New System.Drawing.Size(41, 17)
        Me.rbCOEO.TabIndex = 0
        Me.rbCOEO.TabStop = True
        Me.rbCOEO.Text = "Oui"
        Me.rbCOEO.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(3, 4)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(102, 13)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "Saisie du coefficient"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.rbREFN)
        Me.Panel1.Controls.Add(Me.rbREFO)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Location = New System.Drawing.Point(32, 19)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(399, 25)
        Me.Panel1.TabIndex = 1
        '
        'rbREFN
        '
        Me.rbREFN.AutoSize = True
        Me.rbREFN.Location = New System.Drawing.Point(312, 0)
        Me.rbREFN.Name = "rbREFN"
        Me.rbREFN.Size = New System.Drawing.Size(45, 17)
        Me.rbREFN.TabIndex = 1
        Me.rbREFN.TabStop = True
        Me.rbREFN.Text = "Non"
        Me.rbREFN.UseVisualStyleBackColor = True
        '
        'rbREFO
        '
        Me.rbREFO.AutoSize = True
        Me.rbREFO.Location = New System.Drawing.Point(224, 0)
        Me.rbREFO.Name = "rbREFO"
        Me.rbREFO.Size = New System.Drawing.Size(41, 17)
        Me.rbREFO.TabIndex = 0
        Me.rbREFO.TabStop = True
        Me.rbREFO.Text = "Oui"
        Me.rbREFO.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(3, 4)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(109, 13)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Saisie de la référence"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.cCPT)
        Me.GroupBox5.Controls.Add(Me.Label13)
        Me.GroupBox5.Controls.Add(Me.cCOE)
        Me.GroupBox5.Controls.Add(Me.lCTP)
        Me.GroupBox5.Controls.Add(Me.cCTP)
        Me.GroupBox5.Controls.Add(Me.cCPTTIE)
        Me.GroupBox5.Controls.Add(Me.lCPT)
        Me.GroupBox5.Controls.Add(Me.lCOE)
        Me.GroupBox5.Controls.Add(Me.cACT)
        Me.GroupBox5.Controls.Add(Me.lACT)
        Me.GroupBox5.Controls.Add(Me.cTIE)
        Me.GroupBox5.Controls.Add(Me.lTIE)
        Me.GroupBox5.Location = New System.Drawing.Point(18, 8)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(583, 197)
        Me.GroupBox5.TabIndex = 0
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Valeurs par défaut"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(29, 106)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(122, 13)
        Me.Label13.TabIndex = 1025
        Me.Label13.Text = "Compte recette ordinaire"
        '
        'cCOE
        '
        Me.cCOE.agAutoriserFrancs = False
        Me.cCOE.agAvecCalculatrice = False
        Me.cCOE.agCanBeZero = False
        Me.cCOE.agDevise = Valreren.Kernel.OutilsCompta.eDevise.Euros
        Me.cCOE.agFormatValeur = "0.0"
        Me.cCOE.agMaxValue = 999.9R
        Me.cCOE.agMinValue = -99.9R
        Me.cCOE.agValue = 0R
        Me.cCOE.agXlibelle = 107
        Me.cCOE.agXLibelleConversion = 178
        Me.ErrorProvider1.SetError(Me.cCOE, "x")
        Me.ErrorProvider1.SetIconAlignment(Me.cCOE, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cCOE, 8)
        Me.cCOE.Location = New System.Drawing.Point(189, 75)
        Me.cCOE.Name = "cCOE"
        Me.cCOE.Size = New System.Drawing.Size(86, 21)
        Me.cCOE.TabIndex = 2
        '
        'lCTP
        '
        Me.lCTP.AutoSize = True
        Me.lCTP.Location = New System.Drawing.Point(29, 162)
        Me.lCTP.Name = "lCTP"
        Me.lCTP.Size = New System.Drawing.Size(104, 13)
        Me.lCTP.TabIndex = 1023
        Me.lCTP.Text = "Compte de trésorerie"
        '
        'cCTP
        '
        Me.cCTP.agAutoriserLesDesactives = False
        Me.cCTP.agLibelle = ""
        Me.cCTP.agValeursAutorisees = " 01234679"
        Me.cCTP.agValue = ""
        Me.cCTP.agXlibelle = 110
        Me.ErrorProvider1.SetError(Me.cCTP, "x")
        Me.ErrorProvider1.SetIconAlignment(Me.cCTP, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cCTP, 8)
        Me.cCTP.Location = New System.Drawing.Point(189, 162)
        Me.cCTP.Name = "cCTP"
        Me.cCTP.Size = New System.Drawing.Size(336, 21)
        Me.cCTP.TabIndex = 5
        '
        'lCPT
        '
        Me.lCPT.AutoSize = True
        Me.lCPT.Location = New System.Drawing.Point(29, 134)
        Me.lCPT.Name = "lCPT"
        Me.lCPT.Size = New System.Drawing.Size(115, 13)
        Me.lCPT.TabIndex = 1022
        Me.lCPT.Text = "Compte de tiers-payant"
        '
        'lCOE
        '
        Me.lCOE.AutoSize = True
        Me.lCOE.Location = New System.Drawing.Point(29, 75)
        Me.lCOE.Name = "lCOE"
        Me.lCOE.Size = New System.Drawing.Size(121, 13)
        Me.lCOE.TabIndex = 1021
        Me.lCOE.Text = "Coefficient multiplicateur"
        '
        'lACT
        '
        Me.lACT.AutoSize = True
        Me.lACT.Location = New System.Drawing.Point(29, 47)
        Me.lACT.Name = "lACT"
        Me.lACT.Size = New System.Drawing.Size(63, 13)
        Me.lACT.TabIndex = 1018
        Me.lACT.Text = "Type d'acte"
        '
        'lTIE
        '
        Me.lTIE.AutoSize = True
        Me.lTIE.Location = New System.Drawing.Point(29, 19)
        Me.lTIE.Name = "lTIE"
        Me.lTIE.Size = New System.Drawing.Size(103, 13)
        Me.lTIE.TabIndex = 1016
        Me.lTIE.Text = "Type de tiers-payant"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.GroupBox12)
        Me.TabPage5.Controls.Add(Me.pnlFISImaj)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(683, 338)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Poste de travail"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.visumajbd)
        Me.GroupBox12.Controls.Add(Me.visulogex)
        Me.GroupBox12.Controls.Add(Me.visulog)
        Me.GroupBox12.Location = New System.Drawing.Point(18, 149)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(583, 100)
        Me.GroupBox12.TabIndex = 2
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Journaux"
        '
        'visumajbd
        '
        Me.visumajbd.Location = New System.Drawing.Point(80, 55)
        Me.visumajbd.Name = "visumajbd"
        Me.visumajbd.Size = New System.Drawing.Size(423, 24)
        Me.visumajbd.TabIndex = 2
        Me.visumajbd.Text = "Visualiser les mises à jour de la structure des tables et du plan comptable"
        Me.visumajbd.UseVisualStyleBackColor = True
        '
        'visulogex
        '
        Me.visulogex.Location = New System.Drawing.Point(304, 25)
        Me.visulogex.Name = "visulogex"
        Me.visulogex.Size = New System.Drawing.Size(199, 24)
        Me.visulogex.TabIndex = 1
        Me.visulogex.Text = "Visualiser le journal des erreurs"
        Me.visulogex.UseVisualStyleBackColor = True
        '
        'visulog
        '
        Me.visulog.Location = New System.Drawing.Point(80, 25)
        Me.visulog.Name = "visulog"
        Me.visulog.Size = New System.Drawing.Size(199, 24)
        Me.visulog.TabIndex = 0
        Me.visulog.Text = "Visualiser le journal des événements "
        Me.visulog.UseVisualStyleBackColor = True
        '
        'pnlFISImaj
        '
        Me.pnlFISImaj.Controls.Add(Me.btnFISimaj)
        Me.pnlFISImaj.Controls.Add(Me.cbFISImaj)
        Me.pnlFISImaj.Location = New System.Drawing.Point(18, 23)
        Me.pnlFISImaj.Name = "pnlFISImaj"
        Me.pnlFISImaj.Size = New System.Drawing.Size(583, 112)
        Me.pnlFISImaj.TabIndex = 1
        Me.pnlFISImaj.TabStop = False
        Me.pnlFISImaj.Text = "Mises à jour automatiques"
        '
        'btnFISimaj
        '
        Me.btnFISimaj.Location = New System.Drawing.Point(415, 46)
        Me.btnFISimaj.Name = "btnFISimaj"
        Me.btnFISimaj.Size = New System.Drawing.Size(130, 34)
        Me.btnFISimaj.TabIndex = 2
        Me.btnFISimaj.Text = "Vérifier maintenant"
        Me.btnFISimaj.UseVisualStyleBackColor = True
        '
        'cbFISImaj
        '
        Me.cbFISImaj.Location = New System.Drawing.Point(27, 19)
        Me.cbFISImaj.Name = "cbFISImaj"
        Me.cbFISImaj.Size = New System.Drawing.Size(363, 83)
        Me.cbFISImaj.TabIndex = 1
        Me.cbFISImaj.Text = resources.GetString("cbFISImaj.Text")
        Me.cbFISImaj.UseVisualStyleBackColor = True
        '
        'TabPage6
        '
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(683, 338)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Divers"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.CheckBox1)
        Me.TabPage7.Controls.Add(Me.Button1)
        Me.TabPage7.Controls.Add(Me.GroupBox14)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(683, 338)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "Obligations légales"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(23, 24)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(271, 17)
        Me.CheckBox1.TabIndex = 2
        Me.CheckBox1.Text = "Désactiver l'ensemble des avertissements et alertes "
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(23, 293)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(234, 25)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Vérifier maintenant"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.CheckBox4)
        Me.GroupBox14.Controls.Add(Me.CheckBox3)
        Me.GroupBox14.Controls.Add(Me.CheckBox2)
        Me.GroupBox14.Location = New System.Drawing.Point(23, 47)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(639, 229)
        Me.GroupBox14.TabIndex = 0
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Avertissements et alertes légales sur la gestion de la comptabilité"
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Location = New System.Drawing.Point(21, 86)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(394, 17)
        Me.CheckBox4.TabIndex = 2
        Me.CheckBox4.Text = "Ne pas m'avertir si l'exercice précédent n'est pas cloturé depuis plus de 6 mois"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(21, 46)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(429, 17)
        Me.CheckBox3.TabIndex = 1
        Me.CheckBox3.Text = "Ne pas m'avertir si présence d'écritures de dépenses non validées de plus de 45 j" &
    "ours"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(21, 23)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(421, 17)
        Me.CheckBox2.TabIndex = 0
        Me.CheckBox2.Text = "Ne pas m'avertir si présence d'écritures de recettes non validées de plus de 45 jo" &
    "urs"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'ofd
        '
        Me.ofd.FileName = "OpenFileDialog1"
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'frmParametres
        '
        Me.ClientSize = New System.Drawing.Size(712, 472)
        Me.Controls.Add(Me.CtrlDeuxBoutons1)
        Me.Controls.Add(Me.TabControl1)
        Me.HelpProvider1.SetHelpKeyword(Me, "Paramètres utilisateur")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me, "")
        Me.KeyPreview = True
        Me.Name = "frmParametres"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Controls.SetChildIndex(Me.TabControl1, 0)
        Me.Controls.SetChildIndex(Me.CtrlDeuxBoutons1, 0)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.MyPanel1.ResumeLayout(False)
        Me.MyPanel1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.MyPanel2.ResumeLayout(False)
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.MyPanel3.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.pnlFISImaj.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
