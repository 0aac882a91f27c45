<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBrouillard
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
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.dg = New System.Windows.Forms.DataGridView()
        Me.colDAT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLIB = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colREF = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colACT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCOE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTIE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCPT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCTP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMTE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPCT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colBQE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPNT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CtrlAMS1 = New Valreren.Skin1.ctrlAMS()
        Me.CtrlExit1 = New Valreren.Skin1.ctrlExit()
        Me.lblTotal = New System.Windows.Forms.Label()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dg
        '
        Me.dg.AllowUserToAddRows = False
        Me.dg.AllowUserToDeleteRows = False
        Me.dg.AllowUserToResizeRows = False
        Me.dg.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dg.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dg.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colDAT, Me.colLIB, Me.colREF, Me.colACT, Me.colCOE, Me.colTIE, Me.colCPT, Me.colCTP, Me.colMTE, Me.colPCT, Me.colBQE, Me.colPNT, Me.colID})
        Me.dg.Location = New System.Drawing.Point(11, 38)
        Me.dg.MultiSelect = False
        Me.dg.Name = "dg"
        Me.dg.ReadOnly = True
        Me.dg.RowHeadersVisible = False
        Me.dg.RowTemplate.Height = 18
        Me.dg.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dg.Size = New System.Drawing.Size(740, 356)
        Me.dg.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.dg, "Clic droit ou Ctrl-Entrée : modifier l'écriture ; Entrée : ajouter une écriture ; Suppr : supprimer l'écriture")
        '
        'colDAT
        '
        Me.colDAT.DataPropertyName = "DAT"
        Me.colDAT.DefaultCellStyle.Format = "d"
        Me.colDAT.HeaderText = "Date"
        Me.colDAT.Name = "colDAT"
        Me.colDAT.ReadOnly = True
        Me.colDAT.Width = 70
        '
        'colLIB
        '
        Me.colLIB.DataPropertyName = "LIB"
        Me.colLIB.HeaderText = "Libellé"
        Me.colLIB.Name = "colLIB"
        Me.colLIB.ReadOnly = True
        Me.colLIB.Width = 200
        '
        'colREF
        '
        Me.colREF.DataPropertyName = "REF"
        Me.colREF.HeaderText = "Réf."
        Me.colREF.Name = "colREF"
        Me.colREF.ReadOnly = True
        Me.colREF.Width = 60
        '
        'colACT
        '
        Me.colACT.DataPropertyName = "ACT"
        Me.colACT.HeaderText = "Acte"
        Me.colACT.Name = "colACT"
        Me.colACT.ReadOnly = True
        Me.colACT.Width = 45
        '
        'colCOE
        '
        Me.colCOE.DataPropertyName = "COE"
        Me.colCOE.DefaultCellStyle.Format = "N1"
        Me.colCOE.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colCOE.HeaderText = "Coef."
        Me.colCOE.Name = "colCOE"
        Me.colCOE.ReadOnly = True
        Me.colCOE.Width = 40
        '
        'colTIE
        '
        Me.colTIE.DataPropertyName = "TIE"
        Me.colTIE.HeaderText = "T.P."
        Me.colTIE.Name = "colTIE"
        Me.colTIE.ReadOnly = True
        Me.colTIE.Width = 45
        '
        'colCPT
        '
        Me.colCPT.DataPropertyName = "CPT"
        Me.colCPT.HeaderText = "Compte"
        Me.colCPT.Name = "colCPT"
        Me.colCPT.ReadOnly = True
        Me.colCPT.Width = 55
        '
        'colCTP
        '
        Me.colCTP.DataPropertyName = "CTP"
        Me.colCTP.HeaderText = "Trés."
        Me.colCTP.Name = "colCTP"
        Me.colCTP.ReadOnly = True
        Me.colCTP.Width = 35
        '
        'colMTE
        '
        Me.colMTE.DataPropertyName = "MTE"
        Me.colMTE.DefaultCellStyle.Format = "N2"
        Me.colMTE.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colMTE.HeaderText = "Montant"
        Me.colMTE.Name = "colMTE"
        Me.colMTE.ReadOnly = True
        Me.colMTE.Width = 75
        '
        'colPCT
        '
        Me.colPCT.DataPropertyName = "PCT"
        Me.colPCT.DefaultCellStyle.Format = "N0"
        Me.colPCT.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colPCT.HeaderText = "% pro"
        Me.colPCT.Name = "colPCT"
        Me.colPCT.ReadOnly = True
        Me.colPCT.Width = 40
        '
        'colBQE
        '
        Me.colBQE.DataPropertyName = "BQE"
        Me.colBQE.HeaderText = "Banque"
        Me.colBQE.Name = "colBQE"
        Me.colBQE.ReadOnly = True
        Me.colBQE.Width = 50
        '
        'colPNT
        '
        Me.colPNT.DataPropertyName = "PNT"
        Me.colPNT.HeaderText = "#"
        Me.colPNT.Name = "colPNT"
        Me.colPNT.ReadOnly = True
        Me.colPNT.Width = 16
        '
        'colID
        '
        Me.colID.DataPropertyName = "ID"
        Me.colID.HeaderText = "ID"
        Me.colID.Name = "colID"
        Me.colID.ReadOnly = True
        Me.colID.Width = 40
        Me.colID.Visible = False
        '
        'CtrlAMS1
        '
        Me.CtrlAMS1.agAactif = True
        Me.CtrlAMS1.agMactif = True
        Me.CtrlAMS1.agSactif = True
        Me.CtrlAMS1.Location = New System.Drawing.Point(411, 400)
        Me.CtrlAMS1.Name = "CtrlAMS1"
        Me.CtrlAMS1.Size = New System.Drawing.Size(278, 48)
        Me.CtrlAMS1.TabIndex = 1
        '
        'CtrlExit1
        '
        Me.CtrlExit1.Location = New System.Drawing.Point(695, 400)
        Me.CtrlExit1.Name = "CtrlExit1"
        Me.CtrlExit1.Size = New System.Drawing.Size(56, 44)
        Me.CtrlExit1.TabIndex = 2
        '
        'lblTotal
        '
        Me.lblTotal.Location = New System.Drawing.Point(11, 410)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(380, 30)
        Me.lblTotal.TabIndex = 3
        '
        'frmBrouillard
        '
        Me.ClientSize = New System.Drawing.Size(762, 452)
        Me.Controls.Add(Me.lblTotal)
        Me.Controls.Add(Me.CtrlExit1)
        Me.Controls.Add(Me.CtrlAMS1)
        Me.Controls.Add(Me.dg)
        Me.HelpProvider1.SetHelpKeyword(Me, "Saisie des écritures")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.KeyPreview = True
        Me.Name = "frmBrouillard"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Brouillard de saisie"
        Me.Controls.SetChildIndex(Me.dg, 0)
        Me.Controls.SetChildIndex(Me.CtrlAMS1, 0)
        Me.Controls.SetChildIndex(Me.CtrlExit1, 0)
        Me.Controls.SetChildIndex(Me.lblTotal, 0)
        CType(Me.dg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents dg As System.Windows.Forms.DataGridView
    Friend WithEvents colDAT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLIB As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colREF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colACT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCOE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTIE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCPT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCTP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMTE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPCT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colBQE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPNT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CtrlAMS1 As Valreren.Skin1.ctrlAMS
    Friend WithEvents CtrlExit1 As Valreren.Skin1.ctrlExit
    Friend WithEvents lblTotal As System.Windows.Forms.Label
End Class
