Partial Class frmTableauxOGParametrage
    Inherits modTooltipAide

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.cAZ4 = New Valreren.Skin1.ctrlListe()
        Me.cAZ3 = New Valreren.Skin1.ctrlListe()
        Me.cAZ2 = New Valreren.Skin1.ctrlListe()
        Me.cAZ1 = New Valreren.Skin1.ctrlListe()
        Me.cBC4 = New Valreren.Skin1.ctrlListe()
        Me.cBC3 = New Valreren.Skin1.ctrlListe()
        Me.cBC2 = New Valreren.Skin1.ctrlListe()
        Me.cBC1 = New Valreren.Skin1.ctrlListe()
        Me.c24EN = New Valreren.Skin1.ctrlListe()
        Me.c24EG = New Valreren.Skin1.ctrlListe()
        Me.c24ED = New Valreren.Skin1.ctrlListe()
        Me.c24EA = New Valreren.Skin1.ctrlListe()
        Me.c24DX = New Valreren.Skin1.ctrlListe()
        Me.c24FR = New Valreren.Skin1.ctrlListe()
        Me.c24FK = New Valreren.Skin1.ctrlListe()
        Me.c24FD3 = New Valreren.Skin1.ctrlListe()
        Me.c24FD2 = New Valreren.Skin1.ctrlListe()
        Me.c24FD1 = New Valreren.Skin1.ctrlListe()
        Me.c24FA = New Valreren.Skin1.ctrlListe()
        Me.c24EU = New Valreren.Skin1.ctrlListe()
        Me.c24ER = New Valreren.Skin1.ctrlListe()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CtrlParamManuel = New Valreren.Skin1.ctrlBoutonEncadre()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.cLIB0 = New Valreren.Skin1.ctrlSaisie()
        Me.cCTP0 = New Valreren.Skin1.ctrlSaisie()
        Me.cLIB1 = New Valreren.Skin1.ctrlSaisie()
        Me.cCTP1 = New Valreren.Skin1.ctrlSaisie()
        Me.cLIB2 = New Valreren.Skin1.ctrlSaisie()
        Me.cCTP2 = New Valreren.Skin1.ctrlSaisie()
        Me.cLIB3 = New Valreren.Skin1.ctrlSaisie()
        Me.cCTP3 = New Valreren.Skin1.ctrlSaisie()
        Me.cLIB4 = New Valreren.Skin1.ctrlSaisie()
        Me.cCTP4 = New Valreren.Skin1.ctrlSaisie()
        Me.cLIB6 = New Valreren.Skin1.ctrlSaisie()
        Me.cCTP6 = New Valreren.Skin1.ctrlSaisie()
        Me.cLIB7 = New Valreren.Skin1.ctrlSaisie()
        Me.cCTP7 = New Valreren.Skin1.ctrlSaisie()
        Me.cLIB9_A = New Valreren.Skin1.ctrlSaisie()
        Me.cCTP9_A = New Valreren.Skin1.ctrlSaisie()
        Me.cLIB9_F_A = New Valreren.Skin1.ctrlSaisie()
        Me.cCTP9_F_A = New Valreren.Skin1.ctrlSaisie()
        Me.cLIB9_F_R = New Valreren.Skin1.ctrlSaisie()
        Me.cCTP9_F_R = New Valreren.Skin1.ctrlSaisie()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.btnParamDefautOG24 = New System.Windows.Forms.Button()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnParamDefautOG27 = New System.Windows.Forms.Button()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnParamDefautOG31 = New System.Windows.Forms.Button()
        Me.balctp0 = New System.Windows.Forms.TabPage()
        Me.btnParamDefautBalance = New System.Windows.Forms.Button()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.CtrlDeuxBoutons1 = New Valreren.Skin1.ctrlDeuxBoutons()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.balctp0.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'cAZ4
        '
        Me.cAZ4.agAutoriserGRAP = False
        Me.cAZ4.agAvecLibelle = True
        Me.cAZ4.agLargeurSaisie = 68
        Me.cAZ4.agLibelle = ""
        Me.cAZ4.agMode = Valreren.Skin1.ctrlListe.eMode.CompteNomenclature
        Me.cAZ4.agObligatoire = False
        Me.cAZ4.agPasDeBouton = False
        Me.cAZ4.agRepositionnementListe = True
        Me.cAZ4.agSelection = "TYP = 'DEP' or TYP = 'REC'"
        Me.cAZ4.agValue = ""
        Me.cAZ4.agXlibelle = 110
        Me.ErrorProvider1.SetError(Me.cAZ4, "x")
        Me.HelpProvider1.SetHelpKeyword(Me.cAZ4, "Numéro de compte nomenclature")
        Me.HelpProvider1.SetHelpNavigator(Me.cAZ4, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.ErrorProvider1.SetIconAlignment(Me.cAZ4, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cAZ4, 5)
        Me.cAZ4.Location = New System.Drawing.Point(108, 115)
        Me.cAZ4.Name = "cAZ4"
        Me.HelpProvider1.SetShowHelp(Me.cAZ4, True)
        Me.cAZ4.Size = New System.Drawing.Size(345, 22)
        Me.cAZ4.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.cAZ4, "Table des comptes : bouton droit de la souris, Ctrl-Entrée ou clic sur l'icône lis" &
        "te")
        '
        'cAZ3
        '
        Me.cAZ3.agAutoriserGRAP = False
        Me.cAZ3.agAvecLibelle = True
        Me.cAZ3.agLargeurSaisie = 68
        Me.cAZ3.agLibelle = ""
        Me.cAZ3.agMode = Valreren.Skin1.ctrlListe.eMode.CompteNomenclature
        Me.cAZ3.agObligatoire = False
        Me.cAZ3.agPasDeBouton = False
        Me.cAZ3.agRepositionnementListe = True
        Me.cAZ3.agSelection = "TYP = 'DEP' or TYP = 'REC'"
        Me.cAZ3.agValue = ""
        Me.cAZ3.agXlibelle = 110
        Me.ErrorProvider1.SetError(Me.cAZ3, "x")
        Me.HelpProvider1.SetHelpKeyword(Me.cAZ3, "Numéro de compte nomenclature")
        Me.HelpProvider1.SetHelpNavigator(Me.cAZ3, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.ErrorProvider1.SetIconAlignment(Me.cAZ3, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cAZ3, 5)
        Me.cAZ3.Location = New System.Drawing.Point(108, 90)
        Me.cAZ3.Name = "cAZ3"
        Me.HelpProvider1.SetShowHelp(Me.cAZ3, True)
        Me.cAZ3.Size = New System.Drawing.Size(345, 22)
        Me.cAZ3.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.cAZ3, "Table des comptes : bouton droit de la souris, Ctrl-Entrée ou clic sur l'icône lis" &
        "te")
        '
        'cAZ2
        '
        Me.cAZ2.agAutoriserGRAP = False
        Me.cAZ2.agAvecLibelle = True
        Me.cAZ2.agLargeurSaisie = 68
        Me.cAZ2.agLibelle = ""
        Me.cAZ2.agMode = Valreren.Skin1.ctrlListe.eMode.CompteNomenclature
        Me.cAZ2.agObligatoire = False
        Me.cAZ2.agPasDeBouton = False
        Me.cAZ2.agRepositionnementListe = True
        Me.cAZ2.agSelection = "TYP = 'DEP' or TYP = 'REC'"
        Me.cAZ2.agValue = ""
        Me.cAZ2.agXlibelle = 110
        Me.ErrorProvider1.SetError(Me.cAZ2, "x")
        Me.HelpProvider1.SetHelpKeyword(Me.cAZ2, "Numéro de compte nomenclature")
        Me.HelpProvider1.SetHelpNavigator(Me.cAZ2, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.ErrorProvider1.SetIconAlignment(Me.cAZ2, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cAZ2, 5)
        Me.cAZ2.Location = New System.Drawing.Point(108, 62)
        Me.cAZ2.Name = "cAZ2"
        Me.HelpProvider1.SetShowHelp(Me.cAZ2, True)
        Me.cAZ2.Size = New System.Drawing.Size(345, 22)
        Me.cAZ2.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.cAZ2, "Table des comptes : bouton droit de la souris, Ctrl-Entrée ou clic sur l'icône lis" &
        "te")
        '
        'cAZ1
        '
        Me.cAZ1.agAutoriserGRAP = False
        Me.cAZ1.agAvecLibelle = True
        Me.cAZ1.agLargeurSaisie = 68
        Me.cAZ1.agLibelle = ""
        Me.cAZ1.agMode = Valreren.Skin1.ctrlListe.eMode.CompteNomenclature
        Me.cAZ1.agObligatoire = False
        Me.cAZ1.agPasDeBouton = False
        Me.cAZ1.agRepositionnementListe = True
        Me.cAZ1.agSelection = "TYP = 'DEP' or TYP = 'REC'"
        Me.cAZ1.agValue = ""
        Me.cAZ1.agXlibelle = 110
        Me.ErrorProvider1.SetError(Me.cAZ1, "x")
        Me.HelpProvider1.SetHelpKeyword(Me.cAZ1, "Numéro de compte nomenclature")
        Me.HelpProvider1.SetHelpNavigator(Me.cAZ1, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.ErrorProvider1.SetIconAlignment(Me.cAZ1, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cAZ1, 5)
        Me.cAZ1.Location = New System.Drawing.Point(108, 34)
        Me.cAZ1.Name = "cAZ1"
        Me.HelpProvider1.SetShowHelp(Me.cAZ1, True)
        Me.cAZ1.Size = New System.Drawing.Size(345, 22)
        Me.cAZ1.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.cAZ1, "Table des comptes : bouton droit de la souris, Ctrl-Entrée ou clic sur l'icône lis" &
        "te")
        '
        'cBC4
        '
        Me.cBC4.agAutoriserGRAP = False
        Me.cBC4.agAvecLibelle = True
        Me.cBC4.agLargeurSaisie = 68
        Me.cBC4.agLibelle = ""
        Me.cBC4.agMode = Valreren.Skin1.ctrlListe.eMode.CompteNomenclature
        Me.cBC4.agObligatoire = False
        Me.cBC4.agPasDeBouton = False
        Me.cBC4.agRepositionnementListe = True
        Me.cBC4.agSelection = "TYP = 'REC'"
        Me.cBC4.agValue = ""
        Me.cBC4.agXlibelle = 110
        Me.ErrorProvider1.SetError(Me.cBC4, "x")
        Me.HelpProvider1.SetHelpKeyword(Me.cBC4, "Numéro de compte nomenclature")
        Me.HelpProvider1.SetHelpNavigator(Me.cBC4, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.ErrorProvider1.SetIconAlignment(Me.cBC4, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cBC4, 5)
        Me.cBC4.Location = New System.Drawing.Point(108, 113)
        Me.cBC4.Name = "cBC4"
        Me.HelpProvider1.SetShowHelp(Me.cBC4, True)
        Me.cBC4.Size = New System.Drawing.Size(344, 22)
        Me.cBC4.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.cBC4, "Table des comptes : bouton droit de la souris, Ctrl-Entrée ou clic sur l'icône lis" &
        "te")
        '
        'cBC3
        '
        Me.cBC3.agAutoriserGRAP = False
        Me.cBC3.agAvecLibelle = True
        Me.cBC3.agLargeurSaisie = 68
        Me.cBC3.agLibelle = ""
        Me.cBC3.agMode = Valreren.Skin1.ctrlListe.eMode.CompteNomenclature
        Me.cBC3.agObligatoire = False
        Me.cBC3.agPasDeBouton = False
        Me.cBC3.agRepositionnementListe = True
        Me.cBC3.agSelection = "TYP = 'REC'"
        Me.cBC3.agValue = ""
        Me.cBC3.agXlibelle = 110
        Me.ErrorProvider1.SetError(Me.cBC3, "x")
        Me.HelpProvider1.SetHelpKeyword(Me.cBC3, "Numéro de compte nomenclature")
        Me.HelpProvider1.SetHelpNavigator(Me.cBC3, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.ErrorProvider1.SetIconAlignment(Me.cBC3, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cBC3, 5)
        Me.cBC3.Location = New System.Drawing.Point(108, 88)
        Me.cBC3.Name = "cBC3"
        Me.HelpProvider1.SetShowHelp(Me.cBC3, True)
        Me.cBC3.Size = New System.Drawing.Size(344, 22)
        Me.cBC3.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.cBC3, "Table des comptes : bouton droit de la souris, Ctrl-Entrée ou clic sur l'icône lis" &
        "te")
        '
        'cBC2
        '
        Me.cBC2.agAutoriserGRAP = False
        Me.cBC2.agAvecLibelle = True
        Me.cBC2.agLargeurSaisie = 68
        Me.cBC2.agLibelle = ""
        Me.cBC2.agMode = Valreren.Skin1.ctrlListe.eMode.CompteNomenclature
        Me.cBC2.agObligatoire = False
        Me.cBC2.agPasDeBouton = False
        Me.cBC2.agRepositionnementListe = True
        Me.cBC2.agSelection = "TYP = 'REC'"
        Me.cBC2.agValue = ""
        Me.cBC2.agXlibelle = 110
        Me.ErrorProvider1.SetError(Me.cBC2, "x")
        Me.HelpProvider1.SetHelpKeyword(Me.cBC2, "Numéro de compte nomenclature")
        Me.HelpProvider1.SetHelpNavigator(Me.cBC2, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.ErrorProvider1.SetIconAlignment(Me.cBC2, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cBC2, 5)
        Me.cBC2.Location = New System.Drawing.Point(108, 60)
        Me.cBC2.Name = "cBC2"
        Me.HelpProvider1.SetShowHelp(Me.cBC2, True)
        Me.cBC2.Size = New System.Drawing.Size(344, 22)
        Me.cBC2.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.cBC2, "Table des comptes : bouton droit de la souris, Ctrl-Entrée ou clic sur l'icône lis" &
        "te")
        '
        'cBC1
        '
        Me.cBC1.agAutoriserGRAP = False
        Me.cBC1.agAvecLibelle = True
        Me.cBC1.agLargeurSaisie = 68
        Me.cBC1.agLibelle = ""
        Me.cBC1.agMode = Valreren.Skin1.ctrlListe.eMode.CompteNomenclature
        Me.cBC1.agObligatoire = False
        Me.cBC1.agPasDeBouton = False
        Me.cBC1.agRepositionnementListe = True
        Me.cBC1.agSelection = "TYP = 'REC'"
        Me.cBC1.agValue = ""
        Me.cBC1.agXlibelle = 110
        Me.ErrorProvider1.SetError(Me.cBC1, "x")
        Me.HelpProvider1.SetHelpKeyword(Me.cBC1, "Numéro de compte nomenclature")
        Me.HelpProvider1.SetHelpNavigator(Me.cBC1, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.ErrorProvider1.SetIconAlignment(Me.cBC1, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cBC1, 5)
        Me.cBC1.Location = New System.Drawing.Point(108, 32)
        Me.cBC1.Name = "cBC1"
        Me.HelpProvider1.SetShowHelp(Me.cBC1, True)
        Me.cBC1.Size = New System.Drawing.Size(344, 22)
        Me.cBC1.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.cBC1, "Table des comptes : bouton droit de la souris, Ctrl-Entrée ou clic sur l'icône lis" &
        "te")
        '
        'c24EN
        '
        Me.c24EN.agAutoriserGRAP = False
        Me.c24EN.agAvecLibelle = True
        Me.c24EN.agLargeurSaisie = 68
        Me.c24EN.agLibelle = ""
        Me.c24EN.agMode = Valreren.Skin1.ctrlListe.eMode.CompteNomenclature
        Me.c24EN.agObligatoire = False
        Me.c24EN.agPasDeBouton = False
        Me.c24EN.agRepositionnementListe = True
        Me.c24EN.agSelection = ""
        Me.c24EN.agValue = ""
        Me.c24EN.agXlibelle = 110
        Me.ErrorProvider1.SetError(Me.c24EN, "x")
        Me.HelpProvider1.SetHelpKeyword(Me.c24EN, "Numéro de compte nomenclature")
        Me.HelpProvider1.SetHelpNavigator(Me.c24EN, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.ErrorProvider1.SetIconAlignment(Me.c24EN, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.c24EN, 5)
        Me.c24EN.Location = New System.Drawing.Point(343, 128)
        Me.c24EN.Name = "c24EN"
        Me.HelpProvider1.SetShowHelp(Me.c24EN, True)
        Me.c24EN.Size = New System.Drawing.Size(293, 22)
        Me.c24EN.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.c24EN, "Table des comptes : bouton droit de la souris, Ctrl-Entrée ou clic sur l'icône lis" &
        "te")
        '
        'c24EG
        '
        Me.c24EG.agAutoriserGRAP = False
        Me.c24EG.agAvecLibelle = True
        Me.c24EG.agLargeurSaisie = 68
        Me.c24EG.agLibelle = ""
        Me.c24EG.agMode = Valreren.Skin1.ctrlListe.eMode.CompteNomenclature
        Me.c24EG.agObligatoire = False
        Me.c24EG.agPasDeBouton = False
        Me.c24EG.agRepositionnementListe = True
        Me.c24EG.agSelection = ""
        Me.c24EG.agValue = ""
        Me.c24EG.agXlibelle = 110
        Me.ErrorProvider1.SetError(Me.c24EG, "x")
        Me.HelpProvider1.SetHelpKeyword(Me.c24EG, "Numéro de compte nomenclature")
        Me.HelpProvider1.SetHelpNavigator(Me.c24EG, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.ErrorProvider1.SetIconAlignment(Me.c24EG, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.c24EG, 5)
        Me.c24EG.Location = New System.Drawing.Point(343, 100)
        Me.c24EG.Name = "c24EG"
        Me.HelpProvider1.SetShowHelp(Me.c24EG, True)
        Me.c24EG.Size = New System.Drawing.Size(293, 22)
        Me.c24EG.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.c24EG, "Table des comptes : bouton droit de la souris, Ctrl-Entrée ou clic sur l'icône lis" &
        "te")
        '
        'c24ED
        '
        Me.c24ED.agAutoriserGRAP = False
        Me.c24ED.agAvecLibelle = True
        Me.c24ED.agLargeurSaisie = 68
        Me.c24ED.agLibelle = ""
        Me.c24ED.agMode = Valreren.Skin1.ctrlListe.eMode.CompteNomenclature
        Me.c24ED.agObligatoire = False
        Me.c24ED.agPasDeBouton = False
        Me.c24ED.agRepositionnementListe = True
        Me.c24ED.agSelection = ""
        Me.c24ED.agValue = ""
        Me.c24ED.agXlibelle = 110
        Me.ErrorProvider1.SetError(Me.c24ED, "x")
        Me.HelpProvider1.SetHelpKeyword(Me.c24ED, "Numéro de compte nomenclature")
        Me.HelpProvider1.SetHelpNavigator(Me.c24ED, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.ErrorProvider1.SetIconAlignment(Me.c24ED, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.c24ED, 5)
        Me.c24ED.Location = New System.Drawing.Point(343, 72)
        Me.c24ED.Name = "c24ED"
        Me.HelpProvider1.SetShowHelp(Me.c24ED, True)
        Me.c24ED.Size = New System.Drawing.Size(293, 22)
        Me.c24ED.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.c24ED, "Table des comptes : bouton droit de la souris, Ctrl-Entrée ou clic sur l'icône lis" &
        "te")
        '
        'c24EA
        '
        Me.c24EA.agAutoriserGRAP = False
        Me.c24EA.agAvecLibelle = True
        Me.c24EA.agLargeurSaisie = 68
        Me.c24EA.agLibelle = ""
        Me.c24EA.agMode = Valreren.Skin1.ctrlListe.eMode.CompteNomenclature
        Me.c24EA.agObligatoire = False
        Me.c24EA.agPasDeBouton = False
        Me.c24EA.agRepositionnementListe = True
        Me.c24EA.agSelection = ""
        Me.c24EA.agValue = ""
        Me.c24EA.agXlibelle = 110
        Me.ErrorProvider1.SetError(Me.c24EA, "x")
        Me.HelpProvider1.SetHelpKeyword(Me.c24EA, "Numéro de compte nomenclature")
        Me.HelpProvider1.SetHelpNavigator(Me.c24EA, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.ErrorProvider1.SetIconAlignment(Me.c24EA, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.c24EA, 5)
        Me.c24EA.Location = New System.Drawing.Point(343, 44)
        Me.c24EA.Name = "c24EA"
        Me.HelpProvider1.SetShowHelp(Me.c24EA, True)
        Me.c24EA.Size = New System.Drawing.Size(293, 22)
        Me.c24EA.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.c24EA, "Table des comptes : bouton droit de la souris, Ctrl-Entrée ou clic sur l'icône lis" &
        "te")
        '
        'c24DX
        '
        Me.c24DX.agAutoriserGRAP = False
        Me.c24DX.agAvecLibelle = True
        Me.c24DX.agLargeurSaisie = 68
        Me.c24DX.agLibelle = ""
        Me.c24DX.agMode = Valreren.Skin1.ctrlListe.eMode.CompteNomenclature
        Me.c24DX.agObligatoire = False
        Me.c24DX.agPasDeBouton = False
        Me.c24DX.agRepositionnementListe = True
        Me.c24DX.agSelection = ""
        Me.c24DX.agValue = ""
        Me.c24DX.agXlibelle = 110
        Me.ErrorProvider1.SetError(Me.c24DX, "x")
        Me.HelpProvider1.SetHelpKeyword(Me.c24DX, "Numéro de compte nomenclature")
        Me.HelpProvider1.SetHelpNavigator(Me.c24DX, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.ErrorProvider1.SetIconAlignment(Me.c24DX, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.c24DX, 5)
        Me.c24DX.Location = New System.Drawing.Point(343, 16)
        Me.c24DX.Name = "c24DX"
        Me.HelpProvider1.SetShowHelp(Me.c24DX, True)
        Me.c24DX.Size = New System.Drawing.Size(293, 22)
        Me.c24DX.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.c24DX, "Table des comptes : bouton droit de la souris, Ctrl-Entrée ou clic sur l'icône lis" &
        "te")
        '
        'c24FR
        '
        Me.c24FR.agAutoriserGRAP = False
        Me.c24FR.agAvecLibelle = True
        Me.c24FR.agLargeurSaisie = 68
        Me.c24FR.agLibelle = ""
        Me.c24FR.agMode = Valreren.Skin1.ctrlListe.eMode.CompteNomenclature
        Me.c24FR.agObligatoire = False
        Me.c24FR.agPasDeBouton = False
        Me.c24FR.agRepositionnementListe = True
        Me.c24FR.agSelection = ""
        Me.c24FR.agValue = ""
        Me.c24FR.agXlibelle = 110
        Me.ErrorProvider1.SetError(Me.c24FR, "x")
        Me.HelpProvider1.SetHelpKeyword(Me.c24FR, "Numéro de compte nomenclature")
        Me.HelpProvider1.SetHelpNavigator(Me.c24FR, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.ErrorProvider1.SetIconAlignment(Me.c24FR, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.c24FR, 5)
        Me.c24FR.Location = New System.Drawing.Point(343, 208)
        Me.c24FR.Name = "c24FR"
        Me.HelpProvider1.SetShowHelp(Me.c24FR, True)
        Me.c24FR.Size = New System.Drawing.Size(293, 22)
        Me.c24FR.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.c24FR, "Table des comptes : bouton droit de la souris, Ctrl-Entrée ou clic sur l'icône lis" &
        "te")
        '
        'c24FK
        '
        Me.c24FK.agAutoriserGRAP = False
        Me.c24FK.agAvecLibelle = True
        Me.c24FK.agLargeurSaisie = 68
        Me.c24FK.agLibelle = ""
        Me.c24FK.agMode = Valreren.Skin1.ctrlListe.eMode.CompteNomenclature
        Me.c24FK.agObligatoire = False
        Me.c24FK.agPasDeBouton = False
        Me.c24FK.agRepositionnementListe = True
        Me.c24FK.agSelection = ""
        Me.c24FK.agValue = ""
        Me.c24FK.agXlibelle = 110
        Me.ErrorProvider1.SetError(Me.c24FK, "x")
        Me.HelpProvider1.SetHelpKeyword(Me.c24FK, "Numéro de compte nomenclature")
        Me.HelpProvider1.SetHelpNavigator(Me.c24FK, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.ErrorProvider1.SetIconAlignment(Me.c24FK, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.c24FK, 5)
        Me.c24FK.Location = New System.Drawing.Point(343, 181)
        Me.c24FK.Name = "c24FK"
        Me.HelpProvider1.SetShowHelp(Me.c24FK, True)
        Me.c24FK.Size = New System.Drawing.Size(293, 22)
        Me.c24FK.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.c24FK, "Table des comptes : bouton droit de la souris, Ctrl-Entrée ou clic sur l'icône lis" &
        "te")
        '
        'c24FD3
        '
        Me.c24FD3.agAutoriserGRAP = False
        Me.c24FD3.agAvecLibelle = True
        Me.c24FD3.agLargeurSaisie = 68
        Me.c24FD3.agLibelle = ""
        Me.c24FD3.agMode = Valreren.Skin1.ctrlListe.eMode.CompteNomenclature
        Me.c24FD3.agObligatoire = False
        Me.c24FD3.agPasDeBouton = False
        Me.c24FD3.agRepositionnementListe = True
        Me.c24FD3.agSelection = ""
        Me.c24FD3.agValue = ""
        Me.c24FD3.agXlibelle = 110
        Me.ErrorProvider1.SetError(Me.c24FD3, "x")
        Me.HelpProvider1.SetHelpKeyword(Me.c24FD3, "Numéro de compte nomenclature")
        Me.HelpProvider1.SetHelpNavigator(Me.c24FD3, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.ErrorProvider1.SetIconAlignment(Me.c24FD3, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.c24FD3, 5)
        Me.c24FD3.Location = New System.Drawing.Point(343, 154)
        Me.c24FD3.Name = "c24FD3"
        Me.HelpProvider1.SetShowHelp(Me.c24FD3, True)
        Me.c24FD3.Size = New System.Drawing.Size(293, 22)
        Me.c24FD3.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.c24FD3, "Table des comptes : bouton droit de la souris, Ctrl-Entrée ou clic sur l'icône lis" &
        "te")
        '
        'c24FD2
        '
        Me.c24FD2.agAutoriserGRAP = False
        Me.c24FD2.agAvecLibelle = True
        Me.c24FD2.agLargeurSaisie = 68
        Me.c24FD2.agLibelle = ""
        Me.c24FD2.agMode = Valreren.Skin1.ctrlListe.eMode.CompteNomenclature
        Me.c24FD2.agObligatoire = False
        Me.c24FD2.agPasDeBouton = False
        Me.c24FD2.agRepositionnementListe = True
        Me.c24FD2.agSelection = ""
        Me.c24FD2.agValue = ""
        Me.c24FD2.agXlibelle = 110
        Me.ErrorProvider1.SetError(Me.c24FD2, "x")
        Me.HelpProvider1.SetHelpKeyword(Me.c24FD2, "Numéro de compte nomenclature")
        Me.HelpProvider1.SetHelpNavigator(Me.c24FD2, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.ErrorProvider1.SetIconAlignment(Me.c24FD2, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.c24FD2, 5)
        Me.c24FD2.Location = New System.Drawing.Point(343, 127)
        Me.c24FD2.Name = "c24FD2"
        Me.HelpProvider1.SetShowHelp(Me.c24FD2, True)
        Me.c24FD2.Size = New System.Drawing.Size(293, 22)
        Me.c24FD2.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.c24FD2, "Table des comptes : bouton droit de la souris, Ctrl-Entrée ou clic sur l'icône lis" &
        "te")
        '
        'c24FD1
        '
        Me.c24FD1.agAutoriserGRAP = False
        Me.c24FD1.agAvecLibelle = True
        Me.c24FD1.agLargeurSaisie = 68
        Me.c24FD1.agLibelle = ""
        Me.c24FD1.agMode = Valreren.Skin1.ctrlListe.eMode.CompteNomenclature
        Me.c24FD1.agObligatoire = False
        Me.c24FD1.agPasDeBouton = False
        Me.c24FD1.agRepositionnementListe = True
        Me.c24FD1.agSelection = ""
        Me.c24FD1.agValue = ""
        Me.c24FD1.agXlibelle = 110
        Me.ErrorProvider1.SetError(Me.c24FD1, "x")
        Me.HelpProvider1.SetHelpKeyword(Me.c24FD1, "Numéro de compte nomenclature")
        Me.HelpProvider1.SetHelpNavigator(Me.c24FD1, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.ErrorProvider1.SetIconAlignment(Me.c24FD1, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.c24FD1, 5)
        Me.c24FD1.Location = New System.Drawing.Point(343, 100)
        Me.c24FD1.Name = "c24FD1"
        Me.HelpProvider1.SetShowHelp(Me.c24FD1, True)
        Me.c24FD1.Size = New System.Drawing.Size(293, 22)
        Me.c24FD1.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.c24FD1, "Table des comptes : bouton droit de la souris, Ctrl-Entrée ou clic sur l'icône lis" &
        "te")
        '
        'c24FA
        '
        Me.c24FA.agAutoriserGRAP = False
        Me.c24FA.agAvecLibelle = True
        Me.c24FA.agLargeurSaisie = 68
        Me.c24FA.agLibelle = ""
        Me.c24FA.agMode = Valreren.Skin1.ctrlListe.eMode.CompteNomenclature
        Me.c24FA.agObligatoire = False
        Me.c24FA.agPasDeBouton = False
        Me.c24FA.agRepositionnementListe = True
        Me.c24FA.agSelection = ""
        Me.c24FA.agValue = ""
        Me.c24FA.agXlibelle = 110
        Me.ErrorProvider1.SetError(Me.c24FA, "x")
        Me.HelpProvider1.SetHelpKeyword(Me.c24FA, "Numéro de compte nomenclature")
        Me.HelpProvider1.SetHelpNavigator(Me.c24FA, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.ErrorProvider1.SetIconAlignment(Me.c24FA, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.c24FA, 5)
        Me.c24FA.Location = New System.Drawing.Point(343, 73)
        Me.c24FA.Name = "c24FA"
        Me.HelpProvider1.SetShowHelp(Me.c24FA, True)
        Me.c24FA.Size = New System.Drawing.Size(293, 22)
        Me.c24FA.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.c24FA, "Table des comptes : bouton droit de la souris, Ctrl-Entrée ou clic sur l'icône lis" &
        "te")
        '
        'c24EU
        '
        Me.c24EU.agAutoriserGRAP = False
        Me.c24EU.agAvecLibelle = True
        Me.c24EU.agLargeurSaisie = 68
        Me.c24EU.agLibelle = ""
        Me.c24EU.agMode = Valreren.Skin1.ctrlListe.eMode.CompteNomenclature
        Me.c24EU.agObligatoire = False
        Me.c24EU.agPasDeBouton = False
        Me.c24EU.agRepositionnementListe = True
        Me.c24EU.agSelection = ""
        Me.c24EU.agValue = ""
        Me.c24EU.agXlibelle = 110
        Me.ErrorProvider1.SetError(Me.c24EU, "x")
        Me.HelpProvider1.SetHelpKeyword(Me.c24EU, "Numéro de compte nomenclature")
        Me.HelpProvider1.SetHelpNavigator(Me.c24EU, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.ErrorProvider1.SetIconAlignment(Me.c24EU, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.c24EU, 5)
        Me.c24EU.Location = New System.Drawing.Point(343, 46)
        Me.c24EU.Name = "c24EU"
        Me.HelpProvider1.SetShowHelp(Me.c24EU, True)
        Me.c24EU.Size = New System.Drawing.Size(293, 22)
        Me.c24EU.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.c24EU, "Table des comptes : bouton droit de la souris, Ctrl-Entrée ou clic sur l'icône lis" &
        "te")
        '
        'c24ER
        '
        Me.c24ER.agAutoriserGRAP = False
        Me.c24ER.agAvecLibelle = True
        Me.c24ER.agLargeurSaisie = 68
        Me.c24ER.agLibelle = ""
        Me.c24ER.agMode = Valreren.Skin1.ctrlListe.eMode.CompteNomenclature
        Me.c24ER.agObligatoire = False
        Me.c24ER.agPasDeBouton = False
        Me.c24ER.agRepositionnementListe = True
        Me.c24ER.agSelection = ""
        Me.c24ER.agValue = ""
        Me.c24ER.agXlibelle = 110
        Me.ErrorProvider1.SetError(Me.c24ER, "x")
        Me.HelpProvider1.SetHelpKeyword(Me.c24ER, "Numéro de compte nomenclature")
        Me.HelpProvider1.SetHelpNavigator(Me.c24ER, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.ErrorProvider1.SetIconAlignment(Me.c24ER, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.c24ER, 5)
        Me.c24ER.Location = New System.Drawing.Point(343, 19)
        Me.c24ER.Name = "c24ER"
        Me.HelpProvider1.SetShowHelp(Me.c24ER, True)
        Me.c24ER.Size = New System.Drawing.Size(293, 22)
        Me.c24ER.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.c24ER, "Table des comptes : bouton droit de la souris, Ctrl-Entrée ou clic sur l'icône lis" &
        "te")
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ShowAlways = True
        Me.ToolTip1.ToolTipTitle = "Aide"
        '
        'CtrlParamManuel
        '
        Me.CtrlParamManuel.agTextColor = System.Drawing.SystemColors.ControlText
        Me.CtrlParamManuel.agTexte = "Paramétrage &avançé"
        Me.CtrlParamManuel.agTooltipText = "Permet d'afficher et éventuellement de corriger la table de paramètrage des tabl" &
    "eaux OG"
        Me.CtrlParamManuel.Location = New System.Drawing.Point(12, 552)
        Me.CtrlParamManuel.Name = "CtrlParamManuel"
        Me.CtrlParamManuel.Size = New System.Drawing.Size(169, 45)
        Me.CtrlParamManuel.TabIndex = 2
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'cLIB0
        '
        Me.cLIB0.agAutoriserAlpha = True
        Me.cLIB0.agAutoriserAutres = True
        Me.cLIB0.agAutoriserBlanc = True
        Me.cLIB0.agAutoriserMoins = True
        Me.cLIB0.agAutoriserNum = True
        Me.cLIB0.agAutoriserVirgule = True
        Me.cLIB0.agCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cLIB0.agMaxChar = 50
        Me.cLIB0.agMultiline = False
        Me.cLIB0.agObligatoire = True
        Me.cLIB0.agTaillePolice = 8.25!
        Me.cLIB0.agTrimSaisie = True
        Me.cLIB0.agValue = ""
        Me.ErrorProvider1.SetError(Me.cLIB0, "x")
        Me.ErrorProvider1.SetIconAlignment(Me.cLIB0, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cLIB0, 5)
        Me.cLIB0.Location = New System.Drawing.Point(304, 30)
        Me.cLIB0.Name = "cLIB0"
        Me.cLIB0.Size = New System.Drawing.Size(299, 22)
        Me.cLIB0.TabIndex = 10
        '
        'cCTP0
        '
        Me.cCTP0.agAutoriserAlpha = False
        Me.cCTP0.agAutoriserAutres = False
        Me.cCTP0.agAutoriserBlanc = False
        Me.cCTP0.agAutoriserMoins = False
        Me.cCTP0.agAutoriserNum = True
        Me.cCTP0.agAutoriserVirgule = False
        Me.cCTP0.agCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cCTP0.agMaxChar = 6
        Me.cCTP0.agMultiline = False
        Me.cCTP0.agObligatoire = True
        Me.cCTP0.agTaillePolice = 8.25!
        Me.cCTP0.agTrimSaisie = True
        Me.cCTP0.agValue = ""
        Me.ErrorProvider1.SetError(Me.cCTP0, "x")
        Me.ErrorProvider1.SetIconAlignment(Me.cCTP0, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cCTP0, 5)
        Me.cCTP0.Location = New System.Drawing.Point(225, 30)
        Me.cCTP0.Name = "cCTP0"
        Me.cCTP0.Size = New System.Drawing.Size(47, 22)
        Me.cCTP0.TabIndex = 0
        '
        'cLIB1
        '
        Me.cLIB1.agAutoriserAlpha = True
        Me.cLIB1.agAutoriserAutres = True
        Me.cLIB1.agAutoriserBlanc = True
        Me.cLIB1.agAutoriserMoins = True
        Me.cLIB1.agAutoriserNum = True
        Me.cLIB1.agAutoriserVirgule = True
        Me.cLIB1.agCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cLIB1.agMaxChar = 50
        Me.cLIB1.agMultiline = False
        Me.cLIB1.agObligatoire = True
        Me.cLIB1.agTaillePolice = 8.25!
        Me.cLIB1.agTrimSaisie = True
        Me.cLIB1.agValue = ""
        Me.ErrorProvider1.SetError(Me.cLIB1, "x")
        Me.ErrorProvider1.SetIconAlignment(Me.cLIB1, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cLIB1, 5)
        Me.cLIB1.Location = New System.Drawing.Point(304, 58)
        Me.cLIB1.Name = "cLIB1"
        Me.cLIB1.Size = New System.Drawing.Size(299, 22)
        Me.cLIB1.TabIndex = 11
        '
        'cCTP1
        '
        Me.cCTP1.agAutoriserAlpha = False
        Me.cCTP1.agAutoriserAutres = False
        Me.cCTP1.agAutoriserBlanc = False
        Me.cCTP1.agAutoriserMoins = False
        Me.cCTP1.agAutoriserNum = True
        Me.cCTP1.agAutoriserVirgule = False
        Me.cCTP1.agCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cCTP1.agMaxChar = 6
        Me.cCTP1.agMultiline = False
        Me.cCTP1.agObligatoire = True
        Me.cCTP1.agTaillePolice = 8.25!
        Me.cCTP1.agTrimSaisie = True
        Me.cCTP1.agValue = ""
        Me.ErrorProvider1.SetError(Me.cCTP1, "x")
        Me.ErrorProvider1.SetIconAlignment(Me.cCTP1, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cCTP1, 5)
        Me.cCTP1.Location = New System.Drawing.Point(225, 58)
        Me.cCTP1.Name = "cCTP1"
        Me.cCTP1.Size = New System.Drawing.Size(47, 22)
        Me.cCTP1.TabIndex = 1
        '
        'cLIB2
        '
        Me.cLIB2.agAutoriserAlpha = True
        Me.cLIB2.agAutoriserAutres = True
        Me.cLIB2.agAutoriserBlanc = True
        Me.cLIB2.agAutoriserMoins = True
        Me.cLIB2.agAutoriserNum = True
        Me.cLIB2.agAutoriserVirgule = True
        Me.cLIB2.agCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cLIB2.agMaxChar = 50
        Me.cLIB2.agMultiline = False
        Me.cLIB2.agObligatoire = True
        Me.cLIB2.agTaillePolice = 8.25!
        Me.cLIB2.agTrimSaisie = True
        Me.cLIB2.agValue = ""
        Me.ErrorProvider1.SetError(Me.cLIB2, "x")
        Me.ErrorProvider1.SetIconAlignment(Me.cLIB2, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cLIB2, 5)
        Me.cLIB2.Location = New System.Drawing.Point(304, 86)
        Me.cLIB2.Name = "cLIB2"
        Me.cLIB2.Size = New System.Drawing.Size(299, 22)
        Me.cLIB2.TabIndex = 12
        '
        'cCTP2
        '
        Me.cCTP2.agAutoriserAlpha = False
        Me.cCTP2.agAutoriserAutres = False
        Me.cCTP2.agAutoriserBlanc = False
        Me.cCTP2.agAutoriserMoins = False
        Me.cCTP2.agAutoriserNum = True
        Me.cCTP2.agAutoriserVirgule = False
        Me.cCTP2.agCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cCTP2.agMaxChar = 6
        Me.cCTP2.agMultiline = False
        Me.cCTP2.agObligatoire = True
        Me.cCTP2.agTaillePolice = 8.25!
        Me.cCTP2.agTrimSaisie = True
        Me.cCTP2.agValue = ""
        Me.ErrorProvider1.SetError(Me.cCTP2, "x")
        Me.ErrorProvider1.SetIconAlignment(Me.cCTP2, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cCTP2, 5)
        Me.cCTP2.Location = New System.Drawing.Point(225, 86)
        Me.cCTP2.Name = "cCTP2"
        Me.cCTP2.Size = New System.Drawing.Size(47, 22)
        Me.cCTP2.TabIndex = 2
        '
        'cLIB3
        '
        Me.cLIB3.agAutoriserAlpha = True
        Me.cLIB3.agAutoriserAutres = True
        Me.cLIB3.agAutoriserBlanc = True
        Me.cLIB3.agAutoriserMoins = True
        Me.cLIB3.agAutoriserNum = True
        Me.cLIB3.agAutoriserVirgule = True
        Me.cLIB3.agCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cLIB3.agMaxChar = 50
        Me.cLIB3.agMultiline = False
        Me.cLIB3.agObligatoire = True
        Me.cLIB3.agTaillePolice = 8.25!
        Me.cLIB3.agTrimSaisie = True
        Me.cLIB3.agValue = ""
        Me.ErrorProvider1.SetError(Me.cLIB3, "x")
        Me.ErrorProvider1.SetIconAlignment(Me.cLIB3, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cLIB3, 5)
        Me.cLIB3.Location = New System.Drawing.Point(304, 114)
        Me.cLIB3.Name = "cLIB3"
        Me.cLIB3.Size = New System.Drawing.Size(299, 22)
        Me.cLIB3.TabIndex = 13
        '
        'cCTP3
        '
        Me.cCTP3.agAutoriserAlpha = False
        Me.cCTP3.agAutoriserAutres = False
        Me.cCTP3.agAutoriserBlanc = False
        Me.cCTP3.agAutoriserMoins = False
        Me.cCTP3.agAutoriserNum = True
        Me.cCTP3.agAutoriserVirgule = False
        Me.cCTP3.agCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cCTP3.agMaxChar = 6
        Me.cCTP3.agMultiline = False
        Me.cCTP3.agObligatoire = True
        Me.cCTP3.agTaillePolice = 8.25!
        Me.cCTP3.agTrimSaisie = True
        Me.cCTP3.agValue = ""
        Me.ErrorProvider1.SetError(Me.cCTP3, "x")
        Me.ErrorProvider1.SetIconAlignment(Me.cCTP3, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cCTP3, 5)
        Me.cCTP3.Location = New System.Drawing.Point(225, 114)
        Me.cCTP3.Name = "cCTP3"
        Me.cCTP3.Size = New System.Drawing.Size(47, 22)
        Me.cCTP3.TabIndex = 3
        '
        'cLIB4
        '
        Me.cLIB4.agAutoriserAlpha = True
        Me.cLIB4.agAutoriserAutres = True
        Me.cLIB4.agAutoriserBlanc = True
        Me.cLIB4.agAutoriserMoins = True
        Me.cLIB4.agAutoriserNum = True
        Me.cLIB4.agAutoriserVirgule = True
        Me.cLIB4.agCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cLIB4.agMaxChar = 50
        Me.cLIB4.agMultiline = False
        Me.cLIB4.agObligatoire = True
        Me.cLIB4.agTaillePolice = 8.25!
        Me.cLIB4.agTrimSaisie = True
        Me.cLIB4.agValue = ""
        Me.ErrorProvider1.SetError(Me.cLIB4, "x")
        Me.ErrorProvider1.SetIconAlignment(Me.cLIB4, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cLIB4, 5)
        Me.cLIB4.Location = New System.Drawing.Point(304, 142)
        Me.cLIB4.Name = "cLIB4"
        Me.cLIB4.Size = New System.Drawing.Size(299, 22)
        Me.cLIB4.TabIndex = 14
        '
        'cCTP4
        '
        Me.cCTP4.agAutoriserAlpha = False
        Me.cCTP4.agAutoriserAutres = False
        Me.cCTP4.agAutoriserBlanc = False
        Me.cCTP4.agAutoriserMoins = False
        Me.cCTP4.agAutoriserNum = True
        Me.cCTP4.agAutoriserVirgule = False
        Me.cCTP4.agCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cCTP4.agMaxChar = 6
        Me.cCTP4.agMultiline = False
        Me.cCTP4.agObligatoire = True
        Me.cCTP4.agTaillePolice = 8.25!
        Me.cCTP4.agTrimSaisie = True
        Me.cCTP4.agValue = ""
        Me.ErrorProvider1.SetError(Me.cCTP4, "x")
        Me.ErrorProvider1.SetIconAlignment(Me.cCTP4, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cCTP4, 5)
        Me.cCTP4.Location = New System.Drawing.Point(225, 142)
        Me.cCTP4.Name = "cCTP4"
        Me.cCTP4.Size = New System.Drawing.Size(47, 22)
        Me.cCTP4.TabIndex = 4
        '
        'cLIB6
        '
        Me.cLIB6.agAutoriserAlpha = True
        Me.cLIB6.agAutoriserAutres = True
        Me.cLIB6.agAutoriserBlanc = True
        Me.cLIB6.agAutoriserMoins = True
        Me.cLIB6.agAutoriserNum = True
        Me.cLIB6.agAutoriserVirgule = True
        Me.cLIB6.agCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cLIB6.agMaxChar = 50
        Me.cLIB6.agMultiline = False
        Me.cLIB6.agObligatoire = True
        Me.cLIB6.agTaillePolice = 8.25!
        Me.cLIB6.agTrimSaisie = True
        Me.cLIB6.agValue = ""
        Me.ErrorProvider1.SetError(Me.cLIB6, "x")
        Me.ErrorProvider1.SetIconAlignment(Me.cLIB6, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cLIB6, 5)
        Me.cLIB6.Location = New System.Drawing.Point(304, 170)
        Me.cLIB6.Name = "cLIB6"
        Me.cLIB6.Size = New System.Drawing.Size(299, 22)
        Me.cLIB6.TabIndex = 15
        '
        'cCTP6
        '
        Me.cCTP6.agAutoriserAlpha = False
        Me.cCTP6.agAutoriserAutres = False
        Me.cCTP6.agAutoriserBlanc = False
        Me.cCTP6.agAutoriserMoins = False
        Me.cCTP6.agAutoriserNum = True
        Me.cCTP6.agAutoriserVirgule = False
        Me.cCTP6.agCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cCTP6.agMaxChar = 6
        Me.cCTP6.agMultiline = False
        Me.cCTP6.agObligatoire = True
        Me.cCTP6.agTaillePolice = 8.25!
        Me.cCTP6.agTrimSaisie = True
        Me.cCTP6.agValue = ""
        Me.ErrorProvider1.SetError(Me.cCTP6, "x")
        Me.ErrorProvider1.SetIconAlignment(Me.cCTP6, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cCTP6, 5)
        Me.cCTP6.Location = New System.Drawing.Point(225, 170)
        Me.cCTP6.Name = "cCTP6"
        Me.cCTP6.Size = New System.Drawing.Size(47, 22)
        Me.cCTP6.TabIndex = 5
        '
        'cLIB7
        '
        Me.cLIB7.agAutoriserAlpha = True
        Me.cLIB7.agAutoriserAutres = True
        Me.cLIB7.agAutoriserBlanc = True
        Me.cLIB7.agAutoriserMoins = True
        Me.cLIB7.agAutoriserNum = True
        Me.cLIB7.agAutoriserVirgule = True
        Me.cLIB7.agCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cLIB7.agMaxChar = 50
        Me.cLIB7.agMultiline = False
        Me.cLIB7.agObligatoire = True
        Me.cLIB7.agTaillePolice = 8.25!
        Me.cLIB7.agTrimSaisie = True
        Me.cLIB7.agValue = ""
        Me.ErrorProvider1.SetError(Me.cLIB7, "x")
        Me.ErrorProvider1.SetIconAlignment(Me.cLIB7, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cLIB7, 5)
        Me.cLIB7.Location = New System.Drawing.Point(304, 198)
        Me.cLIB7.Name = "cLIB7"
        Me.cLIB7.Size = New System.Drawing.Size(299, 22)
        Me.cLIB7.TabIndex = 16
        '
        'cCTP7
        '
        Me.cCTP7.agAutoriserAlpha = False
        Me.cCTP7.agAutoriserAutres = False
        Me.cCTP7.agAutoriserBlanc = False
        Me.cCTP7.agAutoriserMoins = False
        Me.cCTP7.agAutoriserNum = True
        Me.cCTP7.agAutoriserVirgule = False
        Me.cCTP7.agCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cCTP7.agMaxChar = 6
        Me.cCTP7.agMultiline = False
        Me.cCTP7.agObligatoire = True
        Me.cCTP7.agTaillePolice = 8.25!
        Me.cCTP7.agTrimSaisie = True
        Me.cCTP7.agValue = ""
        Me.ErrorProvider1.SetError(Me.cCTP7, "x")
        Me.ErrorProvider1.SetIconAlignment(Me.cCTP7, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cCTP7, 5)
        Me.cCTP7.Location = New System.Drawing.Point(225, 198)
        Me.cCTP7.Name = "cCTP7"
        Me.cCTP7.Size = New System.Drawing.Size(47, 22)
        Me.cCTP7.TabIndex = 6
        '
        'cLIB9_A
        '
        Me.cLIB9_A.agAutoriserAlpha = True
        Me.cLIB9_A.agAutoriserAutres = True
        Me.cLIB9_A.agAutoriserBlanc = True
        Me.cLIB9_A.agAutoriserMoins = True
        Me.cLIB9_A.agAutoriserNum = True
        Me.cLIB9_A.agAutoriserVirgule = True
        Me.cLIB9_A.agCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cLIB9_A.agMaxChar = 50
        Me.cLIB9_A.agMultiline = False
        Me.cLIB9_A.agObligatoire = True
        Me.cLIB9_A.agTaillePolice = 8.25!
        Me.cLIB9_A.agTrimSaisie = True
        Me.cLIB9_A.agValue = ""
        Me.ErrorProvider1.SetError(Me.cLIB9_A, "x")
        Me.ErrorProvider1.SetIconAlignment(Me.cLIB9_A, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cLIB9_A, 5)
        Me.cLIB9_A.Location = New System.Drawing.Point(304, 226)
        Me.cLIB9_A.Name = "cLIB9_A"
        Me.cLIB9_A.Size = New System.Drawing.Size(299, 22)
        Me.cLIB9_A.TabIndex = 17
        '
        'cCTP9_A
        '
        Me.cCTP9_A.agAutoriserAlpha = False
        Me.cCTP9_A.agAutoriserAutres = False
        Me.cCTP9_A.agAutoriserBlanc = False
        Me.cCTP9_A.agAutoriserMoins = False
        Me.cCTP9_A.agAutoriserNum = True
        Me.cCTP9_A.agAutoriserVirgule = False
        Me.cCTP9_A.agCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cCTP9_A.agMaxChar = 6
        Me.cCTP9_A.agMultiline = False
        Me.cCTP9_A.agObligatoire = True
        Me.cCTP9_A.agTaillePolice = 8.25!
        Me.cCTP9_A.agTrimSaisie = True
        Me.cCTP9_A.agValue = ""
        Me.ErrorProvider1.SetError(Me.cCTP9_A, "x")
        Me.ErrorProvider1.SetIconAlignment(Me.cCTP9_A, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cCTP9_A, 5)
        Me.cCTP9_A.Location = New System.Drawing.Point(225, 226)
        Me.cCTP9_A.Name = "cCTP9_A"
        Me.cCTP9_A.Size = New System.Drawing.Size(47, 22)
        Me.cCTP9_A.TabIndex = 7
        '
        'cLIB9_F_A
        '
        Me.cLIB9_F_A.agAutoriserAlpha = True
        Me.cLIB9_F_A.agAutoriserAutres = True
        Me.cLIB9_F_A.agAutoriserBlanc = True
        Me.cLIB9_F_A.agAutoriserMoins = True
        Me.cLIB9_F_A.agAutoriserNum = True
        Me.cLIB9_F_A.agAutoriserVirgule = True
        Me.cLIB9_F_A.agCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cLIB9_F_A.agMaxChar = 50
        Me.cLIB9_F_A.agMultiline = False
        Me.cLIB9_F_A.agObligatoire = True
        Me.cLIB9_F_A.agTaillePolice = 8.25!
        Me.cLIB9_F_A.agTrimSaisie = True
        Me.cLIB9_F_A.agValue = ""
        Me.ErrorProvider1.SetError(Me.cLIB9_F_A, "x")
        Me.ErrorProvider1.SetIconAlignment(Me.cLIB9_F_A, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cLIB9_F_A, 5)
        Me.cLIB9_F_A.Location = New System.Drawing.Point(304, 254)
        Me.cLIB9_F_A.Name = "cLIB9_F_A"
        Me.cLIB9_F_A.Size = New System.Drawing.Size(299, 22)
        Me.cLIB9_F_A.TabIndex = 18
        '
        'cCTP9_F_A
        '
        Me.cCTP9_F_A.agAutoriserAlpha = False
        Me.cCTP9_F_A.agAutoriserAutres = False
        Me.cCTP9_F_A.agAutoriserBlanc = False
        Me.cCTP9_F_A.agAutoriserMoins = False
        Me.cCTP9_F_A.agAutoriserNum = True
        Me.cCTP9_F_A.agAutoriserVirgule = False
        Me.cCTP9_F_A.agCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cCTP9_F_A.agMaxChar = 6
        Me.cCTP9_F_A.agMultiline = False
        Me.cCTP9_F_A.agObligatoire = True
        Me.cCTP9_F_A.agTaillePolice = 8.25!
        Me.cCTP9_F_A.agTrimSaisie = True
        Me.cCTP9_F_A.agValue = ""
        Me.ErrorProvider1.SetError(Me.cCTP9_F_A, "x")
        Me.ErrorProvider1.SetIconAlignment(Me.cCTP9_F_A, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cCTP9_F_A, 5)
        Me.cCTP9_F_A.Location = New System.Drawing.Point(225, 254)
        Me.cCTP9_F_A.Name = "cCTP9_F_A"
        Me.cCTP9_F_A.Size = New System.Drawing.Size(47, 22)
        Me.cCTP9_F_A.TabIndex = 8
        '
        'cLIB9_F_R
        '
        Me.cLIB9_F_R.agAutoriserAlpha = True
        Me.cLIB9_F_R.agAutoriserAutres = True
        Me.cLIB9_F_R.agAutoriserBlanc = True
        Me.cLIB9_F_R.agAutoriserMoins = True
        Me.cLIB9_F_R.agAutoriserNum = True
        Me.cLIB9_F_R.agAutoriserVirgule = True
        Me.cLIB9_F_R.agCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cLIB9_F_R.agMaxChar = 50
        Me.cLIB9_F_R.agMultiline = False
        Me.cLIB9_F_R.agObligatoire = True
        Me.cLIB9_F_R.agTaillePolice = 8.25!
        Me.cLIB9_F_R.agTrimSaisie = True
        Me.cLIB9_F_R.agValue = ""
        Me.ErrorProvider1.SetError(Me.cLIB9_F_R, "x")
        Me.ErrorProvider1.SetIconAlignment(Me.cLIB9_F_R, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cLIB9_F_R, 5)
        Me.cLIB9_F_R.Location = New System.Drawing.Point(304, 282)
        Me.cLIB9_F_R.Name = "cLIB9_F_R"
        Me.cLIB9_F_R.Size = New System.Drawing.Size(299, 22)
        Me.cLIB9_F_R.TabIndex = 19
        '
        'cCTP9_F_R
        '
        Me.cCTP9_F_R.agAutoriserAlpha = False
        Me.cCTP9_F_R.agAutoriserAutres = False
        Me.cCTP9_F_R.agAutoriserBlanc = False
        Me.cCTP9_F_R.agAutoriserMoins = False
        Me.cCTP9_F_R.agAutoriserNum = True
        Me.cCTP9_F_R.agAutoriserVirgule = False
        Me.cCTP9_F_R.agCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cCTP9_F_R.agMaxChar = 6
        Me.cCTP9_F_R.agMultiline = False
        Me.cCTP9_F_R.agObligatoire = True
        Me.cCTP9_F_R.agTaillePolice = 8.25!
        Me.cCTP9_F_R.agTrimSaisie = True
        Me.cCTP9_F_R.agValue = ""
        Me.ErrorProvider1.SetError(Me.cCTP9_F_R, "x")
        Me.ErrorProvider1.SetIconAlignment(Me.cCTP9_F_R, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cCTP9_F_R, 5)
        Me.cCTP9_F_R.Location = New System.Drawing.Point(225, 282)
        Me.cCTP9_F_R.Name = "cCTP9_F_R"
        Me.cCTP9_F_R.Size = New System.Drawing.Size(47, 22)
        Me.cCTP9_F_R.TabIndex = 9
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.balctp0)
        Me.TabControl1.Location = New System.Drawing.Point(12, 38)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(689, 508)
        Me.TabControl1.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox4)
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Controls.Add(Me.btnParamDefautOG24)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(681, 482)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "OGBNC03"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label2)
        Me.GroupBox4.Controls.Add(Me.c24ER)
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Controls.Add(Me.c24FR)
        Me.GroupBox4.Controls.Add(Me.c24FK)
        Me.GroupBox4.Controls.Add(Me.c24FD3)
        Me.GroupBox4.Controls.Add(Me.c24FD2)
        Me.GroupBox4.Controls.Add(Me.c24FD1)
        Me.GroupBox4.Controls.Add(Me.c24FA)
        Me.GroupBox4.Controls.Add(Me.c24EU)
        Me.GroupBox4.Location = New System.Drawing.Point(18, 193)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(636, 242)
        Me.GroupBox4.TabIndex = 2
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Autres : Comptes à utiliser"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(0, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(315, 22)
        Me.Label2.TabIndex = 1047
        Me.Label2.Text = "CRDS et part non déductible CSG :"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(0, 206)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(315, 22)
        Me.Label9.TabIndex = 1045
        Me.Label9.Text = "Plus value à court terme réintégrée :"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(0, 179)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(315, 22)
        Me.Label8.TabIndex = 1044
        Me.Label8.Text = "Frais de comptabilité :"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(0, 152)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(315, 22)
        Me.Label7.TabIndex = 1043
        Me.Label7.Text = "Intérêts d'emprunts III (hors véhicules) :"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(0, 125)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(315, 22)
        Me.Label6.TabIndex = 1042
        Me.Label6.Text = "Intérêts d'emprunts II (hors véhicules) :"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(0, 98)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(315, 22)
        Me.Label5.TabIndex = 1041
        Me.Label5.Text = "Intérêts d'emprunts I (hors véhicules) :"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(0, 71)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(315, 22)
        Me.Label4.TabIndex = 1040
        Me.Label4.Text = "Quote-part frais de repas non déductible :"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(0, 44)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(315, 22)
        Me.Label3.TabIndex = 1039
        Me.Label3.Text = "Loi Madelin - Part non déductible :"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.c24EN)
        Me.GroupBox3.Controls.Add(Me.c24EG)
        Me.GroupBox3.Controls.Add(Me.c24ED)
        Me.GroupBox3.Controls.Add(Me.c24EA)
        Me.GroupBox3.Controls.Add(Me.c24DX)
        Me.GroupBox3.Location = New System.Drawing.Point(18, 15)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(641, 163)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Véhicules : Comptes à utiliser"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(0, 128)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(315, 22)
        Me.Label10.TabIndex = 1041
        Me.Label10.Text = "Intérêts emprunt véhicule - usage privé ou salarié :"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(3, 100)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(312, 22)
        Me.Label11.TabIndex = 1040
        Me.Label11.Text = "Crédit-bail véhicule déductible - usage privé ou salarié :"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(0, 72)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(315, 22)
        Me.Label12.TabIndex = 1039
        Me.Label12.Text = "Crédit-bail véhicule fiscalement non déductible (excédentaire) :"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(0, 44)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(315, 22)
        Me.Label13.TabIndex = 1038
        Me.Label13.Text = "Amortissement véhicule déductible - usage privé ou salarié :"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(0, 16)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(315, 22)
        Me.Label14.TabIndex = 1037
        Me.Label14.Text = "Amort. véhicule fiscalement non déductible (excédentaire) :"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnParamDefautOG24
        '
        Me.btnParamDefautOG24.Location = New System.Drawing.Point(18, 441)
        Me.btnParamDefautOG24.Name = "btnParamDefautOG24"
        Me.btnParamDefautOG24.Size = New System.Drawing.Size(641, 31)
        Me.btnParamDefautOG24.TabIndex = 2
        Me.btnParamDefautOG24.Text = "Réinitialiser le paramétrage (revenir aux paramètres d'installation par défaut du" &
    " tableau OGBNC03)"
        Me.btnParamDefautOG24.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label1)
        Me.TabPage2.Controls.Add(Me.btnParamDefautOG27)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(681, 482)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "OGBNC02"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(181, 151)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(318, 142)
        Me.Label1.TabIndex = 1005
        Me.Label1.Text = "Le tableau OGBNC02 ne nécessite " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "pas de paramètrage particulie" &
    "r. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Utilisez l" &
    "e bouton 'Paramètrage avançé' " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "si vous souhaitez néanmoins modifier " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "les mod" &
    "alités de calcul de ce tableau."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnParamDefautOG27
        '
        Me.btnParamDefautOG27.Location = New System.Drawing.Point(18, 441)
        Me.btnParamDefautOG27.Name = "btnParamDefautOG27"
        Me.btnParamDefautOG27.Size = New System.Drawing.Size(539, 31)
        Me.btnParamDefautOG27.TabIndex = 0
        Me.btnParamDefautOG27.Text = "Réinitialiser le paramétrage (revenir aux paramètres d'installation par défaut du" &
    " tableau  OGBNC02)"
        Me.btnParamDefautOG27.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GroupBox2)
        Me.TabPage3.Controls.Add(Me.GroupBox1)
        Me.TabPage3.Controls.Add(Me.btnParamDefautOG31)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(681, 482)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "OGBNC04"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cBC4)
        Me.GroupBox2.Controls.Add(Me.cBC3)
        Me.GroupBox2.Controls.Add(Me.cBC2)
        Me.GroupBox2.Controls.Add(Me.cBC1)
        Me.GroupBox2.Location = New System.Drawing.Point(18, 242)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(641, 160)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Comptes à indiquer dans la rubrique BC (Autres recettes)"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cAZ4)
        Me.GroupBox1.Controls.Add(Me.cAZ3)
        Me.GroupBox1.Controls.Add(Me.cAZ2)
        Me.GroupBox1.Controls.Add(Me.cAZ1)
        Me.GroupBox1.Location = New System.Drawing.Point(18, 47)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(641, 160)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Comptes à indiquer dans la rubrique AZ (Autres dépenses)"
        '
        'btnParamDefautOG31
        '
        Me.btnParamDefautOG31.Location = New System.Drawing.Point(18, 441)
        Me.btnParamDefautOG31.Name = "btnParamDefautOG31"
        Me.btnParamDefautOG31.Size = New System.Drawing.Size(641, 31)
        Me.btnParamDefautOG31.TabIndex = 0
        Me.btnParamDefautOG31.Text = "Réinitialiser le paramétrage (revenir aux paramètres d'installation par défaut du" &
    " tableau  OGBNC04)"
        Me.btnParamDefautOG31.UseVisualStyleBackColor = True
        '
        'balctp0
        '
        Me.balctp0.Controls.Add(Me.btnParamDefautBalance)
        Me.balctp0.Controls.Add(Me.GroupBox5)
        Me.balctp0.Location = New System.Drawing.Point(4, 22)
        Me.balctp0.Name = "balctp0"
        Me.balctp0.Size = New System.Drawing.Size(681, 482)
        Me.balctp0.TabIndex = 3
        Me.balctp0.Text = "Balance de clôture"
        Me.balctp0.UseVisualStyleBackColor = True
        '
        'btnParamDefautBalance
        '
        Me.btnParamDefautBalance.Location = New System.Drawing.Point(18, 441)
        Me.btnParamDefautBalance.Name = "btnParamDefautBalance"
        Me.btnParamDefautBalance.Size = New System.Drawing.Size(641, 31)
        Me.btnParamDefautBalance.TabIndex = 3
        Me.btnParamDefautBalance.Text = "Réinitialiser le paramétrage (revenir aux paramètres d'installation par défaut de" &
    " la balance de clôture)"
        Me.btnParamDefautBalance.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label24)
        Me.GroupBox5.Controls.Add(Me.cLIB9_F_R)
        Me.GroupBox5.Controls.Add(Me.cCTP9_F_R)
        Me.GroupBox5.Controls.Add(Me.Label23)
        Me.GroupBox5.Controls.Add(Me.cLIB9_F_A)
        Me.GroupBox5.Controls.Add(Me.cCTP9_F_A)
        Me.GroupBox5.Controls.Add(Me.Label22)
        Me.GroupBox5.Controls.Add(Me.cLIB9_A)
        Me.GroupBox5.Controls.Add(Me.cCTP9_A)
        Me.GroupBox5.Controls.Add(Me.Label21)
        Me.GroupBox5.Controls.Add(Me.cLIB7)
        Me.GroupBox5.Controls.Add(Me.cCTP7)
        Me.GroupBox5.Controls.Add(Me.Label20)
        Me.GroupBox5.Controls.Add(Me.cLIB6)
        Me.GroupBox5.Controls.Add(Me.cCTP6)
        Me.GroupBox5.Controls.Add(Me.Label19)
        Me.GroupBox5.Controls.Add(Me.cLIB4)
        Me.GroupBox5.Controls.Add(Me.cCTP4)
        Me.GroupBox5.Controls.Add(Me.Label18)
        Me.GroupBox5.Controls.Add(Me.cLIB3)
        Me.GroupBox5.Controls.Add(Me.cCTP3)
        Me.GroupBox5.Controls.Add(Me.Label17)
        Me.GroupBox5.Controls.Add(Me.cLIB2)
        Me.GroupBox5.Controls.Add(Me.cCTP2)
        Me.GroupBox5.Controls.Add(Me.Label16)
        Me.GroupBox5.Controls.Add(Me.cLIB1)
        Me.GroupBox5.Controls.Add(Me.cCTP1)
        Me.GroupBox5.Controls.Add(Me.Label15)
        Me.GroupBox5.Controls.Add(Me.cLIB0)
        Me.GroupBox5.Controls.Add(Me.cCTP0)
        Me.GroupBox5.Location = New System.Drawing.Point(19, 39)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(640, 332)
        Me.GroupBox5.TabIndex = 2
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Numéros de comptes et libellés"
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(33, 282)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(165, 22)
        Me.Label24.TabIndex = 1065
        Me.Label24.Text = "Autres retraits :"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(33, 254)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(165, 22)
        Me.Label23.TabIndex = 1062
        Me.Label23.Text = "Autres apports :"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(6, 226)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(192, 22)
        Me.Label22.TabIndex = 1059
        Me.Label22.Text = "Amortissement des immobilisations :"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(33, 198)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(165, 22)
        Me.Label21.TabIndex = 1056
        Me.Label21.Text = "Cartes bancaires reçues :"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(33, 170)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(165, 22)
        Me.Label20.TabIndex = 1053
        Me.Label20.Text = "Chèques reçus :"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(33, 142)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(165, 22)
        Me.Label19.TabIndex = 1050
        Me.Label19.Text = "Banque 4 :"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(33, 114)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(165, 22)
        Me.Label18.TabIndex = 1047
        Me.Label18.Text = "Banque 3 :"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(33, 86)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(165, 22)
        Me.Label17.TabIndex = 1044
        Me.Label17.Text = "Banque 2 :"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(33, 58)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(165, 22)
        Me.Label16.TabIndex = 1041
        Me.Label16.Text = "Banque 1 :"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(33, 30)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(165, 22)
        Me.Label15.TabIndex = 1038
        Me.Label15.Text = "Caisse :"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.CtrlDeuxBoutons1.Location = New System.Drawing.Point(404, 553)
        Me.CtrlDeuxBoutons1.Name = "CtrlDeuxBoutons1"
        Me.CtrlDeuxBoutons1.Size = New System.Drawing.Size(191, 44)
        Me.CtrlDeuxBoutons1.TabIndex = 0
        '
        'frmTableauxOGParametrage
        '
        Me.ClientSize = New System.Drawing.Size(713, 607)
        Me.Controls.Add(Me.CtrlDeuxBoutons1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.CtrlParamManuel)
        Me.HelpProvider1.SetHelpKeyword(Me, "Déclaration fiscale 2035")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.KeyPreview = True
        Me.Name = "frmTableauxOGParametrage"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Controls.SetChildIndex(Me.CtrlParamManuel, 0)
        Me.Controls.SetChildIndex(Me.TabControl1, 0)
        Me.Controls.SetChildIndex(Me.CtrlDeuxBoutons1, 0)
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.balctp0.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
