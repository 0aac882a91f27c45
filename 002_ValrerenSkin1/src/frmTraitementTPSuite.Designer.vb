<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTraitementTPSuite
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTraitementTPSuite))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ctrlAnnuler = New Valreren.Skin1.ctrlBoutonEncadre()
        Me.rbGENO = New Valreren.Skin1.myRadioButton()
        Me.rbGENN = New Valreren.Skin1.myRadioButton()
        Me.cRLV = New Valreren.Skin1.ctrlDate()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.ctrlPS = New Valreren.Skin1.ctrlDeuxBoutons()
        Me.pnl1 = New Valreren.Skin1.myPanel()
        Me.lblImp = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pnl2 = New Valreren.Skin1.myPanel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.pnl3 = New Valreren.Skin1.myPanel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ctrlValider = New Valreren.Skin1.ctrlBoutonEncadre()
        Me.CtrlPreviewPrint1 = New Valreren.Skin1.ctrlPreviewPrint()
        Me.RaccourcisImpression = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.PrevisualiserToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Previsualiser2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImprimerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Imprimer2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.pnl4 = New Valreren.Skin1.myPanel()
        Me.lblTrt3 = New System.Windows.Forms.Label()
        Me.lblTrt = New System.Windows.Forms.Label()
        Me.lblTrt2 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.pnl1.SuspendLayout()
        Me.pnl2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pnl3.SuspendLayout()
        Me.RaccourcisImpression.SuspendLayout()
        Me.pnl4.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ctrlAnnuler
        '
        Me.ctrlAnnuler.agTextColor = System.Drawing.SystemColors.ControlText
        Me.ctrlAnnuler.agTexte = "&Annuler"
        Me.ctrlAnnuler.agTooltipText = "Interrompt le traitement et revient à l'écran précédent"
        Me.HelpProvider1.SetHelpKeyword(Me.ctrlAnnuler, "")
        Me.ctrlAnnuler.Location = New System.Drawing.Point(376, 220)
        Me.ctrlAnnuler.Name = "ctrlAnnuler"
        Me.HelpProvider1.SetShowHelp(Me.ctrlAnnuler, True)
        Me.ctrlAnnuler.Size = New System.Drawing.Size(89, 45)
        Me.ctrlAnnuler.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.ctrlAnnuler, "Interrompt le traitement et revient à l'écran précédent")
        '
        'rbGENO
        '
        Me.rbGENO.AutoSize = True
        Me.rbGENO.Location = New System.Drawing.Point(224, -2)
        Me.rbGENO.Name = "rbGENO"
        Me.rbGENO.Size = New System.Drawing.Size(41, 17)
        Me.rbGENO.TabIndex = 0
        Me.rbGENO.TabStop = True
        Me.rbGENO.Text = "Oui"
        Me.ToolTip1.SetToolTip(Me.rbGENO, "Génère une écriture de paiement global")
        Me.rbGENO.UseVisualStyleBackColor = True
        '
        'rbGENN
        '
        Me.rbGENN.AutoSize = True
        Me.rbGENN.Location = New System.Drawing.Point(312, -2)
        Me.rbGENN.Name = "rbGENN"
        Me.rbGENN.Size = New System.Drawing.Size(45, 17)
        Me.rbGENN.TabIndex = 1
        Me.rbGENN.TabStop = True
        Me.rbGENN.Text = "Non"
        Me.ToolTip1.SetToolTip(Me.rbGENN, "Ne génère aucune écriture de paiement global")
        Me.rbGENN.UseVisualStyleBackColor = True
        '
        'cRLV
        '
        Me.cRLV.agDateValue = CType(resources.GetObject("cRLV.agDateValue"), Object)
        Me.cRLV.agLibelle = ""
        Me.cRLV.agMode = Valreren.Skin1.ctrlDate.eMode.ModeExerciceEnCoursAnneeEnCours
        Me.cRLV.agModeLibelle = Valreren.Skin1.ctrlDate.eModeLibelle.JourSemaine
        Me.cRLV.agObligatoire = True
        Me.cRLV.agTextValue = ""
        Me.cRLV.agXlibelle = 103
        Me.ErrorProvider1.SetError(Me.cRLV, "E")
        Me.ErrorProvider1.SetIconAlignment(Me.cRLV, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cRLV, 5)
        Me.cRLV.Location = New System.Drawing.Point(164, 103)
        Me.cRLV.Name = "cRLV"
        Me.cRLV.Size = New System.Drawing.Size(220, 22)
        Me.cRLV.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.cRLV, "Entrez ici la date de relevé")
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
        Me.ctrlPS.agTooltipBouton1 = "Etape précédente dans le processus de traitement"
        Me.ctrlPS.agTooltipBouton2 = "Etape suivante dans le processus de traitement"
        Me.ctrlPS.Location = New System.Drawing.Point(14, 220)
        Me.ctrlPS.Name = "ctrlPS"
        Me.ctrlPS.Size = New System.Drawing.Size(191, 44)
        Me.ctrlPS.TabIndex = 4
        '
        'pnl1
        '
        Me.pnl1.agBorderStyle3D = System.Windows.Forms.Border3DStyle.RaisedOuter
        Me.pnl1.agRoundCornerRadius = 0
        Me.pnl1.Controls.Add(Me.lblImp)
        Me.pnl1.Controls.Add(Me.Label1)
        Me.pnl1.Location = New System.Drawing.Point(12, 38)
        Me.pnl1.Name = "pnl1"
        Me.pnl1.Size = New System.Drawing.Size(453, 176)
        Me.pnl1.TabIndex = 0
        Me.pnl1.Visible = False
        '
        'lblImp
        '
        Me.lblImp.Location = New System.Drawing.Point(16, 58)
        Me.lblImp.Name = "lblImp"
        Me.lblImp.Size = New System.Drawing.Size(420, 60)
        Me.lblImp.TabIndex = 5
        Me.lblImp.Text = "Vous pouvez IMPRIMER un état que vous utiliserez, par exemple, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "comme justificatif de paiement" & _
            " global." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(15, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(388, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "1. IMPRESSION DE LA LISTE DES ECRITURES SELECTIONNEES"
        '
        'pnl2
        '
        Me.pnl2.agBorderStyle3D = System.Windows.Forms.Border3DStyle.RaisedOuter
        Me.pnl2.agRoundCornerRadius = 0
        Me.pnl2.Controls.Add(Me.Label6)
        Me.pnl2.Controls.Add(Me.Panel1)
        Me.pnl2.Controls.Add(Me.Label3)
        Me.pnl2.Location = New System.Drawing.Point(12, 285)
        Me.pnl2.Name = "pnl2"
        Me.pnl2.Size = New System.Drawing.Size(453, 176)
        Me.pnl2.TabIndex = 1
        Me.pnl2.Visible = False
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(18, 46)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(418, 60)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Vous pouvez GENERER automatiquement dans le brouillard une écriture de" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "règlement d'un mo" & _
            "ntant égal au cumul de la sélection. Ce montant sera " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "pré" & _
            "inscrit par défaut, mais vous pourrez le modifier."
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.rbGENO)
        Me.Panel1.Controls.Add(Me.rbGENN)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Location = New System.Drawing.Point(19, 117)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(399, 25)
        Me.Panel1.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(42, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(151, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Générer l'écriture de règlement"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(15, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(313, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "2. GENERATION D'UNE ECRITURE DE REGLEMENT"
        '
        'pnl3
        '
        Me.pnl3.agBorderStyle3D = System.Windows.Forms.Border3DStyle.RaisedOuter
        Me.pnl3.agRoundCornerRadius = 0
        Me.pnl3.Controls.Add(Me.cRLV)
        Me.pnl3.Controls.Add(Me.Label7)
        Me.pnl3.Controls.Add(Me.lblInfo)
        Me.pnl3.Controls.Add(Me.Label2)
        Me.pnl3.Location = New System.Drawing.Point(516, 38)
        Me.pnl3.Name = "pnl3"
        Me.pnl3.Size = New System.Drawing.Size(453, 176)
        Me.pnl3.TabIndex = 2
        Me.pnl3.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(53, 106)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(83, 13)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "Date de relevé :"
        '
        'lblInfo
        '
        Me.lblInfo.Location = New System.Drawing.Point(15, 41)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(420, 59)
        Me.lblInfo.TabIndex = 4
        Me.lblInfo.Text = resources.GetString("lblInfo.Text")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(15, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(212, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "3. SAISIE DE LA DATE DE RELEVE"
        '
        'ctrlValider
        '
        Me.ctrlValider.agTextColor = System.Drawing.SystemColors.ControlText
        Me.ctrlValider.agTexte = "&Continuer"
        Me.ctrlValider.agTooltipText = "Lance le traitement"
        Me.ctrlValider.Location = New System.Drawing.Point(265, 220)
        Me.ctrlValider.Name = "ctrlValider"
        Me.ctrlValider.Size = New System.Drawing.Size(93, 45)
        Me.ctrlValider.TabIndex = 6
        Me.ctrlValider.Visible = False
        '
        'CtrlPreviewPrint1
        '
        Me.CtrlPreviewPrint1.agPreviewActif = True
        Me.CtrlPreviewPrint1.agPrintActif = True
        Me.CtrlPreviewPrint1.Location = New System.Drawing.Point(516, 218)
        Me.CtrlPreviewPrint1.Name = "CtrlPreviewPrint1"
        Me.CtrlPreviewPrint1.Size = New System.Drawing.Size(105, 46)
        Me.CtrlPreviewPrint1.TabIndex = 5
        Me.CtrlPreviewPrint1.Visible = False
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
        'pnl4
        '
        Me.pnl4.agBorderStyle3D = System.Windows.Forms.Border3DStyle.RaisedOuter
        Me.pnl4.agRoundCornerRadius = 0
        Me.pnl4.Controls.Add(Me.lblTrt3)
        Me.pnl4.Controls.Add(Me.lblTrt)
        Me.pnl4.Controls.Add(Me.lblTrt2)
        Me.pnl4.Controls.Add(Me.Label11)
        Me.pnl4.Location = New System.Drawing.Point(516, 285)
        Me.pnl4.Name = "pnl4"
        Me.pnl4.Size = New System.Drawing.Size(453, 176)
        Me.pnl4.TabIndex = 3
        Me.pnl4.Visible = False
        '
        'lblTrt3
        '
        Me.lblTrt3.Location = New System.Drawing.Point(15, 125)
        Me.lblTrt3.Name = "lblTrt3"
        Me.lblTrt3.Size = New System.Drawing.Size(369, 38)
        Me.lblTrt3.TabIndex = 5
        Me.lblTrt3.Text = "Si vous modifiez le montant proposé par défaut, une nouvelle écriture sera généré" & _
            "e à son tour, pour le solde restant dû." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.lblTrt3.Visible = False
        '
        'lblTrt
        '
        Me.lblTrt.Location = New System.Drawing.Point(15, 46)
        Me.lblTrt.Name = "lblTrt"
        Me.lblTrt.Size = New System.Drawing.Size(420, 37)
        Me.lblTrt.TabIndex = 4
        Me.lblTrt.Text = "Si vous continuez, vous allez ELIMINER de la liste des paiements à recevoir " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "le?????? que vous avez sélectionn" & _
            "é." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'lblTrt2
        '
        Me.lblTrt2.Location = New System.Drawing.Point(15, 84)
        Me.lblTrt2.Name = "lblTrt2"
        Me.lblTrt2.Size = New System.Drawing.Size(420, 32)
        Me.lblTrt2.TabIndex = 3
        Me.lblTrt2.Text = "Vous allez également GENERER une écriture de règlement global d'un " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "montant par défaut de %MT Euros."
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(15, 16)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(312, 13)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "4. TRAITEMENT DES ECRITURES SELECTIONNEES"
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'frmTraitementTPSuite
        '
        Me.ClientSize = New System.Drawing.Size(1010, 481)
        Me.ContextMenuStrip = Me.RaccourcisImpression
        Me.Controls.Add(Me.pnl4)
        Me.Controls.Add(Me.CtrlPreviewPrint1)
        Me.Controls.Add(Me.ctrlValider)
        Me.Controls.Add(Me.pnl3)
        Me.Controls.Add(Me.pnl2)
        Me.Controls.Add(Me.pnl1)
        Me.Controls.Add(Me.ctrlPS)
        Me.Controls.Add(Me.ctrlAnnuler)
        Me.HelpProvider1.SetHelpKeyword(Me, "Suivi et traitement des tiers-payant")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.KeyPreview = True
        Me.Name = "frmTraitementTPSuite"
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
        Me.Controls.SetChildIndex(Me.pnl4, 0)
        Me.pnl1.ResumeLayout(False)
        Me.pnl1.PerformLayout()
        Me.pnl2.ResumeLayout(False)
        Me.pnl2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnl3.ResumeLayout(False)
        Me.pnl3.PerformLayout()
        Me.RaccourcisImpression.ResumeLayout(False)
        Me.pnl4.ResumeLayout(False)
        Me.pnl4.PerformLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents ctrlAnnuler As Valreren.Skin1.ctrlBoutonEncadre
    Friend WithEvents ctrlPS As Valreren.Skin1.ctrlDeuxBoutons
    Friend WithEvents pnl1 As Valreren.Skin1.myPanel
    Friend WithEvents pnl2 As Valreren.Skin1.myPanel
    Friend WithEvents pnl3 As Valreren.Skin1.myPanel
    Friend WithEvents ctrlValider As Valreren.Skin1.ctrlBoutonEncadre
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CtrlPreviewPrint1 As Valreren.Skin1.ctrlPreviewPrint
    Friend WithEvents RaccourcisImpression As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents PrevisualiserToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Previsualiser2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImprimerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Imprimer2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents rbGENO As Valreren.Skin1.myRadioButton
    Friend WithEvents rbGENN As Valreren.Skin1.myRadioButton
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents pnl4 As Valreren.Skin1.myPanel
    Friend WithEvents lblTrt As System.Windows.Forms.Label
    Friend WithEvents lblTrt2 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblImp As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cRLV As Valreren.Skin1.ctrlDate
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents lblTrt3 As System.Windows.Forms.Label
End Class
