<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSaisieActes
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
        Me.cTIE = New Valreren.Skin1.ctrlListe()
        Me.lcTIE = New System.Windows.Forms.Label()
        Me.cACT = New Valreren.Skin1.ctrlListe()
        Me.lcACT = New System.Windows.Forms.Label()
        Me.cCOE = New Valreren.Skin1.ctrlSaisie()
        Me.lcCOE = New System.Windows.Forms.Label()
        Me.cMTE = New Valreren.Skin1.ctrlMontant()
        Me.lcMTE = New System.Windows.Forms.Label()
        Me.cAUT = New Valreren.Skin1.ctrlMontant()
        Me.lcAUT = New System.Windows.Forms.Label()
        Me.cCPT = New Valreren.Skin1.ctrlListe()
        Me.lcCPT = New System.Windows.Forms.Label()
        Me.cCTP = New Valreren.Skin1.ctrlCpteTres()
        Me.lcCTP = New System.Windows.Forms.Label()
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
        Me.ToolTip1.SetToolTip(Me.cLIB, "Nom du patient ; un nom nouveau est ajouté au fichier des patients")
        '
        'lcLIB
        '
        Me.lcLIB.Location = New System.Drawing.Point(23, 53)
        Me.lcLIB.Name = "lcLIB"
        Me.lcLIB.Size = New System.Drawing.Size(155, 19)
        Me.lcLIB.TabIndex = 101
        Me.lcLIB.Text = "Patient"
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
        'cTIE
        '
        Me.cTIE.agAvecLibelle = True
        Me.cTIE.agLargeurSaisie = 68
        Me.cTIE.agMode = Valreren.Skin1.ctrlListe.eMode.TypeTP
        Me.cTIE.agObligatoire = False
        Me.cTIE.agRepositionnementListe = True
        Me.cTIE.agSelection = ""
        Me.cTIE.agXlibelle = 110
        Me.ErrorProvider1.SetIconAlignment(Me.cTIE, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cTIE, 5)
        Me.cTIE.Location = New System.Drawing.Point(184, 114)
        Me.cTIE.Name = "cTIE"
        Me.cTIE.Size = New System.Drawing.Size(373, 21)
        Me.cTIE.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.cTIE, "Type de tiers payant : Liste : bouton droit de la souris, Ctrl-Entrée ou clic sur l'icône liste")
        '
        'lcTIE
        '
        Me.lcTIE.Location = New System.Drawing.Point(23, 117)
        Me.lcTIE.Name = "lcTIE"
        Me.lcTIE.Size = New System.Drawing.Size(155, 19)
        Me.lcTIE.TabIndex = 103
        Me.lcTIE.Text = "Tiers payant"
        '
        'cACT
        '
        Me.cACT.agAvecLibelle = True
        Me.cACT.agLargeurSaisie = 68
        Me.cACT.agMode = Valreren.Skin1.ctrlListe.eMode.TypeActe
        Me.cACT.agObligatoire = True
        Me.cACT.agRepositionnementListe = True
        Me.cACT.agSelection = ""
        Me.cACT.agXlibelle = 110
        Me.ErrorProvider1.SetIconAlignment(Me.cACT, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cACT, 5)
        Me.cACT.Location = New System.Drawing.Point(184, 146)
        Me.cACT.Name = "cACT"
        Me.cACT.Size = New System.Drawing.Size(373, 21)
        Me.cACT.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.cACT, "Code de l'acte : Liste : bouton droit de la souris, Ctrl-Entrée ou clic sur l'icône liste")
        '
        'lcACT
        '
        Me.lcACT.Location = New System.Drawing.Point(23, 149)
        Me.lcACT.Name = "lcACT"
        Me.lcACT.Size = New System.Drawing.Size(155, 19)
        Me.lcACT.TabIndex = 104
        Me.lcACT.Text = "Acte"
        '
        'cCOE
        '
        Me.cCOE.agAutoriserAlpha = False
        Me.cCOE.agAutoriserAutres = False
        Me.cCOE.agAutoriserBlanc = False
        Me.cCOE.agAutoriserMoins = False
        Me.cCOE.agAutoriserNum = True
        Me.cCOE.agAutoriserVirgule = True
        Me.cCOE.agCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cCOE.agMaxChar = 6
        Me.cCOE.agObligatoire = False
        Me.cCOE.agTrimSaisie = True
        Me.ErrorProvider1.SetIconAlignment(Me.cCOE, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cCOE, 5)
        Me.cCOE.Location = New System.Drawing.Point(184, 178)
        Me.cCOE.Name = "cCOE"
        Me.cCOE.Size = New System.Drawing.Size(50, 22)
        Me.cCOE.TabIndex = 5
        '
        'lcCOE
        '
        Me.lcCOE.Location = New System.Drawing.Point(23, 181)
        Me.lcCOE.Name = "lcCOE"
        Me.lcCOE.Size = New System.Drawing.Size(155, 19)
        Me.lcCOE.TabIndex = 105
        Me.lcCOE.Text = "Coefficient"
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
        Me.cMTE.Location = New System.Drawing.Point(184, 210)
        Me.cMTE.Name = "cMTE"
        Me.cMTE.Size = New System.Drawing.Size(316, 22)
        Me.cMTE.TabIndex = 6
        '
        'lcMTE
        '
        Me.lcMTE.Location = New System.Drawing.Point(23, 213)
        Me.lcMTE.Name = "lcMTE"
        Me.lcMTE.Size = New System.Drawing.Size(155, 19)
        Me.lcMTE.TabIndex = 106
        Me.lcMTE.Text = "Montant"
        '
        'cAUT
        '
        Me.cAUT.agAutoriserFrancs = True
        Me.cAUT.agAvecCalculatrice = True
        Me.cAUT.agCanBeZero = True
        Me.cAUT.agDevise = Valreren.Kernel.OutilsCompta.eDevise.Euros
        Me.cAUT.agFormatValeur = "0.00"
        Me.cAUT.agMaxValue = 999999.99R
        Me.cAUT.agMinValue = -999999.99R
        Me.cAUT.agXlibelle = 110
        Me.cAUT.agXLibelleConversion = 178
        Me.ErrorProvider1.SetIconAlignment(Me.cAUT, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cAUT, 5)
        Me.cAUT.Location = New System.Drawing.Point(184, 242)
        Me.cAUT.Name = "cAUT"
        Me.cAUT.Size = New System.Drawing.Size(316, 22)
        Me.cAUT.TabIndex = 7
        '
        'lcAUT
        '
        Me.lcAUT.Location = New System.Drawing.Point(23, 245)
        Me.lcAUT.Name = "lcAUT"
        Me.lcAUT.Size = New System.Drawing.Size(155, 19)
        Me.lcAUT.TabIndex = 107
        Me.lcAUT.Text = "Dont autre"
        '
        'cCPT
        '
        Me.cCPT.agAvecLibelle = True
        Me.cCPT.agLargeurSaisie = 68
        Me.cCPT.agMode = Valreren.Skin1.ctrlListe.eMode.CompteNomenclature
        Me.cCPT.agObligatoire = True
        Me.cCPT.agRepositionnementListe = True
        Me.cCPT.agSelection = "TYP = 'REC' or TYP = 'TIE'"
        Me.cCPT.agXlibelle = 110
        Me.ErrorProvider1.SetIconAlignment(Me.cCPT, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cCPT, 5)
        Me.cCPT.Location = New System.Drawing.Point(184, 274)
        Me.cCPT.Name = "cCPT"
        Me.cCPT.Size = New System.Drawing.Size(373, 21)
        Me.cCPT.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.cCPT, "Compte de nomenclature : Liste : bouton droit de la souris, Ctrl-Entrée ou clic sur l'icône liste")
        '
        'lcCPT
        '
        Me.lcCPT.Location = New System.Drawing.Point(23, 277)
        Me.lcCPT.Name = "lcCPT"
        Me.lcCPT.Size = New System.Drawing.Size(155, 19)
        Me.lcCPT.TabIndex = 108
        Me.lcCPT.Text = "Compte"
        '
        'cCTP
        '
        Me.cCTP.agValeursAutorisees = "012345679"
        Me.cCTP.agXlibelle = 80
        Me.ErrorProvider1.SetIconAlignment(Me.cCTP, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cCTP, 5)
        Me.cCTP.Location = New System.Drawing.Point(184, 306)
        Me.cCTP.Name = "cCTP"
        Me.cCTP.Size = New System.Drawing.Size(349, 22)
        Me.cCTP.TabIndex = 9
        '
        'lcCTP
        '
        Me.lcCTP.Location = New System.Drawing.Point(23, 309)
        Me.lcCTP.Name = "lcCTP"
        Me.lcCTP.Size = New System.Drawing.Size(155, 19)
        Me.lcCTP.TabIndex = 109
        Me.lcCTP.Text = "Compte de trésorerie"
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
        Me.cBQE.Location = New System.Drawing.Point(184, 338)
        Me.cBQE.Name = "cBQE"
        Me.cBQE.Size = New System.Drawing.Size(373, 21)
        Me.cBQE.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.cBQE, "Banque émettrice du chèque : Liste : bouton droit de la souris, Ctrl-Entrée ou clic sur l'icône liste")
        '
        'lcBQE
        '
        Me.lcBQE.Location = New System.Drawing.Point(23, 341)
        Me.lcBQE.Name = "lcBQE"
        Me.lcBQE.Size = New System.Drawing.Size(155, 19)
        Me.lcBQE.TabIndex = 110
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
        Me.pnlSaisie.Controls.Add(Me.cTIE)
        Me.pnlSaisie.Controls.Add(Me.lcTIE)
        Me.pnlSaisie.Controls.Add(Me.cACT)
        Me.pnlSaisie.Controls.Add(Me.lcACT)
        Me.pnlSaisie.Controls.Add(Me.cCOE)
        Me.pnlSaisie.Controls.Add(Me.lcCOE)
        Me.pnlSaisie.Controls.Add(Me.cMTE)
        Me.pnlSaisie.Controls.Add(Me.lcMTE)
        Me.pnlSaisie.Controls.Add(Me.cAUT)
        Me.pnlSaisie.Controls.Add(Me.lcAUT)
        Me.pnlSaisie.Controls.Add(Me.cCPT)
        Me.pnlSaisie.Controls.Add(Me.lcCPT)
        Me.pnlSaisie.Controls.Add(Me.cCTP)
        Me.pnlSaisie.Controls.Add(Me.lcCTP)
        Me.pnlSaisie.Controls.Add(Me.cBQE)
        Me.pnlSaisie.Controls.Add(Me.lcBQE)
        Me.pnlSaisie.Location = New System.Drawing.Point(12, 38)
        Me.pnlSaisie.Name = "pnlSaisie"
        Me.pnlSaisie.Size = New System.Drawing.Size(595, 376)
        Me.pnlSaisie.TabIndex = 0
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'CtrlEnregistrerAnnuler1
        '
        Me.CtrlEnregistrerAnnuler1.Location = New System.Drawing.Point(354, 420)
        Me.CtrlEnregistrerAnnuler1.Name = "CtrlEnregistrerAnnuler1"
        Me.CtrlEnregistrerAnnuler1.Size = New System.Drawing.Size(191, 44)
        Me.CtrlEnregistrerAnnuler1.TabIndex = 1
        '
        'CtrlExit1
        '
        Me.CtrlExit1.Location = New System.Drawing.Point(551, 420)
        Me.CtrlExit1.Name = "CtrlExit1"
        Me.CtrlExit1.Size = New System.Drawing.Size(56, 44)
        Me.CtrlExit1.TabIndex = 2
        '
        'frmSaisieActes
        '
        Me.ClientSize = New System.Drawing.Size(620, 472)
        Me.Controls.Add(Me.CtrlExit1)
        Me.Controls.Add(Me.CtrlEnregistrerAnnuler1)
        Me.Controls.Add(Me.pnlSaisie)
        Me.HelpProvider1.SetHelpKeyword(Me, "Saisie des actes médicaux")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.KeyPreview = True
        Me.Name = "frmSaisieActes"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Saisie des actes médicaux"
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
    Friend WithEvents cTIE As Valreren.Skin1.ctrlListe
    Friend WithEvents lcTIE As System.Windows.Forms.Label
    Friend WithEvents cACT As Valreren.Skin1.ctrlListe
    Friend WithEvents lcACT As System.Windows.Forms.Label
    Friend WithEvents cCOE As Valreren.Skin1.ctrlSaisie
    Friend WithEvents lcCOE As System.Windows.Forms.Label
    Friend WithEvents cMTE As Valreren.Skin1.ctrlMontant
    Friend WithEvents lcMTE As System.Windows.Forms.Label
    Friend WithEvents cAUT As Valreren.Skin1.ctrlMontant
    Friend WithEvents lcAUT As System.Windows.Forms.Label
    Friend WithEvents cCPT As Valreren.Skin1.ctrlListe
    Friend WithEvents lcCPT As System.Windows.Forms.Label
    Friend WithEvents cCTP As Valreren.Skin1.ctrlCpteTres
    Friend WithEvents lcCTP As System.Windows.Forms.Label
    Friend WithEvents cBQE As Valreren.Skin1.ctrlListe
    Friend WithEvents lcBQE As System.Windows.Forms.Label
    Friend WithEvents CtrlEnregistrerAnnuler1 As Valreren.Skin1.ctrlEnregistrerAnnuler
    Friend WithEvents CtrlExit1 As Valreren.Skin1.ctrlExit
End Class
