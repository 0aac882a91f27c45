<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInterrogationCompteRubrique
    Inherits modTooltipAide

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer
    Friend WithEvents CtrlExit1 As Valreren.Skin1.ctrlExit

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
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInterrogationCompteRubrique))
        Me.CtrlExit1 = New Valreren.Skin1.ctrlExit()
        Me.pnlEcritures = New Valreren.Skin1.myPanel()
        Me.rbALL = New Valreren.Skin1.myRadioButton()
        Me.rbECR = New Valreren.Skin1.myRadioButton()
        Me.rbBRO = New Valreren.Skin1.myRadioButton()
        Me.dg = New System.Windows.Forms.DataGridView()
        Me.Column16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cbCPT = New Valreren.Skin1.myCheckBox()
        Me.cbRUB = New Valreren.Skin1.myCheckBox()
        Me.cDAT1 = New Valreren.Skin1.ctrlDate()
        Me.cDAT2 = New Valreren.Skin1.ctrlDate()
        Me.btnModifier = New Valreren.Skin1.ctrlBoutonEncadre()
        Me.CtrlTotaux1 = New Valreren.Skin1.ctrlTotaux()
        Me.cRUB = New Valreren.Skin1.ctrlListe()
        Me.cCPT = New Valreren.Skin1.ctrlListe()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.TimerRecherche = New System.Windows.Forms.Timer(Me.components)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblRR = New System.Windows.Forms.Label()
        Me.lblRF = New System.Windows.Forms.Label()
        Me.lblReportR = New System.Windows.Forms.Label()
        Me.lblReportF = New System.Windows.Forms.Label()
        Me.pnlEcritures.SuspendLayout()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CtrlExit1
        '
        Me.CtrlExit1.Location = New System.Drawing.Point(641, 210)
        Me.CtrlExit1.Name = "CtrlExit1"
        Me.CtrlExit1.Size = New System.Drawing.Size(56, 44)
        Me.CtrlExit1.TabIndex = 9
        '
        'pnlEcritures
        '
        Me.pnlEcritures.agBorderStyle3D = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.pnlEcritures.agRoundCornerRadius = 0
        Me.pnlEcritures.Controls.Add(Me.rbALL)
        Me.pnlEcritures.Controls.Add(Me.rbECR)
        Me.pnlEcritures.Controls.Add(Me.rbBRO)
        Me.pnlEcritures.Location = New System.Drawing.Point(473, 10)
        Me.pnlEcritures.Name = "pnlEcritures"
        Me.pnlEcritures.Size = New System.Drawing.Size(152, 74)
        Me.pnlEcritures.TabIndex = 6
        '
        'rbALL
        '
        Me.rbALL.AutoSize = True
        Me.rbALL.Location = New System.Drawing.Point(13, 49)
        Me.rbALL.Name = "rbALL"
        Me.rbALL.Size = New System.Drawing.Size(117, 17)
        Me.rbALL.TabIndex = 2
        Me.rbALL.Text = "&Toutes les écritures"
        Me.ToolTip1.SetToolTip(Me.rbALL, "Recherche dans toutes les écritures")
        Me.rbALL.UseVisualStyleBackColor = True
        '
        'rbECR
        '
        Me.rbECR.AutoSize = True
        Me.rbECR.Checked = True
        Me.rbECR.Location = New System.Drawing.Point(13, 27)
        Me.rbECR.Name = "rbECR"
        Me.rbECR.Size = New System.Drawing.Size(108, 17)
        Me.rbECR.TabIndex = 1
        Me.rbECR.TabStop = True
        Me.rbECR.Text = "Ecritures &validées"
        Me.ToolTip1.SetToolTip(Me.rbECR, "Recherche uniquement dans les écritures validées")
        Me.rbECR.UseVisualStyleBackColor = True
        '
        'rbBRO
        '
        Me.rbBRO.AutoSize = True
        Me.rbBRO.Location = New System.Drawing.Point(13, 5)
        Me.rbBRO.Name = "rbBRO"
        Me.rbBRO.Size = New System.Drawing.Size(112, 17)
        Me.rbBRO.TabIndex = 0
        Me.rbBRO.Text = "&Brouillard de saisie"
        Me.ToolTip1.SetToolTip(Me.rbBRO, "Recherche uniquement dans les écritures du brouillard")
        Me.rbBRO.UseVisualStyleBackColor = True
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
        Me.dg.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column16, Me.Column1, Me.Column2, Me.Column3, Me.Column7, Me.Column8, Me.Column9, Me.Column4, Me.Column5, Me.Column12, Me.Column13})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg.DefaultCellStyle = DataGridViewCellStyle2
        Me.dg.Location = New System.Drawing.Point(11, 93)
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
        Me.dg.Size = New System.Drawing.Size(686, 109)
        Me.dg.TabIndex = 5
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
        'Column7
        '
        Me.Column7.DataPropertyName = "MTE"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.Column7.DefaultCellStyle = DataGridViewCellStyle5
        Me.Column7.HeaderText = "Montant"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.Width = 69
        '
        'Column8
        '
        Me.Column8.DataPropertyName = "MON"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Column8.DefaultCellStyle = DataGridViewCellStyle6
        Me.Column8.HeaderText = "*"
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        Me.Column8.Width = 14
        '
        'Column9
        '
        Me.Column9.DataPropertyName = "PCT"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Column9.DefaultCellStyle = DataGridViewCellStyle7
        Me.Column9.HeaderText = "%"
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        '
        'Column4
        '
        Me.Column4.DataPropertyName = "CUMULR"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle8.Format = "N2"
        Me.Column4.DefaultCellStyle = DataGridViewCellStyle8
        Me.Column4.HeaderText = "Cumul réel"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        '
        'Column5
        '
        Me.Column5.DataPropertyName = "CUMULF"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle11.Format = "N2"
        Me.Column5.DefaultCellStyle = DataGridViewCellStyle11
        Me.Column5.HeaderText = "Cumul fiscal"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        '
        'Column12
        '
        Me.Column12.DataPropertyName = "CTP"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.Column12.DefaultCellStyle = DataGridViewCellStyle12
        Me.Column12.HeaderText = "T"
        Me.Column12.Name = "Column12"
        Me.Column12.ReadOnly = True
        Me.Column12.Width = 17
        '
        'Column13
        '
        Me.Column13.DataPropertyName = "ID"
        Me.Column13.HeaderText = "ID"
        Me.Column13.Name = "Column13"
        Me.Column13.ReadOnly = True
        Me.Column13.Visible = False
        '
        'cbCPT
        '
        Me.cbCPT.AutoSize = True
        Me.cbCPT.Location = New System.Drawing.Point(15, 64)
        Me.cbCPT.Name = "cbCPT"
        Me.cbCPT.Size = New System.Drawing.Size(62, 17)
        Me.cbCPT.TabIndex = 4
        Me.cbCPT.Text = "&Compte"
        Me.ToolTip1.SetToolTip(Me.cbCPT, "Interrogation par compte de nomenclature")
        Me.cbCPT.UseVisualStyleBackColor = True
        '
        'cbRUB
        '
        Me.cbRUB.AutoSize = True
        Me.cbRUB.Location = New System.Drawing.Point(15, 36)
        Me.cbRUB.Name = "cbRUB"
        Me.cbRUB.Size = New System.Drawing.Size(69, 17)
        Me.cbRUB.TabIndex = 2
        Me.cbRUB.Text = "&Rubrique"
        Me.ToolTip1.SetToolTip(Me.cbRUB, "Interrogation par rubrique de la 2035")
        Me.cbRUB.UseVisualStyleBackColor = True
        '
        'cDAT1
        '
        Me.cDAT1.agDateValue = CType(resources.GetObject("cDAT1.agDateValue"), Object)
        Me.cDAT1.agLibelle = ""
        Me.cDAT1.agMode = Valreren.Skin1.ctrlDate.eMode.ModeExerciceEnCoursAnneeEnCours
        Me.cDAT1.agModeLibelle = Valreren.Skin1.ctrlDate.eModeLibelle.JourSemaine
        Me.cDAT1.agObligatoire = True
        Me.cDAT1.agTextValue = ""
        Me.cDAT1.agXlibelle = 103
        Me.ErrorProvider1.SetError(Me.cDAT1, "Erreur")
        Me.ErrorProvider1.SetIconAlignment(Me.cDAT1, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cDAT1, 5)
        Me.cDAT1.Location = New System.Drawing.Point(110, 10)
        Me.cDAT1.Name = "cDAT1"
        Me.cDAT1.Size = New System.Drawing.Size(96, 22)
        Me.cDAT1.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.cDAT1, "Date de début pour la prise en compte des écritures à afficher")
        '
        'cDAT2
        '
        Me.cDAT2.agDateValue = CType(resources.GetObject("cDAT2.agDateValue"), Object)
        Me.cDAT2.agLibelle = ""
        Me.cDAT2.agMode = Valreren.Skin1.ctrlDate.eMode.ModeExerciceEnCoursAnneeEnCours
        Me.cDAT2.agModeLibelle = Valreren.Skin1.ctrlDate.eModeLibelle.JourSemaine
        Me.cDAT2.agObligatoire = True
        Me.cDAT2.agTextValue = ""
        Me.cDAT2.agXlibelle = 103
        Me.ErrorProvider1.SetError(Me.cDAT2, "Erreur")
        Me.ErrorProvider1.SetIconAlignment(Me.cDAT2, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cDAT2, 5)
        Me.cDAT2.Location = New System.Drawing.Point(283, 10)
        Me.cDAT2.Name = "cDAT2"
        Me.cDAT2.Size = New System.Drawing.Size(96, 22)
        Me.cDAT2.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.cDAT2, "Date de fin pour la prise en compte des écritures à afficher")
        '
        'btnModifier
        '
        Me.btnModifier.agTextColor = System.Drawing.SystemColors.ControlText
        Me.btnModifier.agTexte = "&Modifier"
        Me.btnModifier.agTooltipText = ""
        Me.btnModifier.Location = New System.Drawing.Point(215, 210)
        Me.btnModifier.Name = "btnModifier"
        Me.btnModifier.Size = New System.Drawing.Size(89, 45)
        Me.btnModifier.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.btnModifier, "Permet de modifier un enregistrement existant")
        Me.btnModifier.Visible = False
        '
        'CtrlTotaux1
        '
        Me.CtrlTotaux1.agTactif = True
        Me.CtrlTotaux1.Location = New System.Drawing.Point(11, 210)
        Me.CtrlTotaux1.Name = "CtrlTotaux1"
        Me.CtrlTotaux1.Size = New System.Drawing.Size(105, 45)
        Me.CtrlTotaux1.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.CtrlTotaux1, "Affiche un calcul récapitulatif par rubrique et/ou par compte")
        '
        'cRUB
        '
        Me.cRUB.agAutoriserGRAP = False
        Me.cRUB.agAvecLibelle = True
        Me.cRUB.agLargeurSaisie = 70
        Me.cRUB.agLibelle = ""
        Me.cRUB.agMode = Valreren.Skin1.ctrlListe.eMode.RubriquesComptables
        Me.cRUB.agObligatoire = False
        Me.cRUB.agRepositionnementListe = True
        Me.cRUB.agSelection = "CLE <> 'SIG'"
        Me.cRUB.agValue = ""
        Me.cRUB.agXlibelle = 115
        Me.ErrorProvider1.SetError(Me.cRUB, "Erreur")
        Me.ErrorProvider1.SetIconAlignment(Me.cRUB, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cRUB, 5)
        Me.cRUB.Location = New System.Drawing.Point(110, 37)
        Me.cRUB.Name = "cRUB"
        Me.cRUB.Size = New System.Drawing.Size(336, 21)
        Me.cRUB.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.cRUB, "Table des rubriques : bouton droit de la souris, Ctrl-Entrée ou clic sur l'icône l" & _
        "iste")
        '
        'cCPT
        '
        Me.cCPT.agAutoriserGRAP = False
        Me.cCPT.agAvecLibelle = True
        Me.cCPT.agLargeurSaisie = 70
        Me.cCPT.agLibelle = ""
        Me.cCPT.agMode = Valreren.Skin1.ctrlListe.eMode.CompteNomenclature
        Me.cCPT.agObligatoire = False
        Me.cCPT.agRepositionnementListe = True
        Me.cCPT.agSelection = ""
        Me.cCPT.agValue = ""
        Me.cCPT.agXlibelle = 115
        Me.ErrorProvider1.SetError(Me.cCPT, "Erreur")
        Me.ErrorProvider1.SetIconAlignment(Me.cCPT, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cCPT, 5)
        Me.cCPT.Location = New System.Drawing.Point(110, 63)
        Me.cCPT.Name = "cCPT"
        Me.cCPT.Size = New System.Drawing.Size(336, 21)
        Me.cCPT.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.cCPT, "Table des comptes : bouton droit de la souris, Ctrl-Entrée ou clic sur l'icône lis" & _
        "te")
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(31, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(54, 13)
        Me.Label2.TabIndex = 1014
        Me.Label2.Text = "Depuis le "
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(212, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(46, 13)
        Me.Label3.TabIndex = 1016
        Me.Label3.Text = "jusqu'au"
        '
        'lblRR
        '
        Me.lblRR.AutoSize = True
        Me.lblRR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRR.Location = New System.Drawing.Point(396, 219)
        Me.lblRR.Name = "lblRR"
        Me.lblRR.Size = New System.Drawing.Size(68, 13)
        Me.lblRR.TabIndex = 1017
        Me.lblRR.Text = "Report réel : "
        '
        'lblRF
        '
        Me.lblRF.AutoSize = True
        Me.lblRF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRF.Location = New System.Drawing.Point(396, 238)
        Me.lblRF.Name = "lblRF"
        Me.lblRF.Size = New System.Drawing.Size(72, 13)
        Me.lblRF.TabIndex = 1018
        Me.lblRF.Text = "Report fiscal :"
        '
        'lblReportR
        '
        Me.lblReportR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReportR.Location = New System.Drawing.Point(477, 219)
        Me.lblReportR.Name = "lblReportR"
        Me.lblReportR.Size = New System.Drawing.Size(85, 14)
        Me.lblReportR.TabIndex = 1019
        Me.lblReportR.Text = "0.00 €"
        Me.lblReportR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblReportF
        '
        Me.lblReportF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReportF.Location = New System.Drawing.Point(474, 238)
        Me.lblReportF.Name = "lblReportF"
        Me.lblReportF.Size = New System.Drawing.Size(88, 14)
        Me.lblReportF.TabIndex = 1020
        Me.lblReportF.Text = "0.00 €"
        Me.lblReportF.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmInterrogationCompteRubrique
        '
        Me.ClientSize = New System.Drawing.Size(709, 263)
        Me.Controls.Add(Me.lblReportF)
        Me.Controls.Add(Me.lblReportR)
        Me.Controls.Add(Me.lblRF)
        Me.Controls.Add(Me.lblRR)
        Me.Controls.Add(Me.cbCPT)
        Me.Controls.Add(Me.cbRUB)
        Me.Controls.Add(Me.CtrlTotaux1)
        Me.Controls.Add(Me.cCPT)
        Me.Controls.Add(Me.cRUB)
        Me.Controls.Add(Me.cDAT2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cDAT1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnModifier)
        Me.Controls.Add(Me.dg)
        Me.Controls.Add(Me.pnlEcritures)
        Me.Controls.Add(Me.CtrlExit1)
        Me.HelpProvider1.SetHelpKeyword(Me, "Interrogation par compte de la nomenclature")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.KeyPreview = True
        Me.Name = "frmInterrogationCompteRubrique"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Controls.SetChildIndex(Me.CtrlExit1, 0)
        Me.Controls.SetChildIndex(Me.pnlEcritures, 0)
        Me.Controls.SetChildIndex(Me.dg, 0)
        Me.Controls.SetChildIndex(Me.btnModifier, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.cDAT1, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.cDAT2, 0)
        Me.Controls.SetChildIndex(Me.cRUB, 0)
        Me.Controls.SetChildIndex(Me.cCPT, 0)
        Me.Controls.SetChildIndex(Me.CtrlTotaux1, 0)
        Me.Controls.SetChildIndex(Me.cbRUB, 0)
        Me.Controls.SetChildIndex(Me.cbCPT, 0)
        Me.Controls.SetChildIndex(Me.lblRR, 0)
        Me.Controls.SetChildIndex(Me.lblRF, 0)
        Me.Controls.SetChildIndex(Me.lblReportR, 0)
        Me.Controls.SetChildIndex(Me.lblReportF, 0)
        Me.pnlEcritures.ResumeLayout(False)
        Me.pnlEcritures.PerformLayout()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


    Friend WithEvents pnlEcritures As Valreren.Skin1.myPanel
    Friend WithEvents rbALL As Valreren.Skin1.myRadioButton
    Friend WithEvents rbECR As Valreren.Skin1.myRadioButton
    Friend WithEvents rbBRO As Valreren.Skin1.myRadioButton
    Friend WithEvents dg As System.Windows.Forms.DataGridView
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents TimerRecherche As System.Windows.Forms.Timer
    Friend WithEvents btnModifier As Valreren.Skin1.ctrlBoutonEncadre
    Friend WithEvents cDAT2 As Valreren.Skin1.ctrlDate
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cDAT1 As Valreren.Skin1.ctrlDate
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cCPT As Valreren.Skin1.ctrlListe
    Friend WithEvents cRUB As Valreren.Skin1.ctrlListe
    Friend WithEvents CtrlTotaux1 As Valreren.Skin1.ctrlTotaux
    Friend WithEvents cbCPT As Valreren.Skin1.myCheckBox
    Friend WithEvents cbRUB As Valreren.Skin1.myCheckBox
    Friend WithEvents lblReportF As System.Windows.Forms.Label
    Friend WithEvents lblReportR As System.Windows.Forms.Label
    Friend WithEvents lblRF As System.Windows.Forms.Label
    Friend WithEvents lblRR As System.Windows.Forms.Label
    Friend WithEvents Column16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
