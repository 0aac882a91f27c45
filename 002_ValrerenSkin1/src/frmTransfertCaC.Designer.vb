<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTransfertCaC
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
        Me.cDEP = New Valreren.Skin1.ctrlListe()
        Me.lcDEP = New System.Windows.Forms.Label()
        Me.cARR = New Valreren.Skin1.ctrlListe()
        Me.lcARR = New System.Windows.Forms.Label()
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
        Me.cMTE.agMinValue = 0.01R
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
        'cDEP
        '
        Me.cDEP.agAvecLibelle = True
        Me.cDEP.agLargeurSaisie = 68
        Me.cDEP.agMode = Valreren.Skin1.ctrlListe.eMode.CompteNomenclature
        Me.cDEP.agObligatoire = True
        Me.cDEP.agRepositionnementListe = True
        Me.cDEP.agSelection = ""
        Me.cDEP.agXlibelle = 110
        Me.ErrorProvider1.SetIconAlignment(Me.cDEP, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cDEP, 5)
        Me.cDEP.Location = New System.Drawing.Point(184, 146)
        Me.cDEP.Name = "cDEP"
        Me.cDEP.Size = New System.Drawing.Size(373, 21)
        Me.cDEP.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.cDEP, "Compte d'où le montant est retiré : Liste : bouton droit de la souris, Ctrl-Entrée ou clic sur l'icône liste")
        '
        'lcDEP
        '
        Me.lcDEP.Location = New System.Drawing.Point(23, 149)
        Me.lcDEP.Name = "lcDEP"
        Me.lcDEP.Size = New System.Drawing.Size(155, 19)
        Me.lcDEP.TabIndex = 104
        Me.lcDEP.Text = "Compte de départ"
        '
        'cARR
        '
        Me.cARR.agAvecLibelle = True
        Me.cARR.agLargeurSaisie = 68
        Me.cARR.agMode = Valreren.Skin1.ctrlListe.eMode.CompteNomenclature
        Me.cARR.agObligatoire = True
        Me.cARR.agRepositionnementListe = True
        Me.cARR.agSelection = ""
        Me.cARR.agXlibelle = 110
        Me.ErrorProvider1.SetIconAlignment(Me.cARR, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cARR, 5)
        Me.cARR.Location = New System.Drawing.Point(184, 178)
        Me.cARR.Name = "cARR"
        Me.cARR.Size = New System.Drawing.Size(373, 21)
        Me.cARR.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.cARR, "Compte où le montant est porté : Liste : bouton droit de la souris, Ctrl-Entrée ou clic sur l'icône liste")
        '
        'lcARR
        '
        Me.lcARR.Location = New System.Drawing.Point(23, 181)
        Me.lcARR.Name = "lcARR"
        Me.lcARR.Size = New System.Drawing.Size(155, 19)
        Me.lcARR.TabIndex = 105
        Me.lcARR.Text = "Compte d'arrivée"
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
        Me.pnlSaisie.Controls.Add(Me.cDEP)
        Me.pnlSaisie.Controls.Add(Me.lcDEP)
        Me.pnlSaisie.Controls.Add(Me.cARR)
        Me.pnlSaisie.Controls.Add(Me.lcARR)
        Me.pnlSaisie.Location = New System.Drawing.Point(12, 38)
        Me.pnlSaisie.Name = "pnlSaisie"
        Me.pnlSaisie.Size = New System.Drawing.Size(595, 216)
        Me.pnlSaisie.TabIndex = 0
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'CtrlEnregistrerAnnuler1
        '
        Me.CtrlEnregistrerAnnuler1.Location = New System.Drawing.Point(354, 260)
        Me.CtrlEnregistrerAnnuler1.Name = "CtrlEnregistrerAnnuler1"
        Me.CtrlEnregistrerAnnuler1.Size = New System.Drawing.Size(191, 44)
        Me.CtrlEnregistrerAnnuler1.TabIndex = 1
        '
        'CtrlExit1
        '
        Me.CtrlExit1.Location = New System.Drawing.Point(551, 260)
        Me.CtrlExit1.Name = "CtrlExit1"
        Me.CtrlExit1.Size = New System.Drawing.Size(56, 44)
        Me.CtrlExit1.TabIndex = 2
        '
        'frmTransfertCaC
        '
        Me.ClientSize = New System.Drawing.Size(620, 312)
        Me.Controls.Add(Me.CtrlExit1)
        Me.Controls.Add(Me.CtrlEnregistrerAnnuler1)
        Me.Controls.Add(Me.pnlSaisie)
        Me.HelpProvider1.SetHelpKeyword(Me, "Transferts de compte à compte")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.KeyPreview = True
        Me.Name = "frmTransfertCaC"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Transferts de compte à compte"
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
    Friend WithEvents cDEP As Valreren.Skin1.ctrlListe
    Friend WithEvents lcDEP As System.Windows.Forms.Label
    Friend WithEvents cARR As Valreren.Skin1.ctrlListe
    Friend WithEvents lcARR As System.Windows.Forms.Label
    Friend WithEvents CtrlEnregistrerAnnuler1 As Valreren.Skin1.ctrlEnregistrerAnnuler
    Friend WithEvents CtrlExit1 As Valreren.Skin1.ctrlExit
End Class
