<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCompteTresorerie
    Inherits modTooltipAide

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCompteTresorerie))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ctrlLIB = New Valreren.Skin1.ctrlSaisie()
        Me.ctrlMONTANT = New Valreren.Skin1.ctrlMontant()
        Me.ctrlTEXTE = New Valreren.Skin1.ctrlSaisie()
        Me.ctrlCODE = New Valreren.Skin1.ctrlCpteTres()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.CtrlExit1 = New Valreren.Skin1.ctrlExit()
        Me.CtrlFirstPreviousNextLast1 = New Valreren.Skin1.ctrlFirstPreviousNextLast()
        Me.ctrlDeuxBoutons1 = New Valreren.Skin1.ctrlDeuxBoutons()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.lblCode = New System.Windows.Forms.Label()
        Me.lblLib = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pnlTable = New Valreren.Skin1.myPanel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblINFO1 = New System.Windows.Forms.Label()
        Me.lblINFO2 = New System.Windows.Forms.Label()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTable.SuspendLayout()
        Me.SuspendLayout()
        '
        'ctrlLIB
        '
        Me.ctrlLIB.agAutoriserAlpha = True
        Me.ctrlLIB.agAutoriserAutres = True
        Me.ctrlLIB.agAutoriserBlanc = True
        Me.ctrlLIB.agAutoriserMoins = True
        Me.ctrlLIB.agAutoriserNum = True
        Me.ctrlLIB.agAutoriserVirgule = True
        Me.ctrlLIB.agCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ctrlLIB.agMaxChar = 36
        Me.ctrlLIB.agMultiline = False
        Me.ctrlLIB.agObligatoire = True
        Me.ctrlLIB.agTaillePolice = 8.25!
        Me.ctrlLIB.agTrimSaisie = True
        Me.ctrlLIB.agValue = ""
        Me.ctrlLIB.Enabled = False
        Me.ErrorProvider1.SetError(Me.ctrlLIB, "Erreur")
        Me.ErrorProvider1.SetIconAlignment(Me.ctrlLIB, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.ctrlLIB, 5)
        Me.ctrlLIB.Location = New System.Drawing.Point(184, 58)
        Me.ctrlLIB.Name = "ctrlLIB"
        Me.ctrlLIB.Size = New System.Drawing.Size(348, 22)
        Me.ctrlLIB.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.ctrlLIB, "Tapez ici le libellé du compte de trésorerie")
        '
        'ctrlMONTANT
        '
        Me.ctrlMONTANT.agAutoriserFrancs = False
        Me.ctrlMONTANT.agCanBeZero = True
        Me.ctrlMONTANT.agDevise = Valreren.Kernel.OutilsCompta.eDevise.Euros
        Me.ctrlMONTANT.agFormatValeur = "0.00"
        Me.ctrlMONTANT.agMaxValue = 9999999.99R
        Me.ctrlMONTANT.agMinValue = -999999.99R
        Me.ctrlMONTANT.agValue = CType(0, Double)
        Me.ctrlMONTANT.agXlibelle = 107
        Me.ctrlMONTANT.agXLibelleConversion = 178
        Me.ctrlMONTANT.Enabled = False
        Me.ErrorProvider1.SetError(Me.ctrlMONTANT, "x")
        Me.ErrorProvider1.SetIconAlignment(Me.ctrlMONTANT, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.ctrlMONTANT, 5)
        Me.ctrlMONTANT.Location = New System.Drawing.Point(184, 136)
        Me.ctrlMONTANT.Name = "ctrlMONTANT"
        Me.ctrlMONTANT.Size = New System.Drawing.Size(348, 22)
        Me.ctrlMONTANT.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.ctrlMONTANT, "Entrez ici solde du compte en début d'exercice comptable")
        '
        'ctrlTEXTE
        '
        Me.ctrlTEXTE.agAutoriserAlpha = False
        Me.ctrlTEXTE.agAutoriserAutres = False
        Me.ctrlTEXTE.agAutoriserBlanc = False
        Me.ctrlTEXTE.agAutoriserMoins = False
        Me.ctrlTEXTE.agAutoriserNum = True
        Me.ctrlTEXTE.agAutoriserVirgule = False
        Me.ctrlTEXTE.agCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ctrlTEXTE.agMaxChar = 6
        Me.ctrlTEXTE.agMultiline = False
        Me.ctrlTEXTE.agObligatoire = False
        Me.ctrlTEXTE.agTaillePolice = 8.25!
        Me.ctrlTEXTE.agTrimSaisie = True
        Me.ctrlTEXTE.agValue = ""
        Me.ctrlTEXTE.Enabled = False
        Me.ErrorProvider1.SetError(Me.ctrlTEXTE, "x")
        Me.HelpProvider1.SetHelpKeyword(Me.ctrlTEXTE, "Nomenclature comptable")
        Me.HelpProvider1.SetHelpNavigator(Me.ctrlTEXTE, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.ErrorProvider1.SetIconAlignment(Me.ctrlTEXTE, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.ctrlTEXTE, 5)
        Me.ctrlTEXTE.Location = New System.Drawing.Point(184, 97)
        Me.ctrlTEXTE.Name = "ctrlTEXTE"
        Me.HelpProvider1.SetShowHelp(Me.ctrlTEXTE, True)
        Me.ctrlTEXTE.Size = New System.Drawing.Size(81, 22)
        Me.ctrlTEXTE.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.ctrlTEXTE, "Tapez ici le numéro de compte de nomenclature correspondant au compte de trésorer" & _
        "ie")
        '
        'ctrlCODE
        '
        Me.ctrlCODE.agAutoriserLesDesactives = True
        Me.ctrlCODE.agLibelle = ""
        Me.ctrlCODE.agValeursAutorisees = "012345679"
        Me.ctrlCODE.agValue = ""
        Me.ctrlCODE.agXlibelle = 103
        Me.ErrorProvider1.SetError(Me.ctrlCODE, "x")
        Me.ErrorProvider1.SetIconAlignment(Me.ctrlCODE, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.ctrlCODE, 5)
        Me.ctrlCODE.Location = New System.Drawing.Point(184, 19)
        Me.ctrlCODE.Name = "ctrlCODE"
        Me.ctrlCODE.Size = New System.Drawing.Size(41, 22)
        Me.ctrlCODE.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.ctrlCODE, "Choisissez ici le compte de trésorerie")
        '
        'CtrlExit1
        '
        Me.CtrlExit1.Location = New System.Drawing.Point(550, 309)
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
        Me.CtrlFirstPreviousNextLast1.Location = New System.Drawing.Point(11, 309)
        Me.CtrlFirstPreviousNextLast1.Name = "CtrlFirstPreviousNextLast1"
        Me.CtrlFirstPreviousNextLast1.Size = New System.Drawing.Size(178, 47)
        Me.CtrlFirstPreviousNextLast1.TabIndex = 3
        '
        'ctrlDeuxBoutons1
        '
        Me.ctrlDeuxBoutons1.agBouton1Actif = True
        Me.ctrlDeuxBoutons1.agBouton2Actif = True
        Me.ctrlDeuxBoutons1.agDistanceBoutons = 6
        Me.ctrlDeuxBoutons1.agInverserTabulation = False
        Me.ctrlDeuxBoutons1.agLargeurBouton1 = 70
        Me.ctrlDeuxBoutons1.agLargeurBouton2 = 70
        Me.ctrlDeuxBoutons1.agTexteBouton1 = "&Enregistrer"
        Me.ctrlDeuxBoutons1.agTexteBouton2 = "&Annuler"
        Me.ctrlDeuxBoutons1.agTexteEncadrement = ""
        Me.ctrlDeuxBoutons1.agTooltipBouton1 = "Accepte la saisie et enregistre dans les fichiers"
        Me.ctrlDeuxBoutons1.agTooltipBouton2 = "Abandonne toute modification en cours et remet toutes les zones à blanc (équivalen" & _
    "t clavier : Echap)"
        Me.ctrlDeuxBoutons1.Location = New System.Drawing.Point(364, 309)
        Me.ctrlDeuxBoutons1.Name = "ctrlDeuxBoutons1"
        Me.ctrlDeuxBoutons1.Size = New System.Drawing.Size(161, 44)
        Me.ctrlDeuxBoutons1.TabIndex = 1
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'lblCode
        '
        Me.lblCode.Location = New System.Drawing.Point(23, 22)
        Me.lblCode.Name = "lblCode"
        Me.lblCode.Size = New System.Drawing.Size(155, 19)
        Me.lblCode.TabIndex = 0
        Me.lblCode.Text = "Compte de trésorerie"
        '
        'lblLib
        '
        Me.lblLib.Location = New System.Drawing.Point(23, 61)
        Me.lblLib.Name = "lblLib"
        Me.lblLib.Size = New System.Drawing.Size(155, 19)
        Me.lblLib.TabIndex = 1
        Me.lblLib.Text = "Désignation"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(23, 100)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(155, 19)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Compte de nomenclature"
        '
        'pnlTable
        '
        Me.pnlTable.agBorderStyle3D = System.Windows.Forms.Border3DStyle.RaisedOuter
        Me.pnlTable.agRoundCornerRadius = 0
        Me.pnlTable.Controls.Add(Me.ctrlMONTANT)
        Me.pnlTable.Controls.Add(Me.Label2)
        Me.pnlTable.Controls.Add(Me.ctrlTEXTE)
        Me.pnlTable.Controls.Add(Me.ctrlCODE)
        Me.pnlTable.Controls.Add(Me.Label1)
        Me.pnlTable.Controls.Add(Me.ctrlLIB)
        Me.pnlTable.Controls.Add(Me.lblLib)
        Me.pnlTable.Controls.Add(Me.lblCode)
        Me.pnlTable.Location = New System.Drawing.Point(12, 38)
        Me.pnlTable.Name = "pnlTable"
        Me.pnlTable.Size = New System.Drawing.Size(594, 183)
        Me.pnlTable.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(23, 139)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(155, 19)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Solde en début d'exercice"
        '
        'lblINFO1
        '
        Me.lblINFO1.Location = New System.Drawing.Point(90, 241)
        Me.lblINFO1.Name = "lblINFO1"
        Me.lblINFO1.Size = New System.Drawing.Size(439, 51)
        Me.lblINFO1.TabIndex = 1002
        Me.lblINFO1.Text = "ATTENTION : vous ne pouvez saisir ou modifier le solde que pendant l'exercice en c" & _
    "ours.    Il sera ensuite automatiquement recalculé et remis à jour par la machi" & _
    "ne à chaque clôture annuelle."
        Me.lblINFO1.Visible = False
        '
        'lblINFO2
        '
        Me.lblINFO2.Location = New System.Drawing.Point(79, 255)
        Me.lblINFO2.Name = "lblINFO2"
        Me.lblINFO2.Size = New System.Drawing.Size(450, 51)
        Me.lblINFO2.TabIndex = 1003
        Me.lblINFO2.Text = resources.GetString("lblINFO2.Text")
        Me.lblINFO2.Visible = False
        '
        'frmCompteTresorerie
        '
        Me.ClientSize = New System.Drawing.Size(619, 365)
        Me.Controls.Add(Me.lblINFO2)
        Me.Controls.Add(Me.pnlTable)
        Me.Controls.Add(Me.CtrlFirstPreviousNextLast1)
        Me.Controls.Add(Me.ctrlDeuxBoutons1)
        Me.Controls.Add(Me.CtrlExit1)
        Me.Controls.Add(Me.lblINFO1)
        Me.HelpProvider1.SetHelpKeyword(Me, "Comptes de trésorerie")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.KeyPreview = True
        Me.Name = "frmCompteTresorerie"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Mise à jour des comptes de trésorerie"
        Me.Controls.SetChildIndex(Me.lblINFO1, 0)
        Me.Controls.SetChildIndex(Me.CtrlExit1, 0)
        Me.Controls.SetChildIndex(Me.ctrlDeuxBoutons1, 0)
        Me.Controls.SetChildIndex(Me.CtrlFirstPreviousNextLast1, 0)
        Me.Controls.SetChildIndex(Me.pnlTable, 0)
        Me.Controls.SetChildIndex(Me.lblINFO2, 0)
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTable.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents CtrlExit1 As Valreren.Skin1.ctrlExit
    Friend WithEvents CtrlFirstPreviousNextLast1 As Valreren.Skin1.ctrlFirstPreviousNextLast
    Friend WithEvents ctrlDeuxBoutons1 As Valreren.Skin1.ctrlDeuxBoutons
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents pnlTable As Valreren.Skin1.myPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ctrlLIB As ctrlSaisie
    Friend WithEvents lblLib As System.Windows.Forms.Label
    Friend WithEvents lblCode As System.Windows.Forms.Label
    Friend WithEvents ctrlCODE As Valreren.Skin1.ctrlCpteTres
    Friend WithEvents ctrlTEXTE As Valreren.Skin1.ctrlSaisie
    Friend WithEvents ctrlMONTANT As ctrlMontant
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblINFO1 As System.Windows.Forms.Label
    Friend WithEvents lblINFO2 As System.Windows.Forms.Label
End Class
