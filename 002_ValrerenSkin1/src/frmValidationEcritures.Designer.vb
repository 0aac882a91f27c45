<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmValidationEcritures
    Inherits modTooltipAide

    'Form_remplace la méthode Dispose pour nettoyer la liste des composants.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmValidationEcritures))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ctrlQuitter = New Valreren.Skin1.ctrlBoutonEncadre()
        Me.ctrlContinuer = New Valreren.Skin1.ctrlBoutonEncadre()
        Me.cREC = New Valreren.Skin1.ctrlDate()
        Me.cDEP = New Valreren.Skin1.ctrlDate()
        Me.cbREC = New Valreren.Skin1.myCheckBox()
        Me.cbDEP = New Valreren.Skin1.myCheckBox()
        Me.cCB = New Valreren.Skin1.ctrlDate()
        Me.cCHEQ = New Valreren.Skin1.ctrlDate()
        Me.cbCB = New Valreren.Skin1.myCheckBox()
        Me.cbCHEQ = New Valreren.Skin1.myCheckBox()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.pnl1 = New Valreren.Skin1.myPanel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.MyPanel1 = New Valreren.Skin1.myPanel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.pnl1.SuspendLayout()
        Me.MyPanel1.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ctrlQuitter
        '
        Me.ctrlQuitter.agTextColor = System.Drawing.SystemColors.ControlText
        Me.ctrlQuitter.agTexte = "&Quitter (Echap)"
        Me.ctrlQuitter.agTooltipText = ""
        Me.HelpProvider1.SetHelpKeyword(Me.ctrlQuitter, "")
        Me.ctrlQuitter.Location = New System.Drawing.Point(481, 283)
        Me.ctrlQuitter.Name = "ctrlQuitter"
        Me.HelpProvider1.SetShowHelp(Me.ctrlQuitter, True)
        Me.ctrlQuitter.Size = New System.Drawing.Size(126, 45)
        Me.ctrlQuitter.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.ctrlQuitter, "Interrompt le traitement et revient à l'écran précédent")
        '
        'ctrlContinuer
        '
        Me.ctrlContinuer.agTextColor = System.Drawing.SystemColors.ControlText
        Me.ctrlContinuer.agTexte = "&Continuer"
        Me.ctrlContinuer.agTooltipText = "Lance le traitement de remise en banque"
        Me.ctrlContinuer.Location = New System.Drawing.Point(382, 283)
        Me.ctrlContinuer.Name = "ctrlContinuer"
        Me.ctrlContinuer.Size = New System.Drawing.Size(93, 45)
        Me.ctrlContinuer.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.ctrlContinuer, "Cliquez ici pour commencer la validation des écritures")
        '
        'cREC
        '
        Me.cREC.agDateValue = resources.GetObject("cREC.agDateValue")
        Me.cREC.agLibelle = ""
        Me.cREC.agMode = Valreren.Skin1.ctrlDate.eMode.ModeExerciceEnCoursAnneeEnCours
        Me.cREC.agModeLibelle = Valreren.Skin1.ctrlDate.eModeLibelle.JourSemaine
        Me.cREC.agObligatoire = False
        Me.cREC.agTextValue = ""
        Me.cREC.agXlibelle = 103
        Me.cREC.Enabled = False
        Me.ErrorProvider1.SetError(Me.cREC, "x")
        Me.ErrorProvider1.SetIconAlignment(Me.cREC, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cREC, 5)
        Me.cREC.Location = New System.Drawing.Point(283, 43)
        Me.cREC.Name = "cREC"
        Me.cREC.Size = New System.Drawing.Size(195, 22)
        Me.cREC.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.cREC, "Entrez ici la date limite de validation des recettes hors chèques et cartes banca" & _
        "ires")
        '
        'cDEP
        '
        Me.cDEP.agDateValue = resources.GetObject("cDEP.agDateValue")
        Me.cDEP.agLibelle = ""
        Me.cDEP.agMode = Valreren.Skin1.ctrlDate.eMode.ModeExerciceEnCoursAnneeEnCours
        Me.cDEP.agModeLibelle = Valreren.Skin1.ctrlDate.eModeLibelle.JourSemaine
        Me.cDEP.agObligatoire = False
        Me.cDEP.agTextValue = ""
        Me.cDEP.agXlibelle = 103
        Me.cDEP.Enabled = False
        Me.ErrorProvider1.SetError(Me.cDEP, "x")
        Me.ErrorProvider1.SetIconAlignment(Me.cDEP, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cDEP, 5)
        Me.cDEP.Location = New System.Drawing.Point(283, 11)
        Me.cDEP.Name = "cDEP"
        Me.cDEP.Size = New System.Drawing.Size(195, 22)
        Me.cDEP.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.cDEP, "Entrez ici la date de validation des dépenses")
        '
        'cbREC
        '
        Me.cbREC.AutoSize = True
        Me.cbREC.Location = New System.Drawing.Point(25, 48)
        Me.cbREC.Name = "cbREC"
        Me.cbREC.Size = New System.Drawing.Size(233, 17)
        Me.cbREC.TabIndex = 2
        Me.cbREC.Text = "RECETTES (hors chèques et C.B.) jusqu'au"
        Me.ToolTip1.SetToolTip(Me.cbREC, "Cochez cette case pour valider les recettes hors chèques et cartes bancaires (tou" & _
        "s comptes de trésorerie excepté 6 et 7)")
        Me.cbREC.UseVisualStyleBackColor = True
        '
        'cbDEP
        '
        Me.cbDEP.AutoSize = True
        Me.cbDEP.Location = New System.Drawing.Point(25, 16)
        Me.cbDEP.Name = "cbDEP"
        Me.cbDEP.Size = New System.Drawing.Size(126, 17)
        Me.cbDEP.TabIndex = 0
        Me.cbDEP.Text = "DEPENSES jusqu'au"
        Me.ToolTip1.SetToolTip(Me.cbDEP, "Cochez cette case pour valider les dépenses")
        Me.cbDEP.UseVisualStyleBackColor = True
        '
        'cCB
        '
        Me.cCB.agDateValue = resources.GetObject("cCB.agDateValue")
        Me.cCB.agLibelle = ""
        Me.cCB.agMode = Valreren.Skin1.ctrlDate.eMode.ModeExerciceEnCoursAnneeEnCours
        Me.cCB.agModeLibelle = Valreren.Skin1.ctrlDate.eModeLibelle.JourSemaine
        Me.cCB.agObligatoire = False
        Me.cCB.agTextValue = ""
        Me.cCB.agXlibelle = 103
        Me.cCB.Enabled = False
        Me.ErrorProvider1.SetError(Me.cCB, "x")
        Me.ErrorProvider1.SetIconAlignment(Me.cCB, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cCB, 5)
        Me.cCB.Location = New System.Drawing.Point(283, 98)
        Me.cCB.Name = "cCB"
        Me.cCB.Size = New System.Drawing.Size(195, 22)
        Me.cCB.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.cCB, "Entrez ici la date limite de validation des recettes en cartes bancaires")
        '
        'cCHEQ
        '
        Me.cCHEQ.agDateValue = resources.GetObject("cCHEQ.agDateValue")
        Me.cCHEQ.agLibelle = ""
        Me.cCHEQ.agMode = Valreren.Skin1.ctrlDate.eMode.ModeExerciceEnCoursAnneeEnCours
        Me.cCHEQ.agModeLibelle = Valreren.Skin1.ctrlDate.eModeLibelle.JourSemaine
        Me.cCHEQ.agObligatoire = False
        Me.cCHEQ.agTextValue = ""
        Me.cCHEQ.agXlibelle = 103
        Me.cCHEQ.Enabled = False
        Me.ErrorProvider1.SetError(Me.cCHEQ, "x")
        Me.ErrorProvider1.SetIconAlignment(Me.cCHEQ, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cCHEQ, 5)
        Me.cCHEQ.Location = New System.Drawing.Point(283, 66)
        Me.cCHEQ.Name = "cCHEQ"
        Me.cCHEQ.Size = New System.Drawing.Size(195, 22)
        Me.cCHEQ.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.cCHEQ, "Entrez ici la date limite de validation des recettes en chèques")
        '
        'cbCB
        '
        Me.cbCB.AutoSize = True
        Me.cbCB.Location = New System.Drawing.Point(25, 103)
        Me.cbCB.Name = "cbCB"
        Me.cbCB.Size = New System.Drawing.Size(163, 17)
        Me.cbCB.TabIndex = 2
        Me.cbCB.Text = "RECETTES en C.B. jusqu'au"
        Me.ToolTip1.SetToolTip(Me.cbCB, "Cochez cette case pour valider les recettes en cartes bancaires (compte de trésor" & _
        "erie 7)")
        Me.cbCB.UseVisualStyleBackColor = True
        '
        'cbCHEQ
        '
        Me.cbCHEQ.AutoSize = True
        Me.cbCHEQ.Location = New System.Drawing.Point(25, 71)
        Me.cbCHEQ.Name = "cbCHEQ"
        Me.cbCHEQ.Size = New System.Drawing.Size(184, 17)
        Me.cbCHEQ.TabIndex = 0
        Me.cbCHEQ.Text = "RECETTES en chèques jusqu'au"
        Me.ToolTip1.SetToolTip(Me.cbCHEQ, "Cochez cette case pour valider les recettes en chèques (compte de trésorerie 6)")
        Me.cbCHEQ.UseVisualStyleBackColor = True
        '
        'pnl1
        '
        Me.pnl1.agBorderStyle3D = System.Windows.Forms.Border3DStyle.RaisedOuter
        Me.pnl1.agRoundCornerRadius = 0
        Me.pnl1.Controls.Add(Me.Label2)
        Me.pnl1.Controls.Add(Me.Label1)
        Me.pnl1.Controls.Add(Me.cREC)
        Me.pnl1.Controls.Add(Me.cDEP)
        Me.pnl1.Controls.Add(Me.cbREC)
        Me.pnl1.Controls.Add(Me.cbDEP)
        Me.pnl1.Location = New System.Drawing.Point(12, 38)
        Me.pnl1.Name = "pnl1"
        Me.pnl1.Size = New System.Drawing.Size(595, 82)
        Me.pnl1.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(537, 49)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "(Inclus)"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(538, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "(Inclus)"
        '
        'MyPanel1
        '
        Me.MyPanel1.agBorderStyle3D = System.Windows.Forms.Border3DStyle.RaisedOuter
        Me.MyPanel1.agRoundCornerRadius = 0
        Me.MyPanel1.Controls.Add(Me.Label5)
        Me.MyPanel1.Controls.Add(Me.Label3)
        Me.MyPanel1.Controls.Add(Me.Label4)
        Me.MyPanel1.Controls.Add(Me.cCB)
        Me.MyPanel1.Controls.Add(Me.cCHEQ)
        Me.MyPanel1.Controls.Add(Me.cbCB)
        Me.MyPanel1.Controls.Add(Me.cbCHEQ)
        Me.MyPanel1.Location = New System.Drawing.Point(12, 137)
        Me.MyPanel1.Name = "MyPanel1"
        Me.MyPanel1.Size = New System.Drawing.Size(595, 140)
        Me.MyPanel1.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(25, 13)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(453, 41)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = resources.GetString("Label5.Text")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(538, 104)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "(Inclus)"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(538, 72)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "(Inclus)"
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'frmValidationEcritures
        '
        Me.ClientSize = New System.Drawing.Size(619, 337)
        Me.Controls.Add(Me.MyPanel1)
        Me.Controls.Add(Me.ctrlContinuer)
        Me.Controls.Add(Me.pnl1)
        Me.Controls.Add(Me.ctrlQuitter)
        Me.HelpProvider1.SetHelpKeyword(Me, "Validation du brouillard")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.KeyPreview = True
        Me.Name = "frmValidationEcritures"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Remise en banque des écritures sélectionnées"
        Me.Controls.SetChildIndex(Me.ctrlQuitter, 0)
        Me.Controls.SetChildIndex(Me.pnl1, 0)
        Me.Controls.SetChildIndex(Me.ctrlContinuer, 0)
        Me.Controls.SetChildIndex(Me.MyPanel1, 0)
        Me.pnl1.ResumeLayout(False)
        Me.pnl1.PerformLayout()
        Me.MyPanel1.ResumeLayout(False)
        Me.MyPanel1.PerformLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents ctrlQuitter As Valreren.Skin1.ctrlBoutonEncadre
    Friend WithEvents ctrlContinuer As Valreren.Skin1.ctrlBoutonEncadre
    Friend WithEvents pnl1 As Valreren.Skin1.myPanel
    Friend WithEvents cbREC As Valreren.Skin1.myCheckBox
    Friend WithEvents cbDEP As Valreren.Skin1.myCheckBox
    Friend WithEvents cREC As Valreren.Skin1.ctrlDate
    Friend WithEvents cDEP As Valreren.Skin1.ctrlDate
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents MyPanel1 As Valreren.Skin1.myPanel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cCB As Valreren.Skin1.ctrlDate
    Friend WithEvents cCHEQ As Valreren.Skin1.ctrlDate
    Friend WithEvents cbCB As Valreren.Skin1.myCheckBox
    Friend WithEvents cbCHEQ As Valreren.Skin1.myCheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
End Class
