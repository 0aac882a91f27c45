<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTableauOG24Affichage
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
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.CtrlExit1 = New Valreren.Skin1.ctrlExit()
        Me.dg = New System.Windows.Forms.DataGridView()
        Me.LIBREGROUP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LIBELLE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MONTANT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MODE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.REINTEG = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.REGROUP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CODE1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CODE2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CODE3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.btnContinuer = New Valreren.Skin1.ctrlBoutonEncadre()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.txtTOT = New System.Windows.Forms.Label()
        Me.lblTOT = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CtrlExit1
        '
        Me.CtrlExit1.Location = New System.Drawing.Point(650, 530)
        Me.CtrlExit1.Name = "CtrlExit1"
        Me.CtrlExit1.Size = New System.Drawing.Size(56, 44)
        Me.CtrlExit1.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.CtrlExit1, "Abandonne le processus d'importation")
        '
        'dg
        '
        Me.dg.AllowUserToAddRows = False
        Me.dg.AllowUserToDeleteRows = False
        Me.dg.AllowUserToResizeColumns = False
        Me.dg.AllowUserToResizeRows = False
        Me.dg.BackgroundColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dg.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dg.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dg.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.LIBREGROUP, Me.LIBELLE, Me.MONTANT, Me.MODE, Me.REINTEG, Me.REGROUP, Me.CODE1, Me.CODE2, Me.CODE3})
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg.DefaultCellStyle = DataGridViewCellStyle7
        Me.dg.Location = New System.Drawing.Point(12, 38)
        Me.dg.MultiSelect = False
        Me.dg.Name = "dg"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dg.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.dg.RowHeadersVisible = False
        Me.dg.RowTemplate.Height = 18
        Me.dg.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dg.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dg.Size = New System.Drawing.Size(694, 455)
        Me.dg.TabIndex = 2
        '
        'LIBREGROUP
        '
        Me.LIBREGROUP.DataPropertyName = "LIBREGROUP"
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LIBREGROUP.DefaultCellStyle = DataGridViewCellStyle2
        Me.LIBREGROUP.HeaderText = ""
        Me.LIBREGROUP.Name = "LIBREGROUP"
        Me.LIBREGROUP.ReadOnly = True
        Me.LIBREGROUP.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.LIBREGROUP.Width = 96
        '
        'LIBELLE
        '
        Me.LIBELLE.DataPropertyName = "LIBELLE"
        Me.LIBELLE.HeaderText = "Nature de la charge"
        Me.LIBELLE.Name = "LIBELLE"
        Me.LIBELLE.ReadOnly = True
        Me.LIBELLE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.LIBELLE.Width = 335
        '
        'MONTANT
        '
        Me.MONTANT.DataPropertyName = "MONTANT"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "N2"
        Me.MONTANT.DefaultCellStyle = DataGridViewCellStyle4
        Me.MONTANT.HeaderText = "Mt Total"
        Me.MONTANT.Name = "MONTANT"
        Me.MONTANT.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'MODE
        '
        Me.MODE.DataPropertyName = "MODE"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.MODE.DefaultCellStyle = DataGridViewCellStyle5
        Me.MODE.HeaderText = "Mode"
        Me.MODE.Name = "MODE"
        Me.MODE.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.MODE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.MODE.Width = 60
        '
        'REINTEG
        '
        Me.REINTEG.DataPropertyName = "REINTEG"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "N2"
        Me.REINTEG.DefaultCellStyle = DataGridViewCellStyle3
        Me.REINTEG.HeaderText = "Mt Réintégré"
        Me.REINTEG.Name = "REINTEG"
        Me.REINTEG.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'REGROUP
        '
        Me.REGROUP.DataPropertyName = "REGROUP"
        Me.REGROUP.HeaderText = "REGROUP"
        Me.REGROUP.Name = "REGROUP"
        Me.REGROUP.ReadOnly = True
        Me.REGROUP.Visible = False
        '
        'CODE1
        '
        Me.CODE1.DataPropertyName = "CODE1"
        Me.CODE1.HeaderText = "CODE1"
        Me.CODE1.Name = "CODE1"
        Me.CODE1.Visible = False
        '
        'CODE2
        '
        Me.CODE2.DataPropertyName = "CODE2"
        Me.CODE2.HeaderText = "CODE2"
        Me.CODE2.Name = "CODE2"
        Me.CODE2.Visible = False
        '
        'CODE3
        '
        Me.CODE3.DataPropertyName = "CODE3"
        Me.CODE3.HeaderText = "CODE3"
        Me.CODE3.Name = "CODE3"
        Me.CODE3.Visible = False
        '
        'HelpProvider1
        '
        'btnContinuer
        '
        Me.btnContinuer.agTextColor = System.Drawing.SystemColors.ControlText
        Me.btnContinuer.agTexte = "&Continuer"
        Me.btnContinuer.agTooltipText = "Cliquez sur ce bouton pour dmarrer l'impression ou l'aperçu du tableau OG24"
        Me.btnContinuer.Location = New System.Drawing.Point(555, 529)
        Me.btnContinuer.Name = "btnContinuer"
        Me.btnContinuer.Size = New System.Drawing.Size(89, 45)
        Me.btnContinuer.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(18, 518)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(367, 49)
        Me.Label1.TabIndex = 1003
        Me.Label1.Text = "       1 = Extra comptable en ""Divers à réintégrer"" (fiscal)      " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "       2 = Comptable en décote directe" & _
    "          "
        '
        'lblInfo
        '
        Me.lblInfo.AutoSize = True
        Me.lblInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfo.Location = New System.Drawing.Point(9, 10)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(508, 16)
        Me.lblInfo.TabIndex = 1004
        Me.lblInfo.Text = "Dans cet écran, vous pouvez corriger et complèter les montants calculés par Valreren"
        '
        'txtTOT
        '
        Me.txtTOT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTOT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTOT.Location = New System.Drawing.Point(601, 497)
        Me.txtTOT.Name = "txtTOT"
        Me.txtTOT.Size = New System.Drawing.Size(105, 21)
        Me.txtTOT.TabIndex = 1025
        Me.txtTOT.Text = "0.00 €"
        Me.txtTOT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTOT
        '
        Me.lblTOT.AutoSize = True
        Me.lblTOT.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTOT.Location = New System.Drawing.Point(364, 499)
        Me.lblTOT.Name = "lblTOT"
        Me.lblTOT.Size = New System.Drawing.Size(231, 16)
        Me.lblTOT.TabIndex = 1024
        Me.lblTOT.Text = "Total  ""Divers à réintégrer"" (Mode = 1)"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(13, 497)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(193, 16)
        Me.Label2.TabIndex = 1026
        Me.Label2.Text = "Mode = mode de réintégration :"
        '
        'frmTableauOG24Affichage
        '
        Me.ClientSize = New System.Drawing.Size(720, 587)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtTOT)
        Me.Controls.Add(Me.lblTOT)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.btnContinuer)
        Me.Controls.Add(Me.dg)
        Me.Controls.Add(Me.CtrlExit1)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpProvider1.SetHelpKeyword(Me, "Déclaration fiscale 2035")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.KeyPreview = True
        Me.Name = "frmTableauOG24Affichage"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.CtrlExit1, 0)
        Me.Controls.SetChildIndex(Me.dg, 0)
        Me.Controls.SetChildIndex(Me.btnContinuer, 0)
        Me.Controls.SetChildIndex(Me.lblInfo, 0)
        Me.Controls.SetChildIndex(Me.lblTOT, 0)
        Me.Controls.SetChildIndex(Me.txtTOT, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        CType(Me.dg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CtrlExit1 As Valreren.Skin1.ctrlExit
    Friend WithEvents dg As System.Windows.Forms.DataGridView
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents btnContinuer As Valreren.Skin1.ctrlBoutonEncadre
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents txtTOT As System.Windows.Forms.Label
    Friend WithEvents lblTOT As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LIBREGROUP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LIBELLE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MONTANT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MODE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents REINTEG As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents REGROUP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CODE1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CODE2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CODE3 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
