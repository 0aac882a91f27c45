<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEcritureType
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
        Me.ctrlLIB = New Valreren.Skin1.ctrlListe()
        Me.ctrlPCT = New Valreren.Skin1.ctrlSaisie()
        Me.CtrlCTP = New Valreren.Skin1.ctrlCpteTres()
        Me.ctrlCPT = New Valreren.Skin1.ctrlListe()
        Me.ctrlBQE = New Valreren.Skin1.ctrlListe()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.CtrlExit1 = New Valreren.Skin1.ctrlExit()
        Me.CtrlFirstPreviousNextLast1 = New Valreren.Skin1.ctrlFirstPreviousNextLast()
        Me.CtrlTroisBoutons1 = New Valreren.Skin1.ctrlTroisBoutons()
        Me.pnlTable = New Valreren.Skin1.myPanel()
        Me.ctrlMTE = New Valreren.Skin1.ctrlMontant()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.l2PCT = New System.Windows.Forms.Label()
        Me.lPCT = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblLib = New System.Windows.Forms.Label()
        Me.lblCode = New System.Windows.Forms.Label()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.CtrlPreviewPrint1 = New Valreren.Skin1.ctrlPreviewPrint()
        Me.RaccourcisImpression = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.PrevisualiserToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Previsualiser2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImprimerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Imprimer2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.pnlTable.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RaccourcisImpression.SuspendLayout()
        Me.SuspendLayout()
        '
        'ctrlLIB
        '
        Me.ctrlLIB.agAutoriserGRAP = False
        Me.ctrlLIB.agAvecLibelle = False
        Me.ctrlLIB.agLargeurSaisie = 350
        Me.ctrlLIB.agLibelle = ""
        Me.ctrlLIB.agMode = Valreren.Skin1.ctrlListe.eMode.EcrituresTypesMAJ
        Me.ctrlLIB.agObligatoire = True
        Me.ctrlLIB.agPasDeBouton = False
        Me.ctrlLIB.agRepositionnementListe = True
        Me.ctrlLIB.agSelection = ""
        Me.ctrlLIB.agValue = ""
        Me.ctrlLIB.agXlibelle = 110
        Me.ErrorProvider1.SetError(Me.ctrlLIB, "Erreur")
        Me.ErrorProvider1.SetIconAlignment(Me.ctrlLIB, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.ctrlLIB, 5)
        Me.ctrlLIB.Location = New System.Drawing.Point(184, 22)
        Me.ctrlLIB.Name = "ctrlLIB"
        Me.ctrlLIB.Size = New System.Drawing.Size(373, 21)
        Me.ctrlLIB.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.ctrlLIB, "Libellé de l'écriture-type : bouton droit de la souris, Ctrl-Entrée ou clic sur l" &
        "'icône liste")
        '
        'ctrlPCT
        '
        Me.ctrlPCT.agAutoriserAlpha = False
        Me.ctrlPCT.agAutoriserAutres = False
        Me.ctrlPCT.agAutoriserBlanc = False
        Me.ctrlPCT.agAutoriserMoins = False
        Me.ctrlPCT.agAutoriserNum = True
        Me.ctrlPCT.agAutoriserVirgule = False
        Me.ctrlPCT.agCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ctrlPCT.agMaxChar = 3
        Me.ctrlPCT.agMultiline = False
        Me.ctrlPCT.agObligatoire = False
        Me.ctrlPCT.agTaillePolice = 8.25!
        Me.ctrlPCT.agTrimSaisie = True
        Me.ctrlPCT.agValue = ""
        Me.ctrlPCT.Enabled = False
        Me.ErrorProvider1.SetError(Me.ctrlPCT, "x")
        Me.ErrorProvider1.SetIconAlignment(Me.ctrlPCT, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.ctrlPCT, 5)
        Me.ctrlPCT.Location = New System.Drawing.Point(184, 190)
        Me.ctrlPCT.Name = "ctrlPCT"
        Me.ctrlPCT.Size = New System.Drawing.Size(29, 22)
        Me.ctrlPCT.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.ctrlPCT, "Tapez ici le pourcentage professionnel qui apparaîtra par défaut lors de la saisi" &
        "e des écritures")
        '
        'CtrlCTP
        '
        Me.CtrlCTP.agAutoriserLesDesactives = False
        Me.CtrlCTP.agLibelle = ""
        Me.CtrlCTP.agValeursAutorisees = " 012345679"
        Me.CtrlCTP.agValue = ""
        Me.CtrlCTP.agXlibelle = 80
        Me.CtrlCTP.Enabled = False
        Me.ErrorProvider1.SetError(Me.CtrlCTP, "x")
        Me.HelpProvider1.SetHelpKeyword(Me.CtrlCTP, "Modes de réglement")
        Me.HelpProvider1.SetHelpNavigator(Me.CtrlCTP, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.ErrorProvider1.SetIconAlignment(Me.CtrlCTP, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.CtrlCTP, 5)
        Me.CtrlCTP.Location = New System.Drawing.Point(184, 151)
        Me.CtrlCTP.Name = "CtrlCTP"
        Me.HelpProvider1.SetShowHelp(Me.CtrlCTP, True)
        Me.CtrlCTP.Size = New System.Drawing.Size(349, 22)
        Me.CtrlCTP.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.CtrlCTP, "Choisissez ici le compte de trésorerie qui apparaîtra par défaut lors de la saisi" &
        "e des écritures")
        '
        'ctrlCPT
        '
        Me.ctrlCPT.agAutoriserGRAP = False
        Me.ctrlCPT.agAvecLibelle = True
        Me.ctrlCPT.agLargeurSaisie = 68
        Me.ctrlCPT.agLibelle = ""
        Me.ctrlCPT.agMode = Valreren.Skin1.ctrlListe.eMode.CompteNomenclature
        Me.ctrlCPT.agObligatoire = False
        Me.ctrlCPT.agPasDeBouton = False
        Me.ctrlCPT.agRepositionnementListe = True
        Me.ctrlCPT.agSelection = ""
        Me.ctrlCPT.agValue = ""
        Me.ctrlCPT.agXlibelle = 110
        Me.ctrlCPT.Enabled = False
        Me.ErrorProvider1.SetError(Me.ctrlCPT, "x")
        Me.HelpProvider1.SetHelpKeyword(Me.ctrlCPT, "Nomenclature comptable")
        Me.HelpProvider1.SetHelpNavigator(Me.ctrlCPT, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.ErrorProvider1.SetIconAlignment(Me.ctrlCPT, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.ctrlCPT, 5)
        Me.ctrlCPT.Location = New System.Drawing.Point(184, 108)
        Me.ctrlCPT.Name = "ctrlCPT"
        Me.HelpProvider1.SetShowHelp(Me.ctrlCPT, True)
        Me.ctrlCPT.Size = New System.Drawing.Size(373, 21)
        Me.ctrlCPT.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.ctrlCPT, "Table des comptes : bouton droit de la souris, Ctrl-Entrée ou clic sur l'icône li" &
        "ste")
        '
        'ctrlBQE
        '
        Me.ctrlBQE.agAutoriserGRAP = False
        Me.ctrlBQE.agAvecLibelle = True
        Me.ctrlBQE.agLargeurSaisie = 68
        Me.ctrlBQE.agLibelle = ""
        Me.ctrlBQE.agMode = Valreren.Skin1.ctrlListe.eMode.Banque
        Me.ctrlBQE.agObligatoire = False
        Me.ctrlBQE.agPasDeBouton = False
        Me.ctrlBQE.agRepositionnementListe = True
        Me.ctrlBQE.agSelection = ""
        Me.ctrlBQE.agValue = ""
        Me.ctrlBQE.agXlibelle = 110
        Me.ErrorProvider1.SetError(Me.ctrlBQE, "x")
        Me.ErrorProvider1.SetIconAlignment(Me.ctrlBQE, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.ctrlBQE, 5)
        Me.ctrlBQE.Location = New System.Drawing.Point(184, 231)
        Me.ctrlBQE.Name = "ctrlBQE"
        Me.ctrlBQE.Size = New System.Drawing.Size(373, 21)
        Me.ctrlBQE.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.ctrlBQE, "Table des banques émettrices : bouton droit de la souris, Ctrl-Entrée ou clic sur" &
        " l'icône liste")
        '
        'CtrlExit1
        '
        Me.CtrlExit1.Location = New System.Drawing.Point(550, 319)
        Me.CtrlExit1.Name = "CtrlExit1"
        Me.CtrlExit1.Size = New System.Drawing.Size(56, 44)
        Me.CtrlExit1.TabIndex = 2
        '
        'CtrlFirstPreviousNextLast1
        '
        Me.CtrlFirstPreviousNextLast1.agFirstActive = True
        Me.CtrlFirstPreviousNextLast1.agLastActive = True
        Me.CtrlFirstPreviousNextLast1.agNextActive = True
        Me.CtrlFirstPreviousNextLast1.agPreviousActive = True
        Me.CtrlFirstPreviousNextLast1.Location = New System.Drawing.Point(123, 319)
        Me.CtrlFirstPreviousNextLast1.Name = "CtrlFirstPreviousNextLast1"
        Me.CtrlFirstPreviousNextLast1.Size = New System.Drawing.Size(178, 47)
        Me.CtrlFirstPreviousNextLast1.TabIndex = 4
        '
        'CtrlTroisBoutons1
        '
        Me.CtrlTroisBoutons1.agBouton1Actif = True
        Me.CtrlTroisBoutons1.agBouton2Actif = True
        Me.CtrlTroisBoutons1.agBouton3Actif = True
        Me.CtrlTroisBoutons1.agDistanceBoutons = 6
        Me.CtrlTroisBoutons1.agLargeurBouton1 = 70
        Me.CtrlTroisBoutons1.agLargeurBouton2 = 70
        Me.CtrlTroisBoutons1.agLargeurBouton3 = 70
        Me.CtrlTroisBoutons1.agTexteBouton1 = "&Enregistrer"
        Me.CtrlTroisBoutons1.agTexteBouton2 = "&Supprimer"
        Me.CtrlTroisBoutons1.agTexteBouton3 = "&Annuler"
        Me.CtrlTroisBoutons1.agTooltipBouton1 = "Accepte la saisie et enregistre dans les fichiers"
        Me.CtrlTroisBoutons1.agTooltipBouton2 = "Détruit définitivement l'enregistrement affiché actuellement"
        Me.CtrlTroisBoutons1.agTooltipBouton3 = "Abandonne toute modification en cours et remet toutes les zones à blanc (équivale" &
        "nt clavier : Echap)"
        Me.CtrlTroisBoutons1.Location = New System.Drawing.Point(307, 319)
        Me.CtrlTroisBoutons1.Name = "CtrlTroisBoutons1"
        Me.CtrlTroisBoutons1.Size = New System.Drawing.Size(237, 44)
        Me.CtrlTroisBoutons1.TabIndex = 1
        '
        'pnlTable
        '
        Me.pnlTable.agBorderStyle3D = System.Windows.Forms.Border3DStyle.RaisedOuter
        Me.pnlTable.agRoundCornerRadius = 0
        Me.pnlTable.Controls.Add(Me.ctrlBQE)
        Me.pnlTable.Controls.Add(Me.ctrlPCT)
        Me.pnlTable.Controls.Add(Me.ctrlMTE)
        Me.pnlTable.Controls.Add(Me.Label3)
        Me.pnlTable.Controls.Add(Me.l2PCT)
        Me.pnlTable.Controls.Add(Me.lPCT)
        Me.pnlTable.Controls.Add(Me.Label2)
        Me.pnlTable.Controls.Add(Me.CtrlCTP)
        Me.pnlTable.Controls.Add(Me.Label1)
        Me.pnlTable.Controls.Add(Me.ctrlCPT)
        Me.pnlTable.Controls.Add(Me.ctrlLIB)
        Me.pnlTable.Controls.Add(Me.lblLib)
        Me.pnlTable.Controls.Add(Me.lblCode)
        Me.pnlTable.Location = New System.Drawing.Point(12, 38)
        Me.pnlTable.Name = "pnlTable"
        Me.pnlTable.Size = New System.Drawing.Size(594, 275)
        Me.pnlTable.TabIndex = 0
        '
        'ctrlMTE
        '
        Me.ctrlMTE.agAutoriserFrancs = False
        Me.ctrlMTE.agAvecCalculatrice = True
        Me.ctrlMTE.agCanBeZero = True
        Me.ctrlMTE.agDevise = Valreren.Kernel.OutilsCompta.eDevise.Euros
        Me.ctrlMTE.agFormatValeur = "0.00"
        Me.ctrlMTE.agMaxValue = 999999.99R
        Me.ctrlMTE.agMinValue = -999999.99R
        Me.ctrlMTE.agValue = 0.0R
        Me.ctrlMTE.agXlibelle = 110
        Me.ctrlMTE.agXLibelleConversion = 178
        Me.ctrlMTE.Enabled = False
        Me.ErrorProvider1.SetError(Me.ctrlMTE, "x")
        Me.ErrorProvider1.SetIconAlignment(Me.ctrlMTE, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.ctrlMTE, 5)
        Me.ctrlMTE.Location = New System.Drawing.Point(184, 65)
        Me.ctrlMTE.Name = "ctrlMTE"
        Me.ctrlMTE.Size = New System.Drawing.Size(316, 22)
        Me.ctrlMTE.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.ErrorProvider1.SetIconPadding(Me.Label3, 5)
        Me.Label3.Location = New System.Drawing.Point(23, 231)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 13)
        Me.Label3.TabIndex = 31
        Me.Label3.Text = "Banque émettrice"
        '
        'l2PCT
        '
        Me.l2PCT.AutoSize = True
        Me.l2PCT.Location = New System.Drawing.Point(217, 194)
        Me.l2PCT.Name = "l2PCT"
        Me.l2PCT.Size = New System.Drawing.Size(15, 13)
        Me.l2PCT.TabIndex = 29
        Me.l2PCT.Text = "%"
        '
        'lPCT
        '
        Me.lPCT.AutoSize = True
        Me.lPCT.Location = New System.Drawing.Point(23, 190)
        Me.lPCT.Name = "lPCT"
        Me.lPCT.Size = New System.Drawing.Size(133, 13)
        Me.lPCT.TabIndex = 28
        Me.lPCT.Text = "Pourcentage professionnel"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(23, 151)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(155, 19)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Compte de trésorerie"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(23, 108)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(155, 19)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Compte de nomenclature"
        '
        'lblLib
        '
        Me.lblLib.Location = New System.Drawing.Point(23, 65)
        Me.lblLib.Name = "lblLib"
        Me.lblLib.Size = New System.Drawing.Size(155, 19)
        Me.lblLib.TabIndex = 1
        Me.lblLib.Text = "Montant"
        '
        'lblCode
        '
        Me.lblCode.Location = New System.Drawing.Point(23, 22)
        Me.lblCode.Name = "lblCode"
        Me.lblCode.Size = New System.Drawing.Size(155, 19)
        Me.lblCode.TabIndex = 0
        Me.lblCode.Text = "Libellé de l'écriture"
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'CtrlPreviewPrint1
        '
        Me.CtrlPreviewPrint1.agPreviewActif = True
        Me.CtrlPreviewPrint1.agPrintActif = True
        Me.CtrlPreviewPrint1.Location = New System.Drawing.Point(12, 319)
        Me.CtrlPreviewPrint1.Name = "CtrlPreviewPrint1"
        Me.CtrlPreviewPrint1.Size = New System.Drawing.Size(105, 46)
        Me.CtrlPreviewPrint1.TabIndex = 3
        '
        'RaccourcisImpression
        '
        Me.RaccourcisImpression.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrevisualiserToolStripMenuItem, Me.Previsualiser2ToolStripMenuItem, Me.ImprimerToolStripMenuItem, Me.Imprimer2ToolStripMenuItem})
        Me.RaccourcisImpression.Name = "RaccourcisImpression"
        Me.RaccourcisImpression.Size = New System.Drawing.Size(181, 92)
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
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'frmEcritureType
        '
        Me.ClientSize = New System.Drawing.Size(619, 373)
        Me.ContextMenuStrip = Me.RaccourcisImpression
        Me.Controls.Add(Me.CtrlPreviewPrint1)
        Me.Controls.Add(Me.pnlTable)
        Me.Controls.Add(Me.CtrlTroisBoutons1)
        Me.Controls.Add(Me.CtrlFirstPreviousNextLast1)
        Me.Controls.Add(Me.CtrlExit1)
        Me.HelpProvider1.SetHelpKeyword(Me, "Ecritures-type")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.KeyPreview = True
        Me.Name = "frmEcritureType"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Mise à jour des écritures-type"
        Me.Controls.SetChildIndex(Me.CtrlExit1, 0)
        Me.Controls.SetChildIndex(Me.CtrlFirstPreviousNextLast1, 0)
        Me.Controls.SetChildIndex(Me.CtrlTroisBoutons1, 0)
        Me.Controls.SetChildIndex(Me.pnlTable, 0)
        Me.Controls.SetChildIndex(Me.CtrlPreviewPrint1, 0)
        Me.pnlTable.ResumeLayout(False)
        Me.pnlTable.PerformLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RaccourcisImpression.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents CtrlExit1 As Valreren.Skin1.ctrlExit
    Friend WithEvents CtrlFirstPreviousNextLast1 As Valreren.Skin1.ctrlFirstPreviousNextLast
    Friend WithEvents CtrlTroisBoutons1 As Valreren.Skin1.ctrlTroisBoutons
    Friend WithEvents pnlTable As Valreren.Skin1.myPanel
    Friend WithEvents lblLib As System.Windows.Forms.Label
    Friend WithEvents lblCode As System.Windows.Forms.Label
    Friend WithEvents ctrlLIB As Valreren.Skin1.ctrlListe
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents CtrlPreviewPrint1 As Valreren.Skin1.ctrlPreviewPrint
    Friend WithEvents RaccourcisImpression As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents PrevisualiserToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Previsualiser2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImprimerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Imprimer2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ctrlCPT As Valreren.Skin1.ctrlListe
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CtrlCTP As Valreren.Skin1.ctrlCpteTres
    Friend WithEvents l2PCT As System.Windows.Forms.Label
    Friend WithEvents lPCT As System.Windows.Forms.Label
    Friend WithEvents ctrlMTE As Valreren.Skin1.ctrlMontant
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ctrlPCT As Valreren.Skin1.ctrlSaisie
    Friend WithEvents ctrlBQE As Valreren.Skin1.ctrlListe
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
