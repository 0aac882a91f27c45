<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSaisieDepensesRecettes
    Inherits Valreren.Skin1.modTooltipAide

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.pnlSaisie = New Valreren.Skin1.myPanel()
        Me.cDAT = New Valreren.Skin1.ctrlDate()
        Me.lcDAT = New System.Windows.Forms.Label()
        Me.cLIB = New Valreren.Skin1.ctrlSaisie()
        Me.lcLIB = New System.Windows.Forms.Label()
        Me.cREF = New Valreren.Skin1.ctrlSaisie()
        Me.lcREF = New System.Windows.Forms.Label()
        Me.cMTE = New Valreren.Skin1.ctrlMontant()
        Me.lcMTE = New System.Windows.Forms.Label()
        Me.cCPT = New Valreren.Skin1.ctrlListe()
        Me.lcCPT = New System.Windows.Forms.Label()
        Me.cCTP = New Valreren.Skin1.ctrlCpteTres()
        Me.lcCTP = New System.Windows.Forms.Label()
        Me.cPCT = New Valreren.Skin1.ctrlSaisie()
        Me.lcPCT = New System.Windows.Forms.Label()
        Me.cBQE = New Valreren.Skin1.ctrlListe()
        Me.lcBQE = New System.Windows.Forms.Label()
        Me.CtrlEnregistrerAnnuler1 = New Valreren.Skin1.ctrlEnregistrerAnnuler()
        Me.CtrlExit1 = New Valreren.Skin1.ctrlExit()
        Me.pnlSaisie.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cDAT
        '
        Me.cDAT.agMode = Valreren.Skin1.ctrlDate.eMode.ModeExerciceEnCoursAnneeEnCours
        Me.cDAT.agModeLibelle = Valreren.Skin1.ctrlDate.eModeLibelle.JourSemaine
        Me.cDAT.agObligatoire = True
        Me.cDAT.agXlibelle = 103
        Me.ErrorProvider1.SetIconAlignment(Me.cDAT, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cDAT, 5)
        Me.cDAT.Location = New System.Drawing.Point(184, 18)
        Me.cDAT.Name = "cDAT"
        Me.cDAT.Size = New System.Drawing.Size(250, 22)
        Me.cDAT.TabIndex = 0
        '
        'lcDAT
        '
        Me.lcDAT.Location = New System.Drawing.Point(23, 21)
        Me.lcDAT.Name = "lcDAT"
        Me.lcDAT.Size = New System.Drawing.Size(155, 19)
        Me.lcDAT.TabIndex = 100
        Me.lcDAT.Text = "Date"
        '
        'cLIB
        '
        Me.cLIB.agAutoriserAlpha = True
        Me.cLIB.agAutoriserAutres = True
        Me.cLIB.agAutoriserBlanc = True
        Me.cLIB.agAutoriserMoins = False
        Me.cLIB.agAutoriserNum = True
        Me.cLIB.agAutoriserVirgule = True
        Me.cLIB.agCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cLIB.agMaxChar = 36
        Me.cLIB.agObligatoire = True
        Me.cLIB.agTrimSaisie = True
        Me.ErrorProvider1.SetIconAlignment(Me.cLIB, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cLIB, 5)
        Me.cLIB.Location = New System.Drawing.Point(184, 50)
        Me.cLIB.Name = "cLIB"
        Me.cLIB.Size = New System.Drawing.Size(260, 22)
        Me.cLIB.TabIndex = 1
        '
        'lcLIB
        '
        Me.lcLIB.Location = New System.Drawing.Point(23, 53)
        Me.lcLIB.Name = "lcLIB"
        Me.lcLIB.Size = New System.Drawing.Size(155, 19)
        Me.lcLIB.TabIndex = 101
        Me.lcLIB.Text = "Libellé"
        '
        'cREF
        '
        Me.cREF.agAutoriserAlpha = True
        Me.cREF.agAutoriserAutres = True
        Me.cREF.agAutoriserBlanc = True
        Me.cREF.agAutoriserMoins = False
        Me.cREF.agAutoriserNum = True
        Me.cREF.agAutoriserVirgule = True
        Me.cREF.agCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cREF.agMaxChar = 8
        Me.cREF.agObligatoire = False
        Me.cREF.agTrimSaisie = True
        Me.ErrorProvider1.SetIconAlignment(Me.cREF, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cREF, 5)
        Me.cREF.Location = New System.Drawing.Point(184, 82)
        Me.cREF.Name = "cREF"
        Me.cREF.Size = New System.Drawing.Size(80, 22)
        Me.cREF.TabIndex = 2
        '
        'lcREF
        '
        Me.lcREF.Location = New System.Drawing.Point(23, 85)
        Me.lcREF.Name = "lcREF"
        Me.lcREF.Size = New System.Drawing.Size(155, 19)
        Me.lcREF.TabIndex = 102
        Me.lcREF.Text = "Référence"
        '
        'cMTE
        '
        Me.cMTE.agAutoriserFrancs = True
        Me.cMTE.agAvecCalculatrice = True
        Me.cMTE.agCanBeZero = False
        Me.cMTE.agDevise = Valreren.Kernel.OutilsCompta.eDevise.Euros
        Me.cMTE.agFormatValeur = "0.00"
        Me.cMTE.agMaxValue = 999999.99R
        Me.cMTE.agMinValue = -999999.99R
        Me.cMTE.agXlibelle = 110
        Me.cMTE.agXLibelleConversion = 178
        Me.ErrorProvider1.SetIconAlignment(Me.cMTE, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cMTE, 5)
        Me.cMTE.Location = New System.Drawing.Point(184, 114)
        Me.cMTE.Name = "cMTE"
        Me.cMTE.Size = New System.Drawing.Size(316, 22)
        Me.cMTE.TabIndex = 3
        '
        'lcMTE
        '
        Me.lcMTE.Location = New System.Drawing.Point(23, 117)
        Me.lcMTE.Name = "lcMTE"
        Me.lcMTE.Size = New System.Drawing.Size(155, 19)
        Me.lcMTE.TabIndex = 103
        Me.lcMTE.Text = "Montant"
        '
        'cCPT
        '
        Me.cCPT.agAvecLibelle = True
        Me.cCPT.agLargeurSaisie = 68
        Me.cCPT.agMode = Valreren.Skin1.ctrlListe.eMode.CompteNomenclature
        Me.cCPT.agObligatoire = True
        Me.cCPT.agRepositionnementListe = True
        Me.cCPT.agSelection = ""
        Me.cCPT.agXlibelle = 110
        Me.ErrorProvider1.SetIconAlignment(Me.cCPT, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cCPT, 5)
        Me.cCPT.Location = New System.Drawing.Point(184, 146)
        Me.cCPT.Name = "cCPT"
        Me.cCPT.Size = New System.Drawing.Size(373, 21)
        Me.cCPT.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.cCPT, "Compte de nomenclature : Liste : bouton droit de la souris, Ctrl-Entrée ou clic sur l'icône liste")
        '
        'lcCPT
        '
        Me.lcCPT.Location = New System.Drawing.Point(23, 149)
        Me.lcCPT.Name = "lcCPT"
        Me.lcCPT.Size = New System.Drawing.Size(155, 19)
        Me.lcCPT.TabIndex = 104
        Me.lcCPT.Text = "Compte"
        '
        'cCTP
        '
        Me.cCTP.agValeursAutorisees = "012345679"
        Me.cCTP.agXlibelle = 80
        Me.ErrorProvider1.SetIconAlignment(Me.cCTP, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cCTP, 5)
        Me.cCTP.Location = New System.Drawing.Point(184, 178)
        Me.cCTP.Name = "cCTP"
        Me.cCTP.Size = New System.Drawing.Size(349, 22)
        Me.cCTP.TabIndex = 5
        '
        'lcCTP
        '
        Me.lcCTP.Location = New System.Drawing.Point(23, 181)
        Me.lcCTP.Name = "lcCTP"
        Me.lcCTP.Size = New System.Drawing.Size(155, 19)
        Me.lcCTP.TabIndex = 105
        Me.lcCTP.Text = "Compte de trésorerie"
        '
        'cPCT
        '
        Me.cPCT.agAutoriserAlpha = False
        Me.cPCT.agAutoriserAutres = False
        Me.cPCT.agAutoriserBlanc = False
        Me.cPCT.agAutoriserMoins = False
        Me.cPCT.agAutoriserNum = True
        Me.cPCT.agAutoriserVirgule = False
        Me.cPCT.agCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cPCT.agMaxChar = 3
        Me.cPCT.agObligatoire = False
        Me.cPCT.agTrimSaisie = True
        Me.ErrorProvider1.SetIconAlignment(Me.cPCT, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cPCT, 5)
        Me.cPCT.Location = New System.Drawing.Point(184, 210)
        Me.cPCT.Name = "cPCT"
        Me.cPCT.Size = New System.Drawing.Size(35, 22)
        Me.cPCT.TabIndex = 6
        '
        'lcPCT
        '
        Me.lcPCT.Location = New System.Drawing.Point(23, 213)
        Me.lcPCT.Name = "lcPCT"
        Me.lcPCT.Size = New System.Drawing.Size(155, 19)
        Me.lcPCT.TabIndex = 106
        Me.lcPCT.Text = "Pourcentage professionnel"
        '
        'cBQE
        '
        Me.cBQE.agAvecLibelle = True
        Me.cBQE.agLargeurSaisie = 68
        Me.cBQE.agMode = Valreren.Skin1.ctrlListe.eMode.Banque
        Me.cBQE.agObligatoire = False
        Me.cBQE.agRepositionnementListe = True
        Me.cBQE.agSelection = ""
        Me.cBQE.agXlibelle = 110
        Me.ErrorProvider1.SetIconAlignment(Me.cBQE, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cBQE, 5)
        Me.cBQE.Location = New System.Drawing.Point(184, 242)
        Me.cBQE.Name = "cBQE"
        Me.cBQE.Size = New System.Drawing.Size(373, 21)
        Me.cBQE.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.cBQE, "Banque émettrice du chèque : Liste : bouton droit de la souris, Ctrl-Entrée ou clic sur l'icône liste")
        '
        'lcBQE
        '
        Me.lcBQE.Location = New System.Drawing.Point(23, 245)
        Me.lcBQE.Name = "lcBQE"
        Me.lcBQE.Size = New System.Drawing.Size(155, 19)
        Me.lcBQE.TabIndex = 107
        Me.lcBQE.Text = "Banque émettrice"
        '
        'pnlSaisie
        '
        Me.pnlSaisie.agBorderStyle3D = System.Windows.Forms.Border3DStyle.RaisedOuter
        Me.pnlSaisie.agRoundCornerRadius = 0
        Me.pnlSaisie.Controls.Add(Me.cDAT)
        Me.pnlSaisie.Controls.Add(Me.lcDAT)
        Me.pnlSaisie.Controls.Add(Me.cLIB)
        Me.pnlSaisie.Controls.Add(Me.lcLIB)
        Me.pnlSaisie.Controls.Add(Me.cREF)
        Me.pnlSaisie.Controls.Add(Me.lcREF)
        Me.pnlSaisie.Controls.Add(Me.cMTE)
        Me.pnlSaisie.Controls.Add(Me.lcMTE)
        Me.pnlSaisie.Controls.Add(Me.cCPT)
        Me.pnlSaisie.Controls.Add(Me.lcCPT)
        Me.pnlSaisie.Controls.Add(Me.cCTP)
        Me.pnlSaisie.Controls.Add(Me.lcCTP)
        Me.pnlSaisie.Controls.Add(Me.cPCT)
        Me.pnlSaisie.Controls.Add(Me.lcPCT)
        Me.pnlSaisie.Controls.Add(Me.cBQE)
        Me.pnlSaisie.Controls.Add(Me.lcBQE)
        Me.pnlSaisie.Location = New System.Drawing.Point(12, 38)
        Me.pnlSaisie.Name = "pnlSaisie"
        Me.pnlSaisie.Size = New System.Drawing.Size(595, 280)
        Me.pnlSaisie.TabIndex = 0
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'CtrlEnregistrerAnnuler1
        '
        Me.CtrlEnregistrerAnnuler1.Location = New System.Drawing.Point(354, 324)
        Me.CtrlEnregistrerAnnuler1.Name = "CtrlEnregistrerAnnuler1"
        Me.CtrlEnregistrerAnnuler1.Size = New System.Drawing.Size(191, 44)
        Me.CtrlEnregistrerAnnuler1.TabIndex = 1
        '
        'CtrlExit1
        '
        Me.CtrlExit1.Location = New System.Drawing.Point(551, 324)
        Me.CtrlExit1.Name = "CtrlExit1"
        Me.CtrlExit1.Size = New System.Drawing.Size(56, 44)
        Me.CtrlExit1.TabIndex = 2
        '
        'frmSaisieDepensesRecettes
        '
        Me.ClientSize = New System.Drawing.Size(620, 376)
        Me.Controls.Add(Me.CtrlExit1)
        Me.Controls.Add(Me.CtrlEnregistrerAnnuler1)
        Me.Controls.Add(Me.pnlSaisie)
        Me.HelpProvider1.SetHelpKeyword(Me, "Saisie des écritures")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.KeyPreview = True
        Me.Name = "frmSaisieDepensesRecettes"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Saisie des dépenses et recettes"
        Me.Controls.SetChildIndex(Me.pnlSaisie, 0)
        Me.Controls.SetChildIndex(Me.CtrlEnregistrerAnnuler1, 0)
        Me.Controls.SetChildIndex(Me.CtrlExit1, 0)
        Me.pnlSaisie.ResumeLayout(False)
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents pnlSaisie As Valreren.Skin1.myPanel
    Friend WithEvents cDAT As Valreren.Skin1.ctrlDate
    Friend WithEvents lcDAT As System.Windows.Forms.Label
    Friend WithEvents cLIB As Valreren.Skin1.ctrlSaisie
    Friend WithEvents lcLIB As System.Windows.Forms.Label
    Friend WithEvents cREF As Valreren.Skin1.ctrlSaisie
    Friend WithEvents lcREF As System.Windows.Forms.Label
    Friend WithEvents cMTE As Valreren.Skin1.ctrlMontant
    Friend WithEvents lcMTE As System.Windows.Forms.Label
    Friend WithEvents cCPT As Valreren.Skin1.ctrlListe
    Friend WithEvents lcCPT As System.Windows.Forms.Label
    Friend WithEvents cCTP As Valreren.Skin1.ctrlCpteTres
    Friend WithEvents lcCTP As System.Windows.Forms.Label
    Friend WithEvents cPCT As Valreren.Skin1.ctrlSaisie
    Friend WithEvents lcPCT As System.Windows.Forms.Label
    Friend WithEvents cBQE As Valreren.Skin1.ctrlListe
    Friend WithEvents lcBQE As System.Windows.Forms.Label
    Friend WithEvents CtrlEnregistrerAnnuler1 As Valreren.Skin1.ctrlEnregistrerAnnuler
    Friend WithEvents CtrlExit1 As Valreren.Skin1.ctrlExit
End Class
