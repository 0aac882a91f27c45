<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPointage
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPointage))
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
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.CtrlExit1 = New Valreren.Skin1.ctrlExit()
        Me.pnlEcritures = New Valreren.Skin1.myPanel()
        Me.rbALL = New Valreren.Skin1.myRadioButton()
        Me.rbNPNT = New Valreren.Skin1.myRadioButton()
        Me.rbPNT = New Valreren.Skin1.myRadioButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cDAT1 = New Valreren.Skin1.ctrlDate()
        Me.cDAT2 = New Valreren.Skin1.ctrlDate()
        Me.cPNT = New Valreren.Skin1.ctrlDate()
        Me.cCTP = New Valreren.Skin1.ctrlCpteTres()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.TimerRecherche = New System.Windows.Forms.Timer(Me.components)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblRR = New System.Windows.Forms.Label()
        Me.lblReport = New System.Windows.Forms.Label()
        Me.dg = New System.Windows.Forms.DataGridView()
        Me.Column16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.pnlSolde = New Valreren.Skin1.myPanel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblSoldeT = New System.Windows.Forms.Label()
        Me.lblSoldeN = New System.Windows.Forms.Label()
        Me.lblSoldeP = New System.Windows.Forms.Label()
        Me.cDepointer = New System.Windows.Forms.Button()
        Me.pnlEcritures.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSolde.SuspendLayout()
        Me.SuspendLayout()
        '
        'CtrlExit1
        '
        Me.CtrlExit1.Location = New System.Drawing.Point(723, 204)
        Me.CtrlExit1.Name = "CtrlExit1"
        Me.CtrlExit1.Size = New System.Drawing.Size(56, 44)
        Me.CtrlExit1.TabIndex = 6
        '
        'pnlEcritures
        '
        Me.pnlEcritures.agBorderStyle3D = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.pnlEcritures.agRoundCornerRadius = 0
        Me.pnlEcritures.Controls.Add(Me.rbALL)
        Me.pnlEcritures.Controls.Add(Me.rbNPNT)
        Me.pnlEcritures.Controls.Add(Me.rbPNT)
        Me.pnlEcritures.Location = New System.Drawing.Point(499, 10)
        Me.pnlEcritures.Name = "pnlEcritures"
        Me.pnlEcritures.Size = New System.Drawing.Size(152, 74)
        Me.pnlEcritures.TabIndex = 4
        '
        'rbALL
        '
        Me.rbALL.AutoSize = True
        Me.rbALL.Location = New System.Drawing.Point(13, 49)
        Me.rbALL.Name = "rbALL"
        Me.rbALL.Size = New System.Drawing.Size(117, 17)
        Me.rbALL.TabIndex = 2
        Me.rbALL.Text = "&Toutes les écritures"
        Me.ToolTip1.SetToolTip(Me.rbALL, "Affiche toutes les écritures")
        Me.rbALL.UseVisualStyleBackColor = True
        '
        'rbNPNT
        '
        Me.rbNPNT.AutoSize = True
        Me.rbNPNT.Checked = True
        Me.rbNPNT.Location = New System.Drawing.Point(13, 27)
        Me.rbNPNT.Name = "rbNPNT"
        Me.rbNPNT.Size = New System.Drawing.Size(130, 17)
        Me.rbNPNT.TabIndex = 1
        Me.rbNPNT.TabStop = True
        Me.rbNPNT.Text = "Ecritures &non pointées"
        Me.ToolTip1.SetToolTip(Me.rbNPNT, "Affiche uniquement les écritures non pointées")
        Me.rbNPNT.UseVisualStyleBackColor = True
        '
        'rbPNT
        '
        Me.rbPNT.AutoSize = True
        Me.rbPNT.Location = New System.Drawing.Point(13, 5)
        Me.rbPNT.Name = "rbPNT"
        Me.rbPNT.Size = New System.Drawing.Size(109, 17)
        Me.rbPNT.TabIndex = 0
        Me.rbPNT.Text = "Ecritures &pointées"
        Me.ToolTip1.SetToolTip(Me.rbPNT, "Affiche uniquement les écritures déjà pointées")
        Me.rbPNT.UseVisualStyleBackColor = True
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
        Me.cDAT1.Location = New System.Drawing.Point(143, 10)
        Me.cDAT1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cDAT1.Name = "cDAT1"
        Me.cDAT1.Size = New System.Drawing.Size(96, 22)
        Me.cDAT1.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.cDAT1, "Date de début pour la prise en compte des écritures à pointer")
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
        Me.cDAT2.Location = New System.Drawing.Point(316, 10)
        Me.cDAT2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cDAT2.Name = "cDAT2"
        Me.cDAT2.Size = New System.Drawing.Size(96, 22)
        Me.cDAT2.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.cDAT2, "Date de fin pour la prise en compte des écritures à pointer")
        '
        'cPNT
        '
        Me.cPNT.agDateValue = CType(resources.GetObject("cPNT.agDateValue"), Object)
        Me.cPNT.agLibelle = ""
        Me.cPNT.agMode = Valreren.Skin1.ctrlDate.eMode.ModeExerciceEnCoursAnneeEnCours
        Me.cPNT.agModeLibelle = Valreren.Skin1.ctrlDate.eModeLibelle.JourSemaine
        Me.cPNT.agObligatoire = True
        Me.cPNT.agTextValue = ""
        Me.cPNT.agXlibelle = 103
        Me.ErrorProvider1.SetError(Me.cPNT, "Erreur")
        Me.ErrorProvider1.SetIconAlignment(Me.cPNT, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cPNT, 5)
        Me.cPNT.Location = New System.Drawing.Point(143, 63)
        Me.cPNT.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cPNT.Name = "cPNT"
        Me.cPNT.Size = New System.Drawing.Size(96, 22)
        Me.cPNT.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.cPNT, "Saisissez ici la date de pointage des écritures")
        '
        'cCTP
        '
        Me.cCTP.agAutoriserLesDesactives = False
        Me.cCTP.agLibelle = ""
        Me.cCTP.agValeursAutorisees = "012345679"
        Me.cCTP.agValue = ""
        Me.cCTP.agXlibelle = 110
        Me.ErrorProvider1.SetError(Me.cCTP, "x")
        Me.HelpProvider1.SetHelpKeyword(Me.cCTP, "Compte de trésorerie de l'écriture")
        Me.HelpProvider1.SetHelpNavigator(Me.cCTP, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.ErrorProvider1.SetIconAlignment(Me.cCTP, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cCTP, 5)
        Me.cCTP.Location = New System.Drawing.Point(143, 36)
        Me.cCTP.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cCTP.Name = "cCTP"
        Me.HelpProvider1.SetShowHelp(Me.cCTP, True)
        Me.cCTP.Size = New System.Drawing.Size(295, 21)
        Me.cCTP.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.cCTP, "Choisissez ici le compte de trésorerie dont vous voulez pointer les écritures")
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(97, 13)
        Me.Label2.TabIndex = 1014
        Me.Label2.Text = "Pointage depuis le "
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(245, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(46, 13)
        Me.Label3.TabIndex = 1016
        Me.Label3.Text = "jusqu'au"
        '
        'lblRR
        '
        Me.lblRR.AutoSize = True
        Me.lblRR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRR.Location = New System.Drawing.Point(28, 220)
        Me.lblRR.Name = "lblRR"
        Me.lblRR.Size = New System.Drawing.Size(48, 13)
        Me.lblRR.TabIndex = 1017
        Me.lblRR.Text = "Report : "
        '
        'lblReport
        '
        Me.lblReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReport.Location = New System.Drawing.Point(82, 220)
        Me.lblReport.Name = "lblReport"
        Me.lblReport.Size = New System.Drawing.Size(112, 14)
        Me.lblReport.TabIndex = 1019
        Me.lblReport.Text = "0.00 €"
        Me.lblReport.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dg
        '
        Me.dg.AllowUserToAddRows = False
        Me.dg.AllowUserToDeleteRows = False
        Me.dg.AllowUserToOrderColumns = True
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
        Me.dg.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column16, Me.Column1, Me.Column2, Me.Column3, Me.Column7, Me.Column8, Me.Column10, Me.Column4, Me.Column6, Me.Column12, Me.Column9, Me.Column13, Me.Column5, Me.Column11, Me.Column14})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg.DefaultCellStyle = DataGridViewCellStyle2
        Me.dg.Location = New System.Drawing.Point(11, 91)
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
        Me.dg.Size = New System.Drawing.Size(766, 102)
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
        'Column10
        '
        Me.Column10.DataPropertyName = "PNT"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column10.DefaultCellStyle = DataGridViewCellStyle7
        Me.Column10.HeaderText = "#"
        Me.Column10.Name = "Column10"
        Me.Column10.ReadOnly = True
        Me.Column10.Width = 44
        '
        'Column4
        '
        Me.Column4.DataPropertyName = "MTER"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle8.Format = "N2"
        Me.Column4.DefaultCellStyle = DataGridViewCellStyle8
        Me.Column4.HeaderText = "Recette"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        '
        'Column6
        '
        Me.Column6.DataPropertyName = "MONR"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Column6.DefaultCellStyle = DataGridViewCellStyle9
        Me.Column6.HeaderText = "*"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        '
        'Column12
        '
        Me.Column12.DataPropertyName = "SOLDE"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle10.Format = "N2"
        Me.Column12.DefaultCellStyle = DataGridViewCellStyle10
        Me.Column12.HeaderText = "Solde"
        Me.Column12.Name = "Column12"
        Me.Column12.ReadOnly = True
        Me.Column12.Width = 17
        '
        'Column9
        '
        Me.Column9.DataPropertyName = "RLV"
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column9.DefaultCellStyle = DataGridViewCellStyle11
        Me.Column9.HeaderText = "Pointage"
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
        'Column5
        '
        Me.Column5.DataPropertyName = "TYP"
        Me.Column5.HeaderText = "TYP"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Visible = False
        '
        'Column11
        '
        Me.Column11.DataPropertyName = "TBL"
        Me.Column11.HeaderText = "TBL"
        Me.Column11.Name = "Column11"
        Me.Column11.ReadOnly = True
        Me.Column11.Visible = False
        '
        'Column14
        '
        Me.Column14.DataPropertyName = "PNT_ORI"
        Me.Column14.HeaderText = "PNT_ORI"
        Me.Column14.Name = "Column14"
        Me.Column14.ReadOnly = True
        Me.Column14.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 39)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 13)
        Me.Label1.TabIndex = 1024
        Me.Label1.Text = "Compte de trésorerie"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 66)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(89, 13)
        Me.Label4.TabIndex = 1025
        Me.Label4.Text = "Date de pointage"
        '
        'pnlSolde
        '
        Me.pnlSolde.agBorderStyle3D = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.pnlSolde.agRoundCornerRadius = 0
        Me.pnlSolde.Controls.Add(Me.Label7)
        Me.pnlSolde.Controls.Add(Me.Label6)
        Me.pnlSolde.Controls.Add(Me.Label5)
        Me.pnlSolde.Controls.Add(Me.lblSoldeT)
        Me.pnlSolde.Controls.Add(Me.lblSoldeN)
        Me.pnlSolde.Controls.Add(Me.lblSoldeP)
        Me.pnlSolde.Location = New System.Drawing.Point(248, 199)
        Me.pnlSolde.Name = "pnlSolde"
        Me.pnlSolde.Size = New System.Drawing.Size(372, 55)
        Me.pnlSolde.TabIndex = 1026
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(26, 36)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(171, 13)
        Me.Label7.TabIndex = 1025
        Me.Label7.Text = "Solde incluant toutes les écritures :"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(26, 21)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(169, 13)
        Me.Label6.TabIndex = 1024
        Me.Label6.Text = "Cumul des écritures non pointées :"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(26, 6)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(182, 13)
        Me.Label5.TabIndex = 1023
        Me.Label5.Text = "Solde incluant les écritures pointées :"
        '
        'lblSoldeT
        '
        Me.lblSoldeT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSoldeT.Location = New System.Drawing.Point(229, 36)
        Me.lblSoldeT.Name = "lblSoldeT"
        Me.lblSoldeT.Size = New System.Drawing.Size(112, 14)
        Me.lblSoldeT.TabIndex = 1022
        Me.lblSoldeT.Text = "0.00 €"
        Me.lblSoldeT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSoldeN
        '
        Me.lblSoldeN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSoldeN.Location = New System.Drawing.Point(229, 21)
        Me.lblSoldeN.Name = "lblSoldeN"
        Me.lblSoldeN.Size = New System.Drawing.Size(112, 14)
        Me.lblSoldeN.TabIndex = 1021
        Me.lblSoldeN.Text = "0.00 €"
        Me.lblSoldeN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSoldeP
        '
        Me.lblSoldeP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSoldeP.Location = New System.Drawing.Point(232, 5)
        Me.lblSoldeP.Name = "lblSoldeP"
        Me.lblSoldeP.Size = New System.Drawing.Size(109, 14)
        Me.lblSoldeP.TabIndex = 1020
        Me.lblSoldeP.Text = "0.00 €"
        Me.lblSoldeP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cDepointer
        '
        Me.cDepointer.Location = New System.Drawing.Point(247, 62)
        Me.cDepointer.Name = "cDepointer"
        Me.cDepointer.Size = New System.Drawing.Size(90, 22)
        Me.cDepointer.TabIndex = 1027
        Me.cDepointer.Text = "Dépointer"
        Me.cDepointer.UseVisualStyleBackColor = True
        '
        'frmPointage
        '
        Me.ClientSize = New System.Drawing.Size(789, 263)
        Me.Controls.Add(Me.cDepointer)
        Me.Controls.Add(Me.pnlSolde)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dg)
        Me.Controls.Add(Me.cCTP)
        Me.Controls.Add(Me.cPNT)
        Me.Controls.Add(Me.lblReport)
        Me.Controls.Add(Me.lblRR)
        Me.Controls.Add(Me.cDAT2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cDAT1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.pnlEcritures)
        Me.Controls.Add(Me.CtrlExit1)
        Me.HelpProvider1.SetHelpKeyword(Me, "Pointages caisse et banque(s)")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.KeyPreview = True
        Me.Name = "frmPointage"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Controls.SetChildIndex(Me.CtrlExit1, 0)
        Me.Controls.SetChildIndex(Me.pnlEcritures, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.cDAT1, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.cDAT2, 0)
        Me.Controls.SetChildIndex(Me.lblRR, 0)
        Me.Controls.SetChildIndex(Me.lblReport, 0)
        Me.Controls.SetChildIndex(Me.cPNT, 0)
        Me.Controls.SetChildIndex(Me.cCTP, 0)
        Me.Controls.SetChildIndex(Me.dg, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.Label4, 0)
        Me.Controls.SetChildIndex(Me.pnlSolde, 0)
        Me.Controls.SetChildIndex(Me.cDepointer, 0)
        Me.pnlEcritures.ResumeLayout(False)
        Me.pnlEcritures.PerformLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSolde.ResumeLayout(False)
        Me.pnlSolde.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CtrlExit1 As ctrlExit
    Friend WithEvents pnlEcritures As myPanel
    Friend WithEvents rbALL As myRadioButton
    Friend WithEvents rbNPNT As myRadioButton
    Friend WithEvents rbPNT As myRadioButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents TimerRecherche As System.Windows.Forms.Timer
    Friend WithEvents cDAT2 As ctrlDate
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cDAT1 As ctrlDate
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblReport As System.Windows.Forms.Label
    Friend WithEvents lblRR As System.Windows.Forms.Label
    Friend WithEvents cPNT As ctrlDate
    Friend WithEvents cCTP As ctrlCpteTres
    Friend WithEvents dg As System.Windows.Forms.DataGridView
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pnlSolde As myPanel
    Friend WithEvents lblSoldeT As System.Windows.Forms.Label
    Friend WithEvents lblSoldeN As System.Windows.Forms.Label
    Friend WithEvents lblSoldeP As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Column16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cDepointer As System.Windows.Forms.Button
End Class
