<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRechercheEcritures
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.CtrlExit1 = New Valreren.Skin1.ctrlExit()
        Me.cbLIB = New Valreren.Skin1.myCheckBox()
        Me.cbREF = New Valreren.Skin1.myCheckBox()
        Me.cbMTE = New Valreren.Skin1.myCheckBox()
        Me.cLIB = New Valreren.Skin1.ctrlSaisie()
        Me.cREF = New Valreren.Skin1.ctrlSaisie()
        Me.pnlEcritures = New Valreren.Skin1.myPanel()
        Me.rbALL = New Valreren.Skin1.myRadioButton()
        Me.rbECR = New Valreren.Skin1.myRadioButton()
        Me.rbBRO = New Valreren.Skin1.myRadioButton()
        Me.cMTE1 = New Valreren.Skin1.ctrlMontant()
        Me.cMTE2 = New Valreren.Skin1.ctrlMontant()
        Me.dg = New System.Windows.Forms.DataGridView()
        Me.Column16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RLV = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CtrlPreviewPrint1 = New Valreren.Skin1.ctrlPreviewPrint()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.TimerRecherche = New System.Windows.Forms.Timer(Me.components)
        Me.RaccourcisImpression = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.PrevisualiserToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Previsualiser2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImprimerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Imprimer2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnModifier = New Valreren.Skin1.ctrlBoutonEncadre()
        Me.pnlEcritures.SuspendLayout()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RaccourcisImpression.SuspendLayout()
        Me.SuspendLayout()
        '
        'CtrlExit1
        '
        Me.CtrlExit1.Location = New System.Drawing.Point(641, 210)
        Me.CtrlExit1.Name = "CtrlExit1"
        Me.CtrlExit1.Size = New System.Drawing.Size(56, 44)
        Me.CtrlExit1.TabIndex = 11
        '
        'cbLIB
        '
        Me.cbLIB.AutoSize = True
        Me.cbLIB.Location = New System.Drawing.Point(11, 13)
        Me.cbLIB.Name = "cbLIB"
        Me.cbLIB.Size = New System.Drawing.Size(114, 17)
        Me.cbLIB.TabIndex = 0
        Me.cbLIB.Text = "Fragment du &libellé"
        Me.ToolTip1.SetToolTip(Me.cbLIB, "Recherche sur un fragment du libellé de l'écriture")
        Me.cbLIB.UseVisualStyleBackColor = True
        '
        'cbREF
        '
        Me.cbREF.AutoSize = True
        Me.cbREF.Location = New System.Drawing.Point(11, 38)
        Me.cbREF.Name = "cbREF"
        Me.cbREF.Size = New System.Drawing.Size(118, 17)
        Me.cbREF.TabIndex = 2
        Me.cbREF.Text = "Fragment &référence"
        Me.ToolTip1.SetToolTip(Me.cbREF, "Recherche sur un fragment de la référence de l'écriture")
        Me.cbREF.UseVisualStyleBackColor = True
        '
        'cbMTE
        '
        Me.cbMTE.AutoSize = True
        Me.cbMTE.Location = New System.Drawing.Point(11, 63)
        Me.cbMTE.Name = "cbMTE"
        Me.cbMTE.Size = New System.Drawing.Size(131, 17)
        Me.cbMTE.TabIndex = 4
        Me.cbMTE.Text = "Montant compris entre"
        Me.ToolTip1.SetToolTip(Me.cbMTE, "Recherche sur une fourchette de montants")
        Me.cbMTE.UseVisualStyleBackColor = True
        '
        'cLIB
        '
        Me.cLIB.agAutoriserAlpha = True
        Me.cLIB.agAutoriserAutres = True
        Me.cLIB.agAutoriserBlanc = True
        Me.cLIB.agAutoriserMoins = True
        Me.cLIB.agAutoriserNum = True
        Me.cLIB.agAutoriserVirgule = True
        Me.cLIB.agCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cLIB.agMaxChar = 0
        Me.cLIB.agMultiline = False
        Me.cLIB.agObligatoire = False
        Me.cLIB.agTaillePolice = 8.25!
        Me.cLIB.agTrimSaisie = True
        Me.cLIB.agValue = ""
        Me.cLIB.Enabled = False
        Me.ErrorProvider1.SetError(Me.cLIB, "Erreur")
        Me.ErrorProvider1.SetIconAlignment(Me.cLIB, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cLIB, 5)
        Me.cLIB.Location = New System.Drawing.Point(159, 10)
        Me.cLIB.Name = "cLIB"
        Me.cLIB.Size = New System.Drawing.Size(271, 22)
        Me.cLIB.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.cLIB, "Entrez ici le fragment de texte qui doit être présent dans le libellé de l'écritu" & _
        "re, et validez en tapant entrée, flèche bas ou tabulation")
        '
        'cREF
        '
        Me.cREF.agAutoriserAlpha = True
        Me.cREF.agAutoriserAutres = True
        Me.cREF.agAutoriserBlanc = True
        Me.cREF.agAutoriserMoins = True
        Me.cREF.agAutoriserNum = True
        Me.cREF.agAutoriserVirgule = True
        Me.cREF.agCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cREF.agMaxChar = 0
        Me.cREF.agMultiline = False
        Me.cREF.agObligatoire = False
        Me.cREF.agTaillePolice = 8.25!
        Me.cREF.agTrimSaisie = True
        Me.cREF.agValue = ""
        Me.cREF.Enabled = False
        Me.ErrorProvider1.SetError(Me.cREF, "Erreur")
        Me.ErrorProvider1.SetIconAlignment(Me.cREF, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cREF, 5)
        Me.cREF.Location = New System.Drawing.Point(159, 35)
        Me.cREF.Name = "cREF"
        Me.cREF.Size = New System.Drawing.Size(116, 22)
        Me.cREF.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.cREF, "Entrez ici le fragment de texte qui doit être présent dans la référence de l'écri" & _
        "ture, et validez en tapant entrée, flèche bas ou tabulation")
        '
        'pnlEcritures
        '
        Me.pnlEcritures.agBorderStyle3D = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.pnlEcritures.agRoundCornerRadius = 0
        Me.pnlEcritures.Controls.Add(Me.rbALL)
        Me.pnlEcritures.Controls.Add(Me.rbECR)
        Me.pnlEcritures.Controls.Add(Me.rbBRO)
        Me.pnlEcritures.Location = New System.Drawing.Point(464, 10)
        Me.pnlEcritures.Name = "pnlEcritures"
        Me.pnlEcritures.Size = New System.Drawing.Size(152, 98)
        Me.pnlEcritures.TabIndex = 7
        '
        'rbALL
        '
        Me.rbALL.AutoSize = True
        Me.rbALL.Checked = True
        Me.rbALL.Location = New System.Drawing.Point(17, 65)
        Me.rbALL.Name = "rbALL"
        Me.rbALL.Size = New System.Drawing.Size(117, 17)
        Me.rbALL.TabIndex = 2
        Me.rbALL.TabStop = True
        Me.rbALL.Text = "&Toutes les écritures"
        Me.ToolTip1.SetToolTip(Me.rbALL, "Recherche dans toutes les écritures")
        Me.rbALL.UseVisualStyleBackColor = True
        '
        'rbECR
        '
        Me.rbECR.AutoSize = True
        Me.rbECR.Location = New System.Drawing.Point(17, 39)
        Me.rbECR.Name = "rbECR"
        Me.rbECR.Size = New System.Drawing.Size(108, 17)
        Me.rbECR.TabIndex = 1
        Me.rbECR.Text = "Ecritures &validées"
        Me.ToolTip1.SetToolTip(Me.rbECR, "Recherche uniquement dans les écritures validées")
        Me.rbECR.UseVisualStyleBackColor = True
        '
        'rbBRO
        '
        Me.rbBRO.AutoSize = True
        Me.rbBRO.Location = New System.Drawing.Point(17, 13)
        Me.rbBRO.Name = "rbBRO"
        Me.rbBRO.Size = New System.Drawing.Size(112, 17)
        Me.rbBRO.TabIndex = 0
        Me.rbBRO.Text = "&Brouillard de saisie"
        Me.ToolTip1.SetToolTip(Me.rbBRO, "Recherche uniquement dans les écritures du brouillard")
        Me.rbBRO.UseVisualStyleBackColor = True
        '
        'cMTE1
        '
        Me.cMTE1.agAutoriserFrancs = False
        Me.cMTE1.agAvecCalculatrice = True
        Me.cMTE1.agCanBeZero = True
        Me.cMTE1.agDevise = Valreren.Kernel.OutilsCompta.eDevise.Euros
        Me.cMTE1.agFormatValeur = "0.00"
        Me.cMTE1.agMaxValue = 999999.99R
        Me.cMTE1.agMinValue = -999999.99R
        Me.cMTE1.agValue = 0R
        Me.cMTE1.agXlibelle = 90
        Me.cMTE1.agXLibelleConversion = 130
        Me.cMTE1.Enabled = False
        Me.ErrorProvider1.SetError(Me.cMTE1, "Erreur")
        Me.ErrorProvider1.SetIconAlignment(Me.cMTE1, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cMTE1, 5)
        Me.cMTE1.Location = New System.Drawing.Point(159, 60)
        Me.cMTE1.Name = "cMTE1"
        Me.cMTE1.Size = New System.Drawing.Size(271, 22)
        Me.cMTE1.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.cMTE1, "Entrez ici le montant minimum de l'écriture, et validez en tapant entrée, flèche " & _
        "bas ou tabulation")
        '
        'cMTE2
        '
        Me.cMTE2.agAutoriserFrancs = False
        Me.cMTE2.agAvecCalculatrice = True
        Me.cMTE2.agCanBeZero = True
        Me.cMTE2.agDevise = Valreren.Kernel.OutilsCompta.eDevise.Euros
        Me.cMTE2.agFormatValeur = "0.00"
        Me.cMTE2.agMaxValue = 999999.99R
        Me.cMTE2.agMinValue = -999999.99R
        Me.cMTE2.agValue = 0R
        Me.cMTE2.agXlibelle = 90
        Me.cMTE2.agXLibelleConversion = 130
        Me.cMTE2.Enabled = False
        Me.ErrorProvider1.SetError(Me.cMTE2, "Erreur")
        Me.ErrorProvider1.SetIconAlignment(Me.cMTE2, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cMTE2, 5)
        Me.cMTE2.Location = New System.Drawing.Point(159, 86)
        Me.cMTE2.Name = "cMTE2"
        Me.cMTE2.Size = New System.Drawing.Size(271, 22)
        Me.cMTE2.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.cMTE2, "Entrez ici le montant maximum de l'écriture, et validez en tapant entrée, flèche " & _
        "bas ou tabulation")
        '
        'dg
        '
        Me.dg.AllowUserToAddRows = False
        Me.dg.AllowUserToDeleteRows = False
        Me.dg.AllowUserToResizeRows = False
        Me.dg.BackgroundColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dg.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dg.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dg.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column16, Me.Column1, Me.Column2, Me.Column3, Me.Column5, Me.Column7, Me.Column8, Me.Column4, Me.Column6, Me.Column10, Me.Column12, Me.Column9, Me.Column13, Me.RLV})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg.DefaultCellStyle = DataGridViewCellStyle2
        Me.dg.Location = New System.Drawing.Point(11, 116)
        Me.dg.Name = "dg"
        Me.dg.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dg.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dg.RowHeadersVisible = False
        Me.dg.RowTemplate.Height = 18
        Me.dg.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dg.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dg.Size = New System.Drawing.Size(686, 88)
        Me.dg.TabIndex = 8
        '
        'Column16
        '
        Me.Column16.DataPropertyName = "V"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Wingdings", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Column16.DefaultCellStyle = DataGridViewCellStyle4
        Me.Column16.HeaderText = "V"
        Me.Column16.Name = "Column16"
        Me.Column16.ReadOnly = True
        '
        'Column1
        '
        Me.Column1.DataPropertyName = "DAT"
        Me.Column1.HeaderText = "Date"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 69
        '
        'Column2
        '
        Me.Column2.DataPropertyName = "LIB"
        Me.Column2.HeaderText = "Libellé"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 162
        '
        'Column3
        '
        Me.Column3.DataPropertyName = "REF"
        Me.Column3.HeaderText = "Référence"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Width = 38
        '
        'Column5
        '
        Me.Column5.DataPropertyName = "ACT"
        Me.Column5.HeaderText = "Acte"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Width = 53
        '
        'Column7
        '
        Me.Column7.DataPropertyName = "MTED"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.Column7.DefaultCellStyle = DataGridViewCellStyle5
        Me.Column7.HeaderText = "Dépense"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.Width = 69
        '
        'Column8
        '
        Me.Column8.DataPropertyName = "MOND"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Column8.DefaultCellStyle = DataGridViewCellStyle6
        Me.Column8.HeaderText = "*"
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        Me.Column8.Width = 14
        '
        'Column4
        '
        Me.Column4.DataPropertyName = "MTER"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle7.Format = "N2"
        Me.Column4.DefaultCellStyle = DataGridViewCellStyle7
        Me.Column4.HeaderText = "Recette"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        '
        'Column6
        '
        Me.Column6.DataPropertyName = "MONR"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Column6.DefaultCellStyle = DataGridViewCellStyle8
        Me.Column6.HeaderText = "*"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        '
        'Column10
        '
        Me.Column10.DataPropertyName = "CPT"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Column10.DefaultCellStyle = DataGridViewCellStyle9
        Me.Column10.HeaderText = "Compte"
        Me.Column10.Name = "Column10"
        Me.Column10.ReadOnly = True
        Me.Column10.Width = 44
        '
        'Column12
        '
        Me.Column12.DataPropertyName = "CTP"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Column12.DefaultCellStyle = DataGridViewCellStyle10
        Me.Column12.HeaderText = "T"
        Me.Column12.Name = "Column12"
        Me.Column12.ReadOnly = True
        Me.Column12.Width = 17
        '
        'Column9
        '
        Me.Column9.DataPropertyName = "PCT"
        Me.Column9.HeaderText = "%"
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        '
        'Column13
        '
        Me.Column13.DataPropertyName = "ID"
        Me.Column13.HeaderText = "ID"
        Me.Column13.Name = "Column13"
        Me.Column13.ReadOnly = True
        Me.Column13.Visible = False
        '
        'RLV
        '
        Me.RLV.DataPropertyName = "RLV"
        Me.RLV.HeaderText = "Rel./Rem."
        Me.RLV.Name = "RLV"
        Me.RLV.ReadOnly = True
        Me.RLV.ToolTipText = "Date de relevé ou Date de remise en banque"
        '
        'CtrlPreviewPrint1
        '
        Me.CtrlPreviewPrint1.agPreviewActif = False
        Me.CtrlPreviewPrint1.agPrintActif = False
        Me.CtrlPreviewPrint1.Location = New System.Drawing.Point(11, 210)
        Me.CtrlPreviewPrint1.Name = "CtrlPreviewPrint1"
        Me.CtrlPreviewPrint1.Size = New System.Drawing.Size(105, 46)
        Me.CtrlPreviewPrint1.TabIndex = 9
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(122, 89)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(16, 13)
        Me.Label1.TabIndex = 1013
        Me.Label1.Text = "et"
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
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
        'btnModifier
        '
        Me.btnModifier.agTextColor = System.Drawing.SystemColors.ControlText
        Me.btnModifier.agTexte = "&Modifier"
        Me.btnModifier.agTooltipText = ""
        Me.btnModifier.Location = New System.Drawing.Point(310, 210)
        Me.btnModifier.Name = "btnModifier"
        Me.btnModifier.Size = New System.Drawing.Size(89, 45)
        Me.btnModifier.TabIndex = 10
        Me.btnModifier.Visible = False
        '
        'frmRechercheEcritures
        '
        Me.ClientSize = New System.Drawing.Size(709, 263)
        Me.ContextMenuStrip = Me.RaccourcisImpression
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnModifier)
        Me.Controls.Add(Me.CtrlPreviewPrint1)
        Me.Controls.Add(Me.dg)
        Me.Controls.Add(Me.cMTE2)
        Me.Controls.Add(Me.cMTE1)
        Me.Controls.Add(Me.pnlEcritures)
        Me.Controls.Add(Me.cREF)
        Me.Controls.Add(Me.cLIB)
        Me.Controls.Add(Me.cbMTE)
        Me.Controls.Add(Me.cbREF)
        Me.Controls.Add(Me.cbLIB)
        Me.Controls.Add(Me.CtrlExit1)
        Me.HelpProvider1.SetHelpKeyword(Me, "Recherche d'écritures")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.KeyPreview = True
        Me.Name = "frmRechercheEcritures"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Controls.SetChildIndex(Me.CtrlExit1, 0)
        Me.Controls.SetChildIndex(Me.cbLIB, 0)
        Me.Controls.SetChildIndex(Me.cbREF, 0)
        Me.Controls.SetChildIndex(Me.cbMTE, 0)
        Me.Controls.SetChildIndex(Me.cLIB, 0)
        Me.Controls.SetChildIndex(Me.cREF, 0)
        Me.Controls.SetChildIndex(Me.pnlEcritures, 0)
        Me.Controls.SetChildIndex(Me.cMTE1, 0)
        Me.Controls.SetChildIndex(Me.cMTE2, 0)
        Me.Controls.SetChildIndex(Me.dg, 0)
        Me.Controls.SetChildIndex(Me.CtrlPreviewPrint1, 0)
        Me.Controls.SetChildIndex(Me.btnModifier, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.pnlEcritures.ResumeLayout(False)
        Me.pnlEcritures.PerformLayout()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RaccourcisImpression.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CtrlExit1 As Valreren.Skin1.ctrlExit
    Friend WithEvents cbLIB As Valreren.Skin1.myCheckBox
    Friend WithEvents cbREF As Valreren.Skin1.myCheckBox
    Friend WithEvents cbMTE As Valreren.Skin1.myCheckBox
    Friend WithEvents cLIB As Valreren.Skin1.ctrlSaisie
    Friend WithEvents cREF As Valreren.Skin1.ctrlSaisie
    Friend WithEvents pnlEcritures As Valreren.Skin1.myPanel
    Friend WithEvents rbALL As Valreren.Skin1.myRadioButton
    Friend WithEvents rbECR As Valreren.Skin1.myRadioButton
    Friend WithEvents rbBRO As Valreren.Skin1.myRadioButton
    Friend WithEvents cMTE1 As Valreren.Skin1.ctrlMontant
    Friend WithEvents cMTE2 As Valreren.Skin1.ctrlMontant
    Friend WithEvents dg As System.Windows.Forms.DataGridView
    Friend WithEvents CtrlPreviewPrint1 As Valreren.Skin1.ctrlPreviewPrint
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents TimerRecherche As System.Windows.Forms.Timer
    Friend WithEvents RaccourcisImpression As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents PrevisualiserToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Previsualiser2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImprimerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Imprimer2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnModifier As Valreren.Skin1.ctrlBoutonEncadre
    Friend WithEvents Column16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RLV As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
