<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRemiseEnBanqueSuite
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRemiseEnBanqueSuite))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ctrlAnnuler = New Valreren.Skin1.ctrlBoutonEncadre()
        Me.cCTP = New Valreren.Skin1.ctrlCpteTres()
        Me.rbIZO = New Valreren.Skin1.myRadioButton()
        Me.rbIZN = New Valreren.Skin1.myRadioButton()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.ctrlPS = New Valreren.Skin1.ctrlDeuxBoutons()
        Me.pnl1 = New Valreren.Skin1.myPanel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblRemise1 = New System.Windows.Forms.Label()
        Me.pnl2 = New Valreren.Skin1.myPanel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.rbOCA = New Valreren.Skin1.myRadioButton()
        Me.rbOCC = New Valreren.Skin1.myRadioButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.rbSTO = New Valreren.Skin1.myRadioButton()
        Me.rbSTN = New Valreren.Skin1.myRadioButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblRemise3 = New System.Windows.Forms.Label()
        Me.pnl3 = New Valreren.Skin1.myPanel()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblRemise2 = New System.Windows.Forms.Label()
        Me.ctrlValider = New Valreren.Skin1.ctrlBoutonEncadre()
        Me.CtrlPreviewPrint1 = New Valreren.Skin1.ctrlPreviewPrint()
        Me.RaccourcisImpression = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.PrevisualiserToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Previsualiser2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImprimerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Imprimer2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.pnl1.SuspendLayout()
        Me.pnl2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pnl3.SuspendLayout()
        Me.RaccourcisImpression.SuspendLayout()
        Me.SuspendLayout()
        '
        'ctrlAnnuler
        '
        Me.ctrlAnnuler.agTextColor = System.Drawing.SystemColors.ControlText
        Me.ctrlAnnuler.agTexte = "&Annuler"
        Me.ctrlAnnuler.agTooltipText = ""
        Me.HelpProvider1.SetHelpKeyword(Me.ctrlAnnuler, "")
        Me.ctrlAnnuler.Location = New System.Drawing.Point(376, 220)
        Me.ctrlAnnuler.Name = "ctrlAnnuler"
        Me.HelpProvider1.SetShowHelp(Me.ctrlAnnuler, True)
        Me.ctrlAnnuler.Size = New System.Drawing.Size(89, 45)
        Me.ctrlAnnuler.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.ctrlAnnuler, "Interrompt le traitement et revient à l'écran précédent")
        '
        'cCTP
        '
        Me.cCTP.agAutoriserLesDesactives = False
        Me.cCTP.agLibelle = ""
        Me.cCTP.agValeursAutorisees = "1234"
        Me.cCTP.agValue = ""
        Me.cCTP.agXlibelle = 60
        Me.cCTP.Location = New System.Drawing.Point(165, 90)
        Me.cCTP.Name = "cCTP"
        Me.cCTP.Size = New System.Drawing.Size(269, 22)
        Me.cCTP.TabIndex = 0
        ToolTip1.SetToolTip(Me.cCTP, "Choisissez ici la banque destinataire")
        '
        'rbIZO
        '
        Me.rbIZO.AutoSize = True
        Me.rbIZO.Location = New System.Drawing.Point(312, -2)
        Me.rbIZO.Name = "rbIZO"
        Me.rbIZO.Size = New System.Drawing.Size(41, 17)
        Me.rbIZO.TabIndex = 1
        Me.rbIZO.TabStop = True
        Me.rbIZO.Text = "Oui"
        Me.ToolTip1.SetToolTip(Me.rbIZO, "Edite la référence des écritures")
        Me.rbIZO.UseVisualStyleBackColor = True
        '
        'rbIZN
        '
        Me.rbIZN.AutoSize = True
        Me.rbIZN.Location = New System.Drawing.Point(224, -2)
        Me.rbIZN.Name = "rbIZN"
        Me.rbIZN.Size = New System.Drawing.Size(45, 17)
        Me.rbIZN.TabIndex = 0
        Me.rbIZN.TabStop = True
        Me.rbIZN.Text = "Non"
        Me.ToolTip1.SetToolTip(Me.rbIZN, "N'édite pas la référence des écritures")
        Me.rbIZN.UseVisualStyleBackColor = True
        '
        'ctrlPS
        '
        Me.ctrlPS.agBouton1Actif = True
        Me.ctrlPS.agBouton2Actif = True
        Me.ctrlPS.agDistanceBoutons = 8
        Me.ctrlPS.agInverserTabulation = True
        Me.ctrlPS.agLargeurBouton1 = 83
        Me.ctrlPS.agLargeurBouton2 = 83
        Me.ctrlPS.agTexteBouton1 = "<< &Précédent"
        Me.ctrlPS.agTexteBouton2 = "&Suivant >>"
        Me.ctrlPS.agTexteEncadrement = ""
        Me.ctrlPS.agTooltipBouton1 = "Etape précédente dans le processus de remise en banque"
        Me.ctrlPS.agTooltipBouton2 = "Etape suivante dans le processus de remise en banque"
        Me.ctrlPS.Location = New System.Drawing.Point(14, 220)
        Me.ctrlPS.Name = "ctrlPS"
        Me.ctrlPS.Size = New System.Drawing.Size(191, 44)
        Me.ctrlPS.TabIndex = 3
        '
        'pnl1
        '
        Me.pnl1.agBorderStyle3D = System.Windows.Forms.Border3DStyle.RaisedOuter
        Me.pnl1.agRoundCornerRadius = 0
        Me.pnl1.Controls.Add(Me.Label4)
        Me.pnl1.Controls.Add(Me.cCTP)
        Me.pnl1.Controls.Add(Me.Label1)
        Me.pnl1.Controls.Add(Me.lblRemise1)
        Me.pnl1.Location = New System.Drawing.Point(12, 38)
        Me.pnl1.Name = "pnl1"
        Me.pnl1.Size = New System.Drawing.Size(453, 176)
        Me.pnl1.TabIndex = 0
        Me.pnl1.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(18, 93)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(128, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Code banque destinataire"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(15, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(250, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "1. CHOIX DE LA BANQUE DESTINATAIRE"
        '
        'lblRemise1
        '
        Me.lblRemise1.AutoSize = True
        Me.lblRemise1.Location = New System.Drawing.Point(15, 16)
        Me.lblRemise1.Name = "lblRemise1"
        Me.lblRemise1.Size = New System.Drawing.Size(164, 13)
        Me.lblRemise1.TabIndex = 0
        Me.lblRemise1.Text = "Remise en banque à la date du : "
        '
        'pnl2
        '
        Me.pnl2.agBorderStyle3D = System.Windows.Forms.Border3DStyle.RaisedOuter
        Me.pnl2.agRoundCornerRadius = 0
        Me.pnl2.Controls.Add(Me.Panel3)
        Me.pnl2.Controls.Add(Me.Panel2)
        Me.pnl2.Controls.Add(Me.Panel1)
        Me.pnl2.Controls.Add(Me.Label3)
        Me.pnl2.Controls.Add(Me.lblRemise3)
        Me.pnl2.Location = New System.Drawing.Point(12, 285)
        Me.pnl2.Name = "pnl2"
        Me.pnl2.Size = New System.Drawing.Size(453, 176)
        Me.pnl2.TabIndex = 1
        Me.pnl2.Visible = False
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.rbIZO)
        Me.Panel3.Controls.Add(Me.rbIZN)
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.Location = New System.Drawing.Point(35, 127)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(399, 25)
        Me.Panel3.TabIndex = 2
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(3, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(167, 13)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Impression de la zone ""référence"""
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.rbOCA)
        Me.Panel2.Controls.Add(Me.rbOCC)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Location = New System.Drawing.Point(35, 96)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(399, 25)
        Me.Panel2.TabIndex = 1
        '
        'rbOCA
        '
        Me.rbOCA.AutoSize = True
        Me.rbOCA.Location = New System.Drawing.Point(312, 0)
        Me.rbOCA.Name = "rbOCA"
        Me.rbOCA.Size = New System.Drawing.Size(52, 17)
        Me.rbOCA.TabIndex = 1
        Me.rbOCA.TabStop = True
        Me.rbOCA.Text = "Alpha"
        Me.rbOCA.UseVisualStyleBackColor = True
        '
        'rbOCC
        '
        Me.rbOCC.AutoSize = True
        Me.rbOCC.Location = New System.Drawing.Point(224, 0)
        Me.rbOCC.Name = "rbOCC"
        Me.rbOCC.Size = New System.Drawing.Size(59, 17)
        Me.rbOCC.TabIndex = 0
        Me.rbOCC.TabStop = True
        Me.rbOCC.Text = "Chrono"
        Me.rbOCC.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(3, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(182, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Ordre chronologique ou alphabétique"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.rbSTO)
        Me.Panel1.Controls.Add(Me.rbSTN)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Location = New System.Drawing.Point(35, 65)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(399, 25)
        Me.Panel1.TabIndex = 0
        '
        'rbSTO
        '
        Me.rbSTO.AutoSize = True
        Me.rbSTO.Location = New System.Drawing.Point(312, 0)
        Me.rbSTO.Name = "rbSTO"
        Me.rbSTO.Size = New System.Drawing.Size(41, 17)
        Me.rbSTO.TabIndex = 1
        Me.rbSTO.TabStop = True
        Me.rbSTO.Text = "Oui"
        Me.rbSTO.UseVisualStyleBackColor = True
        '
        'rbSTN
        '
        Me.rbSTN.AutoSize = True
        Me.rbSTN.Location = New System.Drawing.Point(224, 0)
        Me.rbSTN.Name = "rbSTN"
        Me.rbSTN.Size = New System.Drawing.Size(45, 17)
        Me.rbSTN.TabIndex = 0
        Me.rbSTN.TabStop = True
        Me.rbSTN.Text = "Non"
        Me.rbSTN.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(3, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(166, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Sous totaux par banque émettrice"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(15, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(350, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "2. IMPRESSION DU BORDEREAU DE REMISE EN BANQUE"
        '
        'lblRemise3
        '
        Me.lblRemise3.AutoSize = True
        Me.lblRemise3.Location = New System.Drawing.Point(15, 16)
        Me.lblRemise3.Name = "lblRemise3"
        Me.lblRemise3.Size = New System.Drawing.Size(164, 13)
        Me.lblRemise3.TabIndex = 0
        Me.lblRemise3.Text = "Remise en banque à la date du : "
        '
        'pnl3
        '
        Me.pnl3.agBorderStyle3D = System.Windows.Forms.Border3DStyle.RaisedOuter
        Me.pnl3.agRoundCornerRadius = 0
        Me.pnl3.Controls.Add(Me.lblInfo)
        Me.pnl3.Controls.Add(Me.Label8)
        Me.pnl3.Controls.Add(Me.Label2)
        Me.pnl3.Controls.Add(Me.lblRemise2)
        Me.pnl3.Location = New System.Drawing.Point(516, 38)
        Me.pnl3.Name = "pnl3"
        Me.pnl3.Size = New System.Drawing.Size(453, 176)
        Me.pnl3.TabIndex = 2
        Me.pnl3.Visible = False
        '
        'lblInfo
        '
        Me.lblInfo.Location = New System.Drawing.Point(15, 57)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(420, 60)
        Me.lblInfo.TabIndex = 4
        Me.lblInfo.Text = "(lblInfo)"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(15, 117)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(420, 43)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = resources.GetString("Label8.Text")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(15, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(263, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "3. VALIDATION DE LA REMISE EN BANQUE"
        '
        'lblRemise2
        '
        Me.lblRemise2.AutoSize = True
        Me.lblRemise2.Location = New System.Drawing.Point(15, 16)
        Me.lblRemise2.Name = "lblRemise2"
        Me.lblRemise2.Size = New System.Drawing.Size(164, 13)
        Me.lblRemise2.TabIndex = 1
        Me.lblRemise2.Text = "Remise en banque à la date du : "
        '
        'ctrlValider
        '
        Me.ctrlValider.agTextColor = System.Drawing.SystemColors.ControlText
        Me.ctrlValider.agTexte = "&Valider"
        Me.ctrlValider.agTooltipText = "Lance le traitement de remise en banque"
        Me.ctrlValider.Location = New System.Drawing.Point(265, 220)
        Me.ctrlValider.Name = "ctrlValider"
        Me.ctrlValider.Size = New System.Drawing.Size(93, 45)
        Me.ctrlValider.TabIndex = 4
        Me.ctrlValider.Visible = False
        '
        'CtrlPreviewPrint1
        '
        Me.CtrlPreviewPrint1.agPreviewActif = True
        Me.CtrlPreviewPrint1.agPrintActif = True
        Me.CtrlPreviewPrint1.Location = New System.Drawing.Point(516, 285)
        Me.CtrlPreviewPrint1.Name = "CtrlPreviewPrint1"
        Me.CtrlPreviewPrint1.Size = New System.Drawing.Size(105, 46)
        Me.CtrlPreviewPrint1.TabIndex = 6
        Me.CtrlPreviewPrint1.Visible = False
        '
        'RaccourcisImpression
        '
        Me.RaccourcisImpression.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrevisualiserToolStripMenuItem, Me.Previsualiser2ToolStripMenuItem, Me.ImprimerToolStripMenuItem, Me.Imprimer2ToolStripMenuItem})
        Me.RaccourcisImpression.Name = "RaccourcisImpression"
        Me.RaccourcisImpression.Size = New System.Drawing.Size(193, 92)
        '
        'PrevisualiserToolStripMenuItem
        '
        Me.PrevisualiserToolStripMenuItem.Name = "PrevisualiserToolStripMenuItem"
        Me.PrevisualiserToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.PrevisualiserToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.PrevisualiserToolStripMenuItem.Text = "Previsualiser"
        '
        'Previsualiser2ToolStripMenuItem
        '
        Me.Previsualiser2ToolStripMenuItem.Name = "Previsualiser2ToolStripMenuItem"
        Me.Previsualiser2ToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F6
        Me.Previsualiser2ToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.Previsualiser2ToolStripMenuItem.Text = "Previsualiser 2"
        '
        'ImprimerToolStripMenuItem
        '
        Me.ImprimerToolStripMenuItem.Name = "ImprimerToolStripMenuItem"
        Me.ImprimerToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.I), System.Windows.Forms.Keys)
        Me.ImprimerToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.ImprimerToolStripMenuItem.Text = "Imprimer"
        '
        'Imprimer2ToolStripMenuItem
        '
        Me.Imprimer2ToolStripMenuItem.Name = "Imprimer2ToolStripMenuItem"
        Me.Imprimer2ToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F7
        Me.Imprimer2ToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.Imprimer2ToolStripMenuItem.Text = "Imprimer 2"
        '
        'frmRemiseEnBanqueSuite
        '
        Me.ClientSize = New System.Drawing.Size(1010, 481)
        Me.ContextMenuStrip = Me.RaccourcisImpression
        Me.Controls.Add(Me.CtrlPreviewPrint1)
        Me.Controls.Add(Me.ctrlValider)
        Me.Controls.Add(Me.pnl3)
        Me.Controls.Add(Me.pnl2)
        Me.Controls.Add(Me.pnl1)
        Me.Controls.Add(Me.ctrlPS)
        Me.Controls.Add(Me.ctrlAnnuler)
        Me.HelpProvider1.SetHelpKeyword(Me, "Remises de chèques en banque")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.KeyPreview = True
        Me.Name = "frmRemiseEnBanqueSuite"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Remise en banque des écritures sélectionnées"
        Me.Controls.SetChildIndex(Me.ctrlAnnuler, 0)
        Me.Controls.SetChildIndex(Me.ctrlPS, 0)
        Me.Controls.SetChildIndex(Me.pnl1, 0)
        Me.Controls.SetChildIndex(Me.pnl2, 0)
        Me.Controls.SetChildIndex(Me.pnl3, 0)
        Me.Controls.SetChildIndex(Me.ctrlValider, 0)
        Me.Controls.SetChildIndex(Me.CtrlPreviewPrint1, 0)
        Me.pnl1.ResumeLayout(False)
        Me.pnl1.PerformLayout()
        Me.pnl2.ResumeLayout(False)
        Me.pnl2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnl3.ResumeLayout(False)
        Me.pnl3.PerformLayout()
        Me.RaccourcisImpression.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents ctrlAnnuler As Valreren.Skin1.ctrlBoutonEncadre
    Friend WithEvents ctrlPS As Valreren.Skin1.ctrlDeuxBoutons
    Friend WithEvents pnl1 As Valreren.Skin1.myPanel
    Friend WithEvents pnl2 As Valreren.Skin1.myPanel
    Friend WithEvents pnl3 As Valreren.Skin1.myPanel
    Friend WithEvents lblRemise1 As System.Windows.Forms.Label
    Friend WithEvents lblRemise3 As System.Windows.Forms.Label
    Friend WithEvents lblRemise2 As System.Windows.Forms.Label
    Friend WithEvents ctrlValider As ctrlBoutonEncadre
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CtrlPreviewPrint1 As ctrlPreviewPrint
    Friend WithEvents RaccourcisImpression As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents PrevisualiserToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Previsualiser2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImprimerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Imprimer2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cCTP As Valreren.Skin1.ctrlCpteTres
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents rbIZO As Valreren.Skin1.myRadioButton
    Friend WithEvents rbIZN As Valreren.Skin1.myRadioButton
    Friend WithEvents rbOCA As Valreren.Skin1.myRadioButton
    Friend WithEvents rbOCC As Valreren.Skin1.myRadioButton
    Friend WithEvents rbSTO As Valreren.Skin1.myRadioButton
    Friend WithEvents rbSTN As Valreren.Skin1.myRadioButton
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblInfo As System.Windows.Forms.Label
End Class
