<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmActiviteJournaliere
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
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.CtrlTotaux1 = New Valreren.Skin1.ctrlTotaux
        Me.CtrlAMS1 = New Valreren.Skin1.ctrlAMS
        Me.nbreECR = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.CtrlMois1 = New Valreren.Skin1.ctrlMois
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CtrlExit1 = New Valreren.Skin1.ctrlExit
        Me.dg = New System.Windows.Forms.DataGridView
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column15 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column16 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column17 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CtrlPreviousNext1 = New Valreren.Skin1.ctrlPreviousNext
        Me.lbECR = New System.Windows.Forms.Label
        Me.CtrlAnnee1 = New Valreren.Skin1.ctrlAnnee
        Me.nbrePAT = New System.Windows.Forms.Label
        Me.lbPAT = New System.Windows.Forms.Label
        Me.CtrlPreviewPrint1 = New Valreren.Skin1.ctrlPreviewPrint
        Me.RaccourcisImpression = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.PrevisualiserToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Previsualiser2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ImprimerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Imprimer2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TabControl1.SuspendLayout()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RaccourcisImpression.SuspendLayout()
        Me.SuspendLayout()
        '
        'CtrlTotaux1
        '
        Me.CtrlTotaux1.agTactif = True
        Me.CtrlTotaux1.Location = New System.Drawing.Point(7, 400)
        Me.CtrlTotaux1.Name = "CtrlTotaux1"
        Me.CtrlTotaux1.Size = New System.Drawing.Size(105, 46)
        Me.CtrlTotaux1.TabIndex = 4
        Me.CtrlTotaux1.TabStop = False
        '
        'CtrlAMS1
        '
        Me.CtrlAMS1.agAactif = True
        Me.CtrlAMS1.agMactif = True
        Me.CtrlAMS1.agSactif = True
        Me.CtrlAMS1.Location = New System.Drawing.Point(403, 400)
        Me.CtrlAMS1.Name = "CtrlAMS1"
        Me.CtrlAMS1.Size = New System.Drawing.Size(278, 48)
        Me.CtrlAMS1.TabIndex = 7
        Me.CtrlAMS1.TabStop = False
        '
        'nbreECR
        '
        Me.nbreECR.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nbreECR.Location = New System.Drawing.Point(464, 7)
        Me.nbreECR.Name = "nbreECR"
        Me.nbreECR.Size = New System.Drawing.Size(44, 20)
        Me.nbreECR.TabIndex = 1019
        Me.nbreECR.Text = "0"
        '
        'TabPage2
        '
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(740, 334)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "02"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'CtrlMois1
        '
        Me.CtrlMois1.agValue = 1
        Me.CtrlMois1.Location = New System.Drawing.Point(133, 4)
        Me.CtrlMois1.Name = "CtrlMois1"
        Me.CtrlMois1.Size = New System.Drawing.Size(164, 24)
        Me.CtrlMois1.TabIndex = 1
        Me.CtrlMois1.TabStop = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.ItemSize = New System.Drawing.Size(24, 18)
        Me.TabControl1.Location = New System.Drawing.Point(7, 36)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.ShowToolTips = True
        Me.TabControl1.Size = New System.Drawing.Size(748, 360)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl1.TabIndex = 2
        Me.TabControl1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.TabControl1, "Un click sur l'entête de colonne pour un tri croissant, un autre click pour un tr" & _
                "i décroissant, click droit sur un élément d'écriture pour le modifier")
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Transparent
        Me.TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(740, 334)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "01"
        Me.ToolTip1.SetToolTip(Me.TabPage1, "1")
        Me.TabPage1.ToolTipText = "2"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ShowAlways = True
        Me.ToolTip1.ToolTipTitle = "Aide"
        '
        'CtrlExit1
        '
        Me.CtrlExit1.Location = New System.Drawing.Point(699, 400)
        Me.CtrlExit1.Name = "CtrlExit1"
        Me.CtrlExit1.Size = New System.Drawing.Size(56, 44)
        Me.CtrlExit1.TabIndex = 8
        Me.CtrlExit1.TabStop = False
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
        Me.dg.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column6, Me.Column7, Me.Column8, Me.Column9, Me.Column10, Me.Column11, Me.Column12, Me.Column15, Me.Column13, Me.Column14, Me.Column16, Me.Column17})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg.DefaultCellStyle = DataGridViewCellStyle2
        Me.dg.Location = New System.Drawing.Point(13, 58)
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
        Me.dg.Size = New System.Drawing.Size(735, 328)
        Me.dg.TabIndex = 3
        '
        'Column1
        '
        Me.Column1.DataPropertyName = "SYSNUM"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.LightGray
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle4
        Me.Column1.HeaderText = ""
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 22
        '
        'Column2
        '
        Me.Column2.DataPropertyName = "LIB"
        Me.Column2.HeaderText = "Nom"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 163
        '
        'Column3
        '
        Me.Column3.DataPropertyName = "REF"
        Me.Column3.HeaderText = "Réf."
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Width = 38
        '
        'Column4
        '
        Me.Column4.DataPropertyName = "TIE"
        Me.Column4.HeaderText = "T.-P."
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Width = 45
        '
        'Column5
        '
        Me.Column5.DataPropertyName = "ACT"
        Me.Column5.HeaderText = "Acte"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Width = 53
        '
        'Column6
        '
        Me.Column6.DataPropertyName = "COE"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle5.Format = "0.00"
        Me.Column6.DefaultCellStyle = DataGridViewCellStyle5
        Me.Column6.HeaderText = "Coeff."
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Width = 35
        '
        'Column7
        '
        Me.Column7.DataPropertyName = "MTE"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle6.Format = "N2"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.Column7.DefaultCellStyle = DataGridViewCellStyle6
        Me.Column7.HeaderText = "Montant"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.Width = 69
        '
        'Column8
        '
        Me.Column8.DataPropertyName = "MON"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Column8.DefaultCellStyle = DataGridViewCellStyle7
        Me.Column8.HeaderText = "*"
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        Me.Column8.Width = 14
        '
        'Column9
        '
        Me.Column9.DataPropertyName = "AUT"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle8.Format = "N2"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.Column9.DefaultCellStyle = DataGridViewCellStyle8
        Me.Column9.HeaderText = "Dt autre"
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        Me.Column9.Width = 52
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
        'Column11
        '
        Me.Column11.DataPropertyName = "RUB"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Column11.DefaultCellStyle = DataGridViewCellStyle10
        Me.Column11.HeaderText = "Rb"
        Me.Column11.Name = "Column11"
        Me.Column11.ReadOnly = True
        Me.Column11.Width = 23
        '
        'Column12
        '
        Me.Column12.DataPropertyName = "CTP"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Column12.DefaultCellStyle = DataGridViewCellStyle11
        Me.Column12.HeaderText = "T"
        Me.Column12.Name = "Column12"
        Me.Column12.ReadOnly = True
        Me.Column12.Width = 17
        '
        'Column15
        '
        Me.Column15.DataPropertyName = "PNT"
        Me.Column15.HeaderText = "#"
        Me.Column15.Name = "Column15"
        Me.Column15.ReadOnly = True
        Me.Column15.Width = 15
        '
        'Column13
        '
        Me.Column13.DataPropertyName = "V"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Wingdings", 12.0!)
        Me.Column13.DefaultCellStyle = DataGridViewCellStyle12
        Me.Column13.HeaderText = "V"
        Me.Column13.Name = "Column13"
        Me.Column13.ReadOnly = True
        Me.Column13.Width = 53
        '
        'Column14
        '
        Me.Column14.DataPropertyName = "RLV"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle13.Format = "dd/MM/yyyy"
        Me.Column14.DefaultCellStyle = DataGridViewCellStyle13
        Me.Column14.HeaderText = "Relevé"
        Me.Column14.Name = "Column14"
        Me.Column14.ReadOnly = True
        Me.Column14.Width = 72
        '
        'Column16
        '
        Me.Column16.DataPropertyName = "ID"
        Me.Column16.HeaderText = "ID"
        Me.Column16.Name = "Column16"
        Me.Column16.ReadOnly = True
        Me.Column16.Visible = False
        '
        'Column17
        '
        Me.Column17.DataPropertyName = "GRP"
        Me.Column17.HeaderText = "GRP"
        Me.Column17.Name = "Column17"
        Me.Column17.ReadOnly = True
        Me.Column17.Visible = False
        '
        'CtrlPreviousNext1
        '
        Me.CtrlPreviousNext1.agNextActive = True
        Me.CtrlPreviousNext1.agPreviousActive = True
        Me.CtrlPreviousNext1.Location = New System.Drawing.Point(133, 400)
        Me.CtrlPreviousNext1.Name = "CtrlPreviousNext1"
        Me.CtrlPreviousNext1.Size = New System.Drawing.Size(92, 44)
        Me.CtrlPreviousNext1.TabIndex = 5
        Me.CtrlPreviousNext1.TabStop = False
        '
        'lbECR
        '
        Me.lbECR.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbECR.Location = New System.Drawing.Point(334, 7)
        Me.lbECR.Name = "lbECR"
        Me.lbECR.Size = New System.Drawing.Size(124, 20)
        Me.lbECR.TabIndex = 1018
        Me.lbECR.Text = "Réglements : "
        Me.lbECR.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'CtrlAnnee1
        '
        Me.CtrlAnnee1.agMode = Valreren.Skin1.ctrlAnnee.eMODE.ModeExercicesArchivesAnneeEnCours
        Me.CtrlAnnee1.agValue = "2007"
        Me.CtrlAnnee1.Location = New System.Drawing.Point(7, 4)
        Me.CtrlAnnee1.Name = "CtrlAnnee1"
        Me.CtrlAnnee1.Size = New System.Drawing.Size(120, 24)
        Me.CtrlAnnee1.TabIndex = 0
        Me.CtrlAnnee1.TabStop = False
        '
        'nbrePAT
        '
        Me.nbrePAT.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nbrePAT.Location = New System.Drawing.Point(621, 7)
        Me.nbrePAT.Name = "nbrePAT"
        Me.nbrePAT.Size = New System.Drawing.Size(44, 20)
        Me.nbrePAT.TabIndex = 1026
        Me.nbrePAT.Text = "0"
        '
        'lbPAT
        '
        Me.lbPAT.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbPAT.Location = New System.Drawing.Point(518, 7)
        Me.lbPAT.Name = "lbPAT"
        Me.lbPAT.Size = New System.Drawing.Size(97, 20)
        Me.lbPAT.TabIndex = 1025
        Me.lbPAT.Text = "Patients : "
        Me.lbPAT.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'CtrlPreviewPrint1
        '
        Me.CtrlPreviewPrint1.agPreviewActif = True
        Me.CtrlPreviewPrint1.agPrintActif = True
        Me.CtrlPreviewPrint1.Location = New System.Drawing.Point(262, 400)
        Me.CtrlPreviewPrint1.Name = "CtrlPreviewPrint1"
        Me.CtrlPreviewPrint1.Size = New System.Drawing.Size(105, 46)
        Me.CtrlPreviewPrint1.TabIndex = 6
        '
        'RaccourcisImpression
        '
        Me.RaccourcisImpression.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrevisualiserToolStripMenuItem, Me.Previsualiser2ToolStripMenuItem, Me.ImprimerToolStripMenuItem, Me.Imprimer2ToolStripMenuItem})
        Me.RaccourcisImpression.Name = "RaccourcisImpression"
        Me.RaccourcisImpression.Size = New System.Drawing.Size(184, 114)
        '
        'PrevisualiserToolStripMenuItem
        '
        Me.PrevisualiserToolStripMenuItem.Name = "PrevisualiserToolStripMenuItem"
        Me.PrevisualiserToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.PrevisualiserToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.PrevisualiserToolStripMenuItem.Text = "Previsualiser"
        '
        'Previsualiser2ToolStripMenuItem
        '
        Me.Previsualiser2ToolStripMenuItem.Name = "Previsualiser2ToolStripMenuItem"
        Me.Previsualiser2ToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F6
        Me.Previsualiser2ToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.Previsualiser2ToolStripMenuItem.Text = "Previsualiser 2"
        '
        'ImprimerToolStripMenuItem
        '
        Me.ImprimerToolStripMenuItem.Name = "ImprimerToolStripMenuItem"
        Me.ImprimerToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.I), System.Windows.Forms.Keys)
        Me.ImprimerToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.ImprimerToolStripMenuItem.Text = "Imprimer"
        '
        'Imprimer2ToolStripMenuItem
        '
        Me.Imprimer2ToolStripMenuItem.Name = "Imprimer2ToolStripMenuItem"
        Me.Imprimer2ToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F7
        Me.Imprimer2ToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.Imprimer2ToolStripMenuItem.Text = "Imprimer 2"
        '
        'frmActiviteJournaliere
        '
        Me.ClientSize = New System.Drawing.Size(762, 452)
        Me.ContextMenuStrip = Me.RaccourcisImpression
        Me.Controls.Add(Me.nbrePAT)
        Me.Controls.Add(Me.lbPAT)
        Me.Controls.Add(Me.dg)
        Me.Controls.Add(Me.CtrlPreviewPrint1)
        Me.Controls.Add(Me.CtrlTotaux1)
        Me.Controls.Add(Me.nbreECR)
        Me.Controls.Add(Me.CtrlAMS1)
        Me.Controls.Add(Me.CtrlMois1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.CtrlExit1)
        Me.Controls.Add(Me.lbECR)
        Me.Controls.Add(Me.CtrlAnnee1)
        Me.Controls.Add(Me.CtrlPreviousNext1)
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.KeyPreview = True
        Me.Name = "frmActiviteJournaliere"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "(Activité journalière)"
        Me.Controls.SetChildIndex(Me.CtrlPreviousNext1, 0)
        Me.Controls.SetChildIndex(Me.CtrlAnnee1, 0)
        Me.Controls.SetChildIndex(Me.lbECR, 0)
        Me.Controls.SetChildIndex(Me.CtrlExit1, 0)
        Me.Controls.SetChildIndex(Me.TabControl1, 0)
        Me.Controls.SetChildIndex(Me.CtrlMois1, 0)
        Me.Controls.SetChildIndex(Me.CtrlAMS1, 0)
        Me.Controls.SetChildIndex(Me.nbreECR, 0)
        Me.Controls.SetChildIndex(Me.CtrlTotaux1, 0)
        Me.Controls.SetChildIndex(Me.CtrlPreviewPrint1, 0)
        Me.Controls.SetChildIndex(Me.dg, 0)
        Me.Controls.SetChildIndex(Me.lbPAT, 0)
        Me.Controls.SetChildIndex(Me.nbrePAT, 0)
        Me.TabControl1.ResumeLayout(False)
        CType(Me.dg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RaccourcisImpression.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CtrlTotaux1 As Valreren.Skin1.ctrlTotaux
    Friend WithEvents CtrlAMS1 As Valreren.Skin1.ctrlAMS
    Friend WithEvents nbreECR As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents CtrlMois1 As Valreren.Skin1.ctrlMois
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents CtrlExit1 As Valreren.Skin1.ctrlExit
    Friend WithEvents dg As System.Windows.Forms.DataGridView
    Friend WithEvents CtrlPreviousNext1 As Valreren.Skin1.ctrlPreviousNext
    Friend WithEvents lbECR As System.Windows.Forms.Label
    Friend WithEvents CtrlAnnee1 As Valreren.Skin1.ctrlAnnee
    Friend WithEvents nbrePAT As System.Windows.Forms.Label
    Friend WithEvents lbPAT As System.Windows.Forms.Label
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CtrlPreviewPrint1 As Valreren.Skin1.ctrlPreviewPrint
    Friend WithEvents RaccourcisImpression As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents PrevisualiserToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Previsualiser2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImprimerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Imprimer2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
