<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTraitementTP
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
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.CtrlExit1 = New Valreren.Skin1.ctrlExit()
        Me.dg = New System.Windows.Forms.DataGridView()
        Me.Column16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnContinuer = New Valreren.Skin1.ctrlBoutonEncadre()
        Me.cTIE = New Valreren.Skin1.ctrlListe()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.TimerRecherche = New System.Windows.Forms.Timer(Me.components)
        Me.ctrlSelection = New Valreren.Skin1.ctrlDeuxBoutons()
        Me.txtCUMUL = New System.Windows.Forms.Label()
        Me.txtTOT = New System.Windows.Forms.Label()
        Me.lblCUMUL = New System.Windows.Forms.Label()
        Me.lblTOT = New System.Windows.Forms.Label()
        Me.txtNBRE = New System.Windows.Forms.Label()
        Me.lblNBRE = New System.Windows.Forms.Label()
        Me.lblSelection = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CtrlExit1
        '
        Me.CtrlExit1.Location = New System.Drawing.Point(641, 210)
        Me.CtrlExit1.Name = "CtrlExit1"
        Me.CtrlExit1.Size = New System.Drawing.Size(56, 44)
        Me.CtrlExit1.TabIndex = 4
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
        Me.dg.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column16, Me.Column1, Me.Column2, Me.Column3, Me.Column6, Me.Column10, Me.Column11, Me.Column7, Me.Column4, Me.Column13})
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg.DefaultCellStyle = DataGridViewCellStyle9
        Me.dg.Location = New System.Drawing.Point(11, 38)
        Me.dg.Name = "dg"
        Me.dg.ReadOnly = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dg.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dg.RowHeadersVisible = False
        Me.dg.RowTemplate.Height = 18
        Me.dg.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dg.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dg.Size = New System.Drawing.Size(686, 164)
        Me.dg.TabIndex = 1
        '
        'Column16
        '
        Me.Column16.DataPropertyName = "FLA"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column16.DefaultCellStyle = DataGridViewCellStyle3
        Me.Column16.HeaderText = ""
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
        Me.Column2.HeaderText = "Nom"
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
        'Column6
        '
        Me.Column6.DataPropertyName = "ACT"
        Me.Column6.HeaderText = "Acte"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        '
        'Column10
        '
        Me.Column10.DataPropertyName = "COE"
        DataGridViewCellStyle4.Format = "N1"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.Column10.DefaultCellStyle = DataGridViewCellStyle4
        Me.Column10.HeaderText = "Coeff."
        Me.Column10.Name = "Column10"
        Me.Column10.ReadOnly = True
        '
        'Column11
        '
        Me.Column11.DataPropertyName = "CPT"
        Me.Column11.HeaderText = "Compte"
        Me.Column11.Name = "Column11"
        Me.Column11.ReadOnly = True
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
        'Column4
        '
        Me.Column4.HeaderText = ""
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        '
        'Column13
        '
        Me.Column13.DataPropertyName = "ID"
        Me.Column13.HeaderText = "ID"
        Me.Column13.Name = "Column13"
        Me.Column13.ReadOnly = True
        Me.Column13.Visible = False
        '
        'btnContinuer
        '
        Me.btnContinuer.agTextColor = System.Drawing.SystemColors.ControlText
        Me.btnContinuer.agTexte = "&Continuer"
        Me.btnContinuer.agTooltipText = ""
        Me.btnContinuer.Enabled = False
        Me.btnContinuer.Location = New System.Drawing.Point(546, 210)
        Me.btnContinuer.Name = "btnContinuer"
        Me.btnContinuer.Size = New System.Drawing.Size(89, 44)
        Me.btnContinuer.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.btnContinuer, "Lance la suite du traitement")
        '
        'cTIE
        '
        Me.cTIE.agAutoriserGRAP = False
        Me.cTIE.agAvecLibelle = True
        Me.cTIE.agLargeurSaisie = 68
        Me.cTIE.agLibelle = "DefTypeTPObligatoire"
        Me.cTIE.agMode = Valreren.Skin1.ctrlListe.eMode.TypeTP
        Me.cTIE.agObligatoire = False
        Me.cTIE.agPasDeBouton = False
        Me.cTIE.agRepositionnementListe = True
        Me.cTIE.agSelection = ""
        Me.cTIE.agValue = ""
        Me.cTIE.agXlibelle = 110
        Me.ErrorProvider1.SetError(Me.cTIE, "x")
        Me.HelpProvider1.SetHelpKeyword(Me.cTIE, "")
        Me.ErrorProvider1.SetIconAlignment(Me.cTIE, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cTIE, 5)
        Me.cTIE.Location = New System.Drawing.Point(138, 8)
        Me.cTIE.Name = "cTIE"
        Me.HelpProvider1.SetShowHelp(Me.cTIE, True)
        Me.cTIE.Size = New System.Drawing.Size(361, 22)
        Me.cTIE.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.cTIE, "Table des tiers payant : bouton droit de la souris, Ctrl-Entrée ou clic sur l'icôn" & _
        "e liste")
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'ctrlSelection
        '
        Me.ctrlSelection.agBouton1Actif = True
        Me.ctrlSelection.agBouton2Actif = True
        Me.ctrlSelection.agDistanceBoutons = 8
        Me.ctrlSelection.agInverserTabulation = False
        Me.ctrlSelection.agLargeurBouton1 = 60
        Me.ctrlSelection.agLargeurBouton2 = 60
        Me.ctrlSelection.agTexteBouton1 = "&Tous"
        Me.ctrlSelection.agTexteBouton2 = "&Aucun"
        Me.ctrlSelection.agTexteEncadrement = ""
        Me.ctrlSelection.agTooltipBouton1 = "Sélectionne toutes les écritures de la liste"
        Me.ctrlSelection.agTooltipBouton2 = "Désélectionne toutes les écritures de la liste"
        Me.ctrlSelection.Location = New System.Drawing.Point(394, 210)
        Me.ctrlSelection.Name = "ctrlSelection"
        Me.ctrlSelection.Size = New System.Drawing.Size(146, 44)
        Me.ctrlSelection.TabIndex = 2
        '
        'txtCUMUL
        '
        Me.txtCUMUL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCUMUL.Location = New System.Drawing.Point(208, 223)
        Me.txtCUMUL.Name = "txtCUMUL"
        Me.txtCUMUL.Size = New System.Drawing.Size(88, 14)
        Me.txtCUMUL.TabIndex = 1024
        Me.txtCUMUL.Text = "0.00 €"
        Me.txtCUMUL.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTOT
        '
        Me.txtTOT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTOT.Location = New System.Drawing.Point(211, 209)
        Me.txtTOT.Name = "txtTOT"
        Me.txtTOT.Size = New System.Drawing.Size(85, 14)
        Me.txtTOT.TabIndex = 1023
        Me.txtTOT.Text = "0.00 €"
        Me.txtTOT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCUMUL
        '
        Me.lblCUMUL.AutoSize = True
        Me.lblCUMUL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCUMUL.Location = New System.Drawing.Point(12, 224)
        Me.lblCUMUL.Name = "lblCUMUL"
        Me.lblCUMUL.Size = New System.Drawing.Size(87, 13)
        Me.lblCUMUL.TabIndex = 1022
        Me.lblCUMUL.Text = "Cumul sélection :"
        '
        'lblTOT
        '
        Me.lblTOT.AutoSize = True
        Me.lblTOT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTOT.Location = New System.Drawing.Point(12, 210)
        Me.lblTOT.Name = "lblTOT"
        Me.lblTOT.Size = New System.Drawing.Size(43, 13)
        Me.lblTOT.TabIndex = 1021
        Me.lblTOT.Text = "Total  : "
        '
        'txtNBRE
        '
        Me.txtNBRE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNBRE.Location = New System.Drawing.Point(208, 237)
        Me.txtNBRE.Name = "txtNBRE"
        Me.txtNBRE.Size = New System.Drawing.Size(88, 14)
        Me.txtNBRE.TabIndex = 1026
        Me.txtNBRE.Text = "0   "
        Me.txtNBRE.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNBRE
        '
        Me.lblNBRE.AutoSize = True
        Me.lblNBRE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNBRE.Location = New System.Drawing.Point(12, 238)
        Me.lblNBRE.Name = "lblNBRE"
        Me.lblNBRE.Size = New System.Drawing.Size(100, 13)
        Me.lblNBRE.TabIndex = 1025
        Me.lblNBRE.Text = "Nombre sélections :"
        '
        'lblSelection
        '
        Me.lblSelection.AutoSize = True
        Me.lblSelection.Location = New System.Drawing.Point(437, 206)
        Me.lblSelection.Name = "lblSelection"
        Me.lblSelection.Size = New System.Drawing.Size(51, 13)
        Me.lblSelection.TabIndex = 1027
        Me.lblSelection.Text = "Sélection"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(11, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(103, 13)
        Me.Label2.TabIndex = 1028
        Me.Label2.Text = "Type de tiers-payant"
        '
        'frmTraitementTP
        '
        Me.ClientSize = New System.Drawing.Size(709, 263)
        Me.Controls.Add(Me.cTIE)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblSelection)
        Me.Controls.Add(Me.txtNBRE)
        Me.Controls.Add(Me.lblNBRE)
        Me.Controls.Add(Me.txtCUMUL)
        Me.Controls.Add(Me.txtTOT)
        Me.Controls.Add(Me.lblCUMUL)
        Me.Controls.Add(Me.lblTOT)
        Me.Controls.Add(Me.ctrlSelection)
        Me.Controls.Add(Me.btnContinuer)
        Me.Controls.Add(Me.dg)
        Me.Controls.Add(Me.CtrlExit1)
        Me.HelpProvider1.SetHelpKeyword(Me, "Suivi et traitement des tiers-payant")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.KeyPreview = True
        Me.Name = "frmTraitementTP"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Controls.SetChildIndex(Me.CtrlExit1, 0)
        Me.Controls.SetChildIndex(Me.dg, 0)
        Me.Controls.SetChildIndex(Me.btnContinuer, 0)
        Me.Controls.SetChildIndex(Me.ctrlSelection, 0)
        Me.Controls.SetChildIndex(Me.lblTOT, 0)
        Me.Controls.SetChildIndex(Me.lblCUMUL, 0)
        Me.Controls.SetChildIndex(Me.txtTOT, 0)
        Me.Controls.SetChildIndex(Me.txtCUMUL, 0)
        Me.Controls.SetChildIndex(Me.lblNBRE, 0)
        Me.Controls.SetChildIndex(Me.txtNBRE, 0)
        Me.Controls.SetChildIndex(Me.lblSelection, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.cTIE, 0)
        CType(Me.dg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CtrlExit1 As ctrlExit
    Friend WithEvents dg As System.Windows.Forms.DataGridView
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents TimerRecherche As System.Windows.Forms.Timer
    Friend WithEvents btnContinuer As ctrlBoutonEncadre
    Friend WithEvents ctrlSelection As ctrlDeuxBoutons
    Friend WithEvents txtNBRE As System.Windows.Forms.Label
    Friend WithEvents lblNBRE As System.Windows.Forms.Label
    Friend WithEvents txtCUMUL As System.Windows.Forms.Label
    Friend WithEvents txtTOT As System.Windows.Forms.Label
    Friend WithEvents lblCUMUL As System.Windows.Forms.Label
    Friend WithEvents lblTOT As System.Windows.Forms.Label
    Friend WithEvents lblSelection As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cTIE As ctrlListe
    Friend WithEvents Column16 As DataGridViewTextBoxColumn
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents Column2 As DataGridViewTextBoxColumn
    Friend WithEvents Column3 As DataGridViewTextBoxColumn
    Friend WithEvents Column6 As DataGridViewTextBoxColumn
    Friend WithEvents Column10 As DataGridViewTextBoxColumn
    Friend WithEvents Column11 As DataGridViewTextBoxColumn
    Friend WithEvents Column7 As DataGridViewTextBoxColumn
    Friend WithEvents Column4 As DataGridViewTextBoxColumn
    Friend WithEvents Column13 As DataGridViewTextBoxColumn
End Class
